' Registers a cash-expense type whose Edit opens one form to create a record or another to edit an
' existing one. Its constructor hooks two handlers onto FinanceZPFixed events, and each handler
' only appends an UPDATE statement to the event's sqls list, which changes the apply columns on
' the CashOutputs rows linked to that fixed record.
Imports soldaro.services
Imports soldaro.services.SQL
Imports soldaro.shop

Public Class ExCashAvance
    Inherits CashExType


    ''' <summary>
    ''' A Nothing argument means create, and the new-record form's CreateNew result is returned.
    ''' Otherwise the edit form edits co and its result is returned.
    ''' </summary>
    Public Overrides Function Edit(co As CashOutputs) As Boolean
        If co Is Nothing Then
            Return New frmExCashAvance().CreateNew
        End If
        Return New frmCashExAvanceEdit().Edit(co)
    End Function

    Public Overrides ReadOnly Property HandledIDs As Integer()
        Get
            Return {52, 55}
        End Get
    End Property

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 90
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Аванс"
        End Get
    End Property


    ''' <summary>
    ''' Called from the constructor, so AvanceOutput and AvanceReturn receive FinanceZPFixed events
    ''' only once an instance of this type has been built.
    ''' </summary>
    Private Sub ZarplataIOHandlers()
        AddHandler FinanceZPFixed.FinanceFixedOutput, AddressOf AvanceOutput
        AddHandler FinanceZPFixed.FinanceFixedReturn, AddressOf AvanceReturn
    End Sub

    ''' <summary>
    ''' Lists outApply and outApplyer with no value given and targets the same rows as AvanceOutput.
    ''' Those are the CashOutputs rows whose outLink is the GUID of a FinanceZPCorrect row whose
    ''' zpcFix equals e.f.ID.
    ''' </summary>
    Private Shared Sub AvanceReturn(e As FinanceZPFixed.OutputArgs)
        Dim ss As New classSQLCollection
        With ss
            .Add("[outApply]")
            .Add("[outApplyer]")
        End With
        e.sqls.Add("update [dbo].[CashOutputs] " & ss.UpdateData & " where [outLink] in " & vbCrLf &
            "(select [zpcGUID] from [dbo].[FinanceZPCorrect] where [zpcFix] = " & e.f.ID & ")")
    End Sub

    ''' <summary>
    ''' Stamps outApply with the server time and outApplyer with the server login on the linked
    ''' CashOutputs rows. The statement is only added to e.sqls and is not executed here.
    ''' </summary>
    Private Shared Sub AvanceOutput(e As FinanceZPFixed.OutputArgs)
        Dim ss As New classSQLCollection
        With ss
            .Add("[outApply]", "getdate()", True)
            .Add("[outApplyer]", "suser_sname()", True)
        End With
        e.sqls.Add("update [dbo].[CashOutputs] " & ss.UpdateData & " where [outLink] in " & vbCrLf &
            "(select [zpcGUID] from [dbo].[FinanceZPCorrect] where [zpcFix] = " & e.f.ID & ")")
    End Sub

    Public Sub New()
        ZarplataIOHandlers()
    End Sub

End Class
