' Defines a bank-operation document type that is recognised and configured by keywords. Editing
' opens a simple bank form, and configuration opens a keyword editor on the settings XML.
' Recognition scores a bank item by its keywords, but only when no contract is assigned to it.
Imports System.Windows.Forms
Imports System.Xml

Public Class FinanceDocumentDeposit
    Inherits FinanceDocumentType
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 17
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Депозит"
        End Get
    End Property

    Public Overrides Function Edit(ByVal bio As BankIO) As Boolean
        Dim a As New frmBankIOSimpleForm
        Return a.Edit(bio)
    End Function
    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides Function Config(xml As XmlDocument) As Boolean
        Dim frm As New frmFinanceDocumentSimpleKeywords
        Return frm.Edit(xml)
    End Function

    Public Overrides ReadOnly Property InternalDetector As Boolean
        Get
            Return False
        End Get
    End Property
    ''' <summary>
    ''' No contract is required, which matches IsThis returning 0 whenever the item already has one.
    ''' </summary>
    Public Overrides ReadOnly Property NeedContract As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides Function IsThis(ByVal bt As frmBankInvoice.RecogniseItem, ByVal setting As XmlDocument) As Double
        ' An item matched to a contract always scores 0 for this type.
        If bt.AssignedContract IsNot Nothing Then Return 0
        ' The payment description, destination title and destination INN are joined with single
        ' spaces into one text, which CheckKeywords scores against the keywords in setting.
        Return ctrlKeywords.CheckKeywords(bt.BankItem.PayDescription & " " & bt.BankItem.DestinationTitle & " " & bt.BankItem.DestinationINN, 2, setting)
    End Function

End Class
