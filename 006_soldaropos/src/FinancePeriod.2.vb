Imports System.Collections.Specialized

Partial Public Class FinancePeriod
    ''' <summary>
    ''' Carries one period to the handlers of the shared events. A handler refuses the action by
    ''' setting cancel and can add the reasons to exceptions. Cancelled reads both fields.
    ''' </summary>
    Public Class PeriodEvent
        Public period As FinancePeriod
        Public cancel As Boolean = False
        Public exceptions As New List(Of Exception)
    End Class

    ''' <summary>
    ''' These events are Shared, so a handler hears every period's closing, opening and locking. The
    ''' period field tells it which one is meant.
    ''' </summary>
    Public Shared Event PeriodClosing(e As PeriodEvent)
    Public Shared Event PeriodOpeing(e As PeriodEvent)
    Public Shared Event PeriodLocking(e As PeriodEvent)
    Public Event PeriodCloseChanged()
    Public Event PeriodLockChanged()
    ''' <summary>
    ''' Raised both when a handler refuses and when a database write fails. The close, unclose, lock
    ''' and unlock paths all use it.
    ''' </summary>
    Public Event PeriodCloseCanceled(e As List(Of Exception))

    Public ReadOnly Property Locked As Boolean
        Get
            ' A new period reads as unlocked without querying. A query that returns Nothing also
            ' counts as unlocked.
            Return Not IsNew AndAlso CBool(If(Session.QueryValue("SELECT perLocked FROM [FinancePeriod] WHERE perID = @p0", ID), False))
        End Get
    End Property

    Public Property Comment As String
        Get
            Return GetEx("comment")
        End Get
        Set(value As String)
            SetEx("comment", value)
        End Set
    End Property

    ''' <summary>The period holding the date (a new, unlocked one when none does).</summary>
    Public Shared Function CreateByDate(d As Date) As FinancePeriod
        ' d.Date drops the time of day. A moment on the last day still falls between perBegin and
        ' perEnd when perEnd holds that date without a time.
        Dim r = Session.QueryReader("SELECT * FROM [FinancePeriod] WHERE @p0 between perBegin and perEnd", d.Date)
        Dim fp As New FinancePeriod(0)
        ' Only the first matching row is used. With no reader or no row, the object built with 0
        ' is returned.
        If r IsNot Nothing AndAlso r.Read Then fp = New FinancePeriod(r)
        If r IsNot Nothing Then r.Close()
        Return fp
    End Function

    Public Sub OpenMe()
        Call New frmFinancePeriod().Open(Me)
    End Sub

    ''' <summary>
    ''' Adds the second-tier handlers' exceptions to e. The action is refused if either tier
    ''' cancelled, and the combined list is sent once through PeriodCloseCanceled.
    ''' </summary>
    Private Function Cancelled(e As PeriodEvent, Optional before As FinancePeriodEvents.FinancePeriodBeforeEventArgs = Nothing) As Boolean
        If before IsNot Nothing Then e.exceptions.AddRange(before.Exceptions)
        If Not e.cancel AndAlso (before Is Nothing OrElse Not before.Cancel) Then Return False
        RaiseEvent PeriodCloseCanceled(e.exceptions)
        Return True
    End Function

    ''' <summary>Closes the period: handlers may refuse it, accepted handlers add their SQL, all of it and the flag run in one batch.</summary>
    Public Sub ClosePeriod(notify As Boolean)
        SetClosed(True, notify)
    End Sub

    Public Sub UnClosePeriod()
        SetClosed(False, True)
    End Sub

    Private Sub SetClosed(value As Boolean, notify As Boolean)
        Dim pe As New PeriodEvent With {.period = Me}
        Dim be As New FinancePeriodEvents.FinancePeriodBeforeEventArgs With {.Period = Me}
        If value Then
            ' Both handler tiers run before the decision. A second-tier handler still runs after a
            ' first-tier one has cancelled.
            RaiseEvent PeriodClosing(pe) : FinancePeriodEvents.OnFinancePeriodBeforeClose(be)
        Else
            RaiseEvent PeriodOpeing(pe) : FinancePeriodEvents.OnFinancePeriodBeforeUnClose(be)
        End If
        If Cancelled(pe, be) Then Return
        Dim ae As New FinancePeriodEvents.FinancePeriodAcceptArgs With {.Period = Me}
        ' Accept handlers run only when nobody cancelled. Their SQL is queued before the flag
        ' update and sent in the same batch.
        If value Then FinancePeriodEvents.OnFinancePerdiodAccept(ae) Else FinancePeriodEvents.OnFinancePerdiodUnAccept(ae)
        Dim batch As New soldaro.services.QueryBatch
        For Each q In ae.SQL : batch.Add(q) : Next
        batch.Add("UPDATE [FinancePeriod] SET perClosed = @p0 WHERE perID = @p1", value, ID)
        If Not Session.QueryCollection(batch) Then
            ' On failure there is no Reload and no change notice. Listeners get only the session's
            ' last exception.
            RaiseEvent PeriodCloseCanceled(New List(Of Exception) From {Session.LastException})
            Return
        End If
        ' Refreshes this object from the database after the batch succeeds.
        Reload()
        If notify Then RaiseEvent PeriodCloseChanged()
    End Sub

    ''' <summary>
    ''' Only locking asks handlers. PeriodUnLock goes straight to SetLock without raising an event.
    ''' </summary>
    Public Sub PeriodLock(notify As Boolean)
        Dim pe As New PeriodEvent With {.period = Me}
        RaiseEvent PeriodLocking(pe)
        If Cancelled(pe) Then Return
        SetLock(True, notify)
    End Sub

    Public Sub PeriodUnLock(notify As Boolean)
        SetLock(False, notify)
    End Sub

    Private Sub SetLock(value As Boolean, notify As Boolean)
        Session.QueryExecute("UPDATE [FinancePeriod] SET perLocked = @p0 WHERE perID = @p1", value, ID)
        ' Success is judged only by Session.LastException after the update.
        If Session.LastException IsNot Nothing Then
            RaiseEvent PeriodCloseCanceled(New List(Of Exception) From {Session.LastException})
        ElseIf notify Then
            RaiseEvent PeriodLockChanged()
        End If
    End Sub
End Class
