' Defines the bank-transaction document type for alimony payments. It scores outgoing payments
' against configured keywords. It builds accept and un-accept SQL that the caller runs. Accept
' finds the employee whose INN appears in the payment description, adds an advance through
' dbo.zp_addavance linked by the transaction GUID, and stamps the BankIO row as accepted.
' Un-accept deletes FinanceZPCorrect rows carrying that GUID and clears the stamp. Both append to
' the caller's collection rather than executing anything.
Imports System.Collections
Imports System.Collections.Specialized
Imports System.Xml
Imports soldaro.pos
Imports soldaro.services.SQL
Imports soldaro.shop
Imports taa.ui

Public Class FinanceDocumentAliments
    Inherits FinanceDocumentType

    Public Overrides Sub GetUnAcceptScript(ByVal bio As BankIO, ByVal c As Specialized.StringCollection)
        ' Rows are matched on the bank record's GUID, the same value accept passes to the
        ' procedure as link. The not-null test keeps unlinked corrections out.
        c.Add("delete from [dbo].[FinanceZPCorrect] where [zpcLink] is not null and [zpcLink] = '" + bio.GUID.ToString + "'")
        c.Add("update [dbo].[BankIO] SET bioAccepted = NULL, bioAcceptor = NULL where [bioID] = " & bio.ID)
    End Sub

    Public Overrides Sub GetAcceptScript(ByVal bio As BankIO, ByVal c As Specialized.StringCollection)
        ' The lookup runs before anything is appended, so an unknown employee throws and leaves
        ' the caller's script collection untouched.
        Dim m As Manager = FinanceDocumentAliments.GetManager(bio.Description)
        If Not m Is Nothing Then
            Dim s As New classSQLCollection
            With s
                .Add("man", m.ID, False)
                .Add("per", bio.BankDate, False)
                .Add("sum", bio.Summ, False)
                .Add("desc", bio.Description, False)
                .Add("link", bio.GUID, False)
                .Add("lock", True, False)
            End With
            c.Add("exec dbo.zp_addavance " + s.GetSPParameters)
            c.Add("update [dbo].[BankIO] SET bioAccepted = getdate(), bioAcceptor = suser_sname() where [bioID] = " & bio.ID)
        Else
            Throw New Exception("Неопределен сотрудник - плательщик алиментов, возможно он не числится как действующий сотрудник")
        End If
    End Sub

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 16
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Алименты"
        End Get
    End Property

    ''' <summary>
    ''' Only outgoing items are scored with the keyword check. Incoming items always get 0, so they
    ''' never match this type.
    ''' </summary>
    Public Overrides Function IsThis(ByVal bt As soldaro.shop.frmBankInvoice.RecogniseItem, ByVal setting As System.Xml.XmlDocument) As Double
        If Not bt.IsInput Then
            Return ctrlKeywords.CheckKeywords(bt.BankItem.PayDescription, 3, setting)
        Else
            Return 0
        End If
    End Function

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
        Return New frmFinanceDocumentSimpleKeywords().Edit(xml)
    End Function
    Public Overrides Function Edit(ByVal bio As soldaro.shop.BankIO) As Boolean
        Return New frmFinanceDocumentAliments().Edit(bio)
    End Function

    Public Overrides ReadOnly Property InternalDetector() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Returns the first employee, in ManagersService.Managers order, whose INN occurs anywhere in
    ''' the text. A shorter INN contained in a longer number also matches.
    ''' </summary>
    Public Shared Function GetManager(ByVal desc As String) As Manager
        For Each m As Manager In ManagersService.Managers
            ' An empty INN is skipped because InStr with an empty search string returns 1 for any
            ' non-empty description, which would match every payment.
            If m.INN <> "" Then
                If InStr(desc, m.INN) > 0 Then
                    Return m
                End If
            End If
        Next
        Return Nothing
    End Function

End Class
