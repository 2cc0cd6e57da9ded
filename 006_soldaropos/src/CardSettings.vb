Imports System.Data.SqlClient

''' <summary>A bonus programme period (table CardSettings), common or bound to a warehouse or department.</summary>
Public Class CardSettings
    ''' <summary>
    ''' The ID is 0 until the row exists, and Save inserts while it is 0.
    ''' </summary>
    Public ReadOnly Property ID As Integer
    Public Property Title As String = ""
    Public Property Begin As Date = Today
    Public Property Ends As Date = Today
    Public Property Devision As Integer
    Public Property Warehouse As Integer

    Public Sub New(id As Integer, Optional connection As SqlConnection = Nothing)
        ' An id of 0 gives a new period with the default title and today's dates, and no query
        ' runs.
        If id = 0 Then Return
        Dim r = Program.Session.QueryReader("SELECT * FROM [CardSettings] WHERE casID = @p0", id)
        ' If no reader is returned, or no row matches, the fields keep their defaults.
        If r Is Nothing Then Return
        If r.Read Then
            _ID = r("casID") : Title = r("casTitle") : Begin = r("casBegin") : Ends = r("casEnds")
            Devision = r("casDevision") : Warehouse = r("casWarehouse")
        End If
        r.Close()
    End Sub

    Public Function Edit() As Boolean
        Using f As New frmCardSetting
            Return f.Edit(Me)
        End Using
    End Function

    Public Function Save(Optional connection As SqlConnection = Nothing) As Boolean
        If ID = 0 Then
            ' The trailing SELECT @@IDENTITY makes the returned value the new casID.
            Dim id = Program.Session.QueryValue("INSERT INTO [CardSettings] (casTitle, casBegin, casEnds, casDevision, casWarehouse) VALUES (@p0, @p1, @p2, @p3, @p4) SELECT @@IDENTITY", Title, Begin, Ends, Devision, Warehouse)
            ' The ID is set only after a successful insert. After a failure the next Save tries an
            ' INSERT again.
            If Program.Session.LastException Is Nothing Then _ID = CInt(id)
        Else
            Program.Session.QueryExecute("UPDATE [CardSettings] SET casTitle = @p0, casBegin = @p1, casEnds = @p2, casDevision = @p3, casWarehouse = @p4 WHERE casID = @p5", Title, Begin, Ends, Devision, Warehouse, ID)
        End If
        ' Success is judged by LastException, for the insert and the update alike.
        Return Program.Session.LastException Is Nothing
    End Function
End Class
