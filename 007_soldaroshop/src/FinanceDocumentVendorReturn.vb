''' <summary>
''' Recognises incoming payments from a found client of type 4 as vendor returns with a fixed score
''' of 1000, and edits them with a dedicated vendor-return form.
''' </summary>
Public Class FinanceDocumentVendorReturn
    Inherits FinanceDocumentType
    Public Overrides Function Edit(ByVal bio As BankIO) As Boolean
        Dim a As New frmBankIOVendorReturn
        Return a.Edit(bio)
    End Function
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 35
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Возврат от поставщика"
        End Get
    End Property
    Public Overrides Function IsThis(ByVal bt As frmBankInvoice.RecogniseItem, ByVal setting As Xml.XmlDocument) As Double
        ' And does not short-circuit, so FoundedClient is also checked for outgoing items. Both
        ' conditions must hold for the 1000 score; otherwise the result is 0.
        If bt.IsInput And bt.FoundedClient IsNot Nothing Then
            If bt.FoundedClient.Type = 4 Then Return 1000 ' поставщики
        End If
        Return 0
    End Function

End Class
