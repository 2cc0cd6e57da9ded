' Defines a finance document type for outgoing bank items that have no contract. Editing opens a
' simple bank form, configuration opens a keyword editor on an XML document, and recognition
' scores an item by matching keywords against the settings XML.
Imports Common.Data
Imports Common.Parameters
Imports Common.Numbers
Imports soldaro.pos
Imports soldaro.tasks

Public Class frmPaymentBaseBuilder
End Class
Public Class FinanceDocumentVznos
    Inherits FinanceDocumentType

    Public Overrides Function Edit(ByVal bio As BankIO) As Boolean
        Dim f As New frmBankIOSimpleForm
        Return f.Edit(bio)
    End Function
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 8
        End Get
    End Property
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Членские взносы"
        End Get
    End Property
    Public Overrides ReadOnly Property NeedContract() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property CanConfig() As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides Function Config(ByVal xml As System.Xml.XmlDocument) As Boolean
        Dim f As New frmFinanceDocumentSimpleKeywords
        Return f.Edit(xml)
    End Function
    Public Overrides Function IsThis(ByVal bt As frmBankInvoice.RecogniseItem, ByVal settings As System.Xml.XmlDocument) As Double
        ' Incoming items and items already tied to a contract score zero, so only contract-free
        ' outgoing payments can match.
        If (bt.IsInput) Then Return 0
        If bt.AssignedContract IsNot Nothing Then
            Return 0
        End If
        ' Description, destination title and INN are joined with spaces, so a keyword can match in
        ' any of the three fields.
        Return ctrlKeywords.CheckKeywords(bt.BankItem.PayDescription & " " & bt.BankItem.DestinationTitle & " " & bt.BankItem.DestinationINN, 2, settings)
    End Function
End Class
