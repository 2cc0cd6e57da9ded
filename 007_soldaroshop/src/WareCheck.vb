Imports System.Data.SqlClient

''' <summary>
''' A receipt check (WareCheck row, wch* columns): counting of the goods of a source ware
''' document (Source) in a warehouse, then made ready and closed.
''' </summary>
Public Class WareCheck
    ''' <summary>
    ''' Raised only by Reload, and only when rereading the row changed whether the check is ready or
    ''' closed, so a listening window can refill its items.
    ''' </summary>
    Public Event ItemsRefill()
    ''' <summary>
    ''' Raised through OnNewHistoryItem with the id of the registered count.
    ''' </summary>
    Public Event NewAction(id As Integer)

    ''' <summary>
    ''' True only for a check built with id 0 and not yet inserted; while it is set, Reload does
    ''' nothing and Save inserts instead of updating.
    ''' </summary>
    Private c_IsNew As Boolean
    Public Property ID As Integer
    Public Property GUID As Guid = Guid.NewGuid()
    Public Property [Date] As Date = Now
    Public Property Source As Integer
    Public Property Warehouse As Integer
    ''' <summary>
    ''' Division and author default to the current division and login when the object is built; for
    ''' an existing check, Reload overwrites them from the row.
    ''' </summary>
    Public Property Devision As Integer = DevisionServices.CurrentDevision.ID
    Public Property Author As String = Program.Session.CurrentLogin.Login
    ''' <summary>
    ''' Nothing for a Date is its default value, so Closed, FirstClose and Ready mean "not set"
    ''' while they keep it. Save writes no Ready, FirstClose or Author; those come only from the
    ''' row.
    ''' </summary>
    Public Property Closed As Date = Nothing
    Public Property FirstClose As Date = Nothing
    Public Property Closer As String
    Public Property Ready As Date = Nothing
    Public Property Comment As String = ""

    Public ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property
    Public ReadOnly Property IsClosed As Boolean
        Get
            ' Any date other than the default counts as closed, and the same test on Ready gives
            ' IsReady.
            Return Closed <> Nothing
        End Get
    End Property
    Public ReadOnly Property IsReady As Boolean
        Get
            Return Ready <> Nothing
        End Get
    End Property

    ''' <summary>
    ''' An id of 0 gives a new, unsaved check. Any other id reads the row at once, through the given
    ''' connection when one is passed.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
        Else
            Me.ID = id
            Reload(connection)
        End If
    End Sub

    Public Shared Function GetBySourceDocument(docid As Integer) As WareCheck
        ' Picks the newest check of the source document by the highest wchID. With none, a new
        ' check with id 0 comes back.
        Dim id = Program.Session.ExecuteScalar("select top 1 wchID from [WareCheck] where wchSource = " & docid & " order by wchID desc", False, Nothing)
        Return New WareCheck(If(id Is Nothing OrElse IsDBNull(id), 0, CInt(id)), Nothing)
    End Function

    Public Sub Reload(Optional connection As SqlConnection = Nothing)
        If c_IsNew Then Return
        ' Keeps the (ready, closed) pair as it was before the reread, so it can be compared once
        ' the row is loaded.
        Dim state = (IsReady, IsClosed)
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [WareCheck] where wchID = " & ID, False, connection)
        If r Is Nothing Then Return
        If r.Read Then
            ' Returns the column's value, or the given default when the column is DBNull. A null
            ' wchClosed or wchReady therefore leaves the check not closed or not ready.
            Dim n = Function(c As String, d As Object) If(IsDBNull(r(c)), d, r(c))
            GUID = n("wchGUID", GUID)
            [Date] = n("wchDate", [Date])
            Source = n("wchSource", 0)
            Warehouse = n("wchWarehouse", 0)
            Devision = n("wchDevision", 0)
            Author = n("wchAuthor", "")
            Closed = n("wchClosed", Nothing)
            FirstClose = n("wchFirstClose", Nothing)
            Closer = n("wchCloser", Nothing)
            Ready = n("wchReady", Nothing)
            Comment = n("wchComment", "")
        End If
        ' The reader is closed whether or not a row was found. If the row is missing, every field
        ' keeps its earlier value.
        r.Close()
        ' Example: before the reread the pair is (False, False) and the row now has wchReady set,
        ' giving (True, False). The tuples differ, so ItemsRefill fires.
        If Not state.Equals((IsReady, IsClosed)) Then RaiseEvent ItemsRefill()
    End Sub

    Public Function Save(Optional connection As SqlConnection = Nothing) As Boolean
        Dim v As New soldaro.services.SQL.classSQLCollection
        With v
            .Add("wchGUID", GUID)
            .Add("wchDate", [Date])
            .Add("wchSource", Source)
            .Add("wchWarehouse", Warehouse)
            .Add("wchDevision", Devision)
            ' When the check is not closed, Nothing is passed instead of the default date.
            .Add("wchClosed", If(IsClosed, CObj(Closed), Nothing))
            .Add("wchCloser", Closer)
            .Add("wchComment", Comment)
        End With
        If c_IsNew Then
            ' The insert and "select @@identity" run in one batch, so the scalar is the new wchID.
            Dim nid = Program.Session.ExecuteScalar("INSERT INTO [WareCheck] " & v.InsertData() & vbNewLine & "select @@identity", False, connection)
            ' On an error or a missing id, False is returned and the check stays new, so the next
            ' Save tries the insert again.
            If Program.Session.LastException IsNot Nothing OrElse nid Is Nothing OrElse IsDBNull(nid) Then Return False
            ID = CInt(nid) : c_IsNew = False
            Return True
        End If
        Program.Session.Execute("UPDATE [WareCheck] " & v.UpdateData() & " WHERE wchID = " & ID, False, connection)
        ' Success is judged only by the session's last exception after the update.
        Return Program.Session.LastException Is Nothing
    End Function

    ''' <summary>Tells the open check window that a count (WareCheckCounts row id) was registered.</summary>
    Public Sub OnNewHistoryItem(id As Integer)
        RaiseEvent NewAction(id)
    End Sub

    Public Sub Open()
        Dim f As New frmWareCheck
        f.MdiParent = soldaro.pos.Program.PrimaryWindow
        f.ShowCheck(Me)
        f.Show()
    End Sub
End Class
