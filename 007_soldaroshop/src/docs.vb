' Defines three finance document kinds, each overriding FinanceDocumentType to supply a fixed ID
' and display name and to open its own editor form on a BankIO, returning that form's Boolean
' result. Only FinanceDocument is configurable. Its Config edits a keyword settings XML document,
' and its IsThis scores recognised bank items against such settings.
Imports System.Xml
Imports soldaro.services.company
Imports lordetra.tools
Imports lordetra.tools.xml

Public Class FinanceDocument
    Inherits FinanceDocumentType
    Public Overrides Function Edit(bio As BankIO) As Boolean
        Dim res As Boolean
        res = New frmBankIOSimpleForm().Edit(bio)
        Return res
    End Function
    ''' <summary>
    ''' The three classes here return distinct IDs: 6, 2 and 1.
    ''' </summary>
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 6
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Обслуживание счета"
        End Get
    End Property
    Public Overrides ReadOnly Property NeedContract As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides Function Config(xml As XmlDocument) As Boolean
        Dim res As Boolean
        res = New frmFinanceDocumentSimpleKeywords().Edit(xml)
        Return res
    End Function
    ''' <summary>
    ''' Incoming items always score 0. For outgoing ones, the payment description, recipient title
    ''' and recipient INN are joined with single spaces and checked against the given settings
    ''' document, with 2 passed as an extra argument.
    ''' </summary>
    Public Overrides Function IsThis(bt As frmBankInvoice.RecogniseItem, settings As XmlDocument) As Double
        If Not bt.IsInput Then
            Return ctrlKeywords.CheckKeywords(bt.BankItem.PayDescription & " " & bt.BankItem.DestinationTitle & " " & bt.BankItem.DestinationINN, 2, settings)
        End If
        Return 0
    End Function

End Class

''' <summary>
''' Unlike FinanceDocument, this class adds a Hint but does not override CanConfig, Config or
''' IsThis, so those come from the base type.
''' </summary>
Public Class FinanceDocumentRSCorrection
    Inherits FinanceDocumentType
    Public Overrides Function Edit(bio As BankIO) As Boolean
        Dim res As Boolean
        Dim f As frmBankIORSCorrection = New frmBankIORSCorrection
        res = f.Edit(bio)
        Return res
    End Function
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 2
        End Get
    End Property
    Public Overrides ReadOnly Property NeedContract As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides ReadOnly Property Hint As String
        Get
            Return "Ввод остатков и корректировка расчетного счета"
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Корректировка расчетного счета"
        End Get
    End Property
End Class

''' <summary>
''' Overrides only Edit, ID and Name. NeedContract, Hint and the rest come from the base type.
''' </summary>
Public Class FinanceDocumentCorrection
    Inherits FinanceDocumentType
    Public Overrides Function Edit(bio As BankIO) As Boolean
        Dim res As Boolean
        Dim f As frmBankIOCorrection = New frmBankIOCorrection
        res = f.Edit(bio)
        Return res
    End Function
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 1
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Корректировка долга"
        End Get
    End Property
End Class
