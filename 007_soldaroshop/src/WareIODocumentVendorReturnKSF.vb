''' <summary>
''' Return to the vendor with a correcting invoice (type 15): made and posted when a receipt check
''' packet is closed with the "drop" action for a shortage; opened in its own window.
''' </summary>
Public Class WareIODocumentVendorReturnKSF
    Inherits WareIODocument

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 15
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Возврат с КСФ"
        End Get
    End Property

    Public Overrides Sub CreateNew()
        lordetra.ui.UI.Warning("Возвратная накладная формирируется на основании результатов проверки приходных накладных", Nothing)
    End Sub

    Public Overrides Sub Open(doc As WareDocument)
        Dim frm As New frmWareIODocumentVendorReturnKSF
        frm.OpenMe(doc)
    End Sub
End Class
