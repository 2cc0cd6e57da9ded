' Defines a cash-deposit finance document type with ID 5. It is edited through its own form and
' configured by a keyword editor that works on an XML settings document. Recognition scores a bank
' item by matching its payment description against the keywords in those settings, and only
' incoming items can score.
Imports System.Xml

Public Class BankIOCash
    Inherits soldaro.shop.FinanceDocumentType
    Private filters() As String
    Public Sub New()
        filters = New String() {"Поступления от продажи товаров", "Денежная наличность, поступившая"}
    End Sub

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 5
        End Get
    End Property

    Public Overrides Function Edit(ByVal bio As BankIO) As Boolean
        Dim frm As New soldaro.shop.frmBankIOCash
        Return frm.Edit(bio)
    End Function
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Взнос наличными"
        End Get
    End Property
    Public Overrides ReadOnly Property Hint() As String
        Get
            Return "Взнос розничной выручки"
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
    ''' <summary>
    ''' The keyword dialog edits the given XmlDocument in place and always returns True, so this
    ''' reports success even when nothing changed.
    ''' </summary>
    Public Overrides Function Config(ByVal xml As System.Xml.XmlDocument) As Boolean
        Return New frmFinanceDocumentSimpleKeywords().Edit(xml)
    End Function
    ''' <summary>
    ''' Outgoing items return 0, so this type never claims them.
    ''' </summary>
    Public Overrides Function IsThis(ByVal bt As frmBankInvoice.RecogniseItem, ByVal settings As System.Xml.XmlDocument) As Double
        If bt.IsInput Then
            Return ctrlKeywords.CheckKeywords(bt.BankItem.PayDescription, 2, settings)
        Else
            Return 0
        End If
    End Function
End Class
