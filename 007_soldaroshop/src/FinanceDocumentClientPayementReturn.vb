' Defines a bank document type for refunds to a customer, with an edit form and a score for how
' well an outgoing bank payment fits it.
Option Compare Text

Public Class FinanceDocumentClientPayementReturn
    Inherits FinanceDocumentType
    Public Overrides Function Edit(bio As BankIO) As Boolean
        Dim ofrm = New frmBankIOClientReturn
        Return ofrm.Edit(bio)
    End Function

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 10 '10 Возврат покупателю
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Возврат покупателю"
        End Get
    End Property


    Public Overrides Function IsThis(bt As frmBankInvoice.RecogniseItem, setting As Xml.XmlDocument) As Double
        ' Incoming payments score 0, so only outgoing ones can match.
        If bt.IsInput = True Then
            Return 0
        End If

        ' Both words must appear in the description. Option Compare Text makes InStr ignore case,
        ' so a capitalised "Возврат" also counts.
        If (InStr(bt.BankItem.PayDescription, "возврат") > 0 And InStr(bt.BankItem.PayDescription, "ошибочно") > 0) = False Then
            Return 0
        End If
        Return 2
    End Function
End Class
