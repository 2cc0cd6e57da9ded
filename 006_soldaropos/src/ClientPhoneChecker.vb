Imports System.Data.SqlClient

''' <summary>A wait for the client's confirming call from Number (table ClientPhoneChecks); the telephony marks Checked when the call comes.</summary>
Public Class ClientPhoneChecker
    Public ReadOnly Property ID As Integer
    Public Property Number As String = ""
    ''' <summary>
    ''' Stays Nothing (Date.MinValue) until the row's cpcChecked is filled. Only Reload sets it.
    ''' </summary>
    Public ReadOnly Property Checked As Date

    Public Sub New(id As Integer, Optional connection As SqlConnection = Nothing)
        _ID = id
        If id <> 0 Then Reload()
    End Sub

    ''' <summary>
    ''' Reload can be called again and again to wait for cpcChecked. It also refreshes Number from
    ''' the row.
    ''' </summary>
    Public Sub Reload()
        Dim r = Program.Session.QueryReader("SELECT * FROM [ClientPhoneChecks] WHERE cpcID = @p0", ID)
        If r Is Nothing Then Return
        If r.Read Then
            Number = r("cpcNumber")
            _Checked = If(TypeOf r("cpcChecked") Is DBNull, Nothing, CDate(r("cpcChecked")))
        End If
        r.Close()
    End Sub

    Public Function Save(Optional connection As SqlConnection = Nothing) As Boolean
        If ID = 0 Then
            ' Only Number is written. cpcChecked is left for the table's other writers.
            Dim id = Program.Session.QueryValue("INSERT INTO [ClientPhoneChecks] (cpcNumber) VALUES (@p0) SELECT @@IDENTITY", Number)
            If Program.Session.LastException Is Nothing Then _ID = CInt(id)
        Else
            Program.Session.QueryExecute("UPDATE [ClientPhoneChecks] SET cpcNumber = @p0 WHERE cpcID = @p1", Number, ID)
        End If
        Return Program.Session.LastException Is Nothing
    End Function

    Public Sub Remove()
        ' A new, unsaved check has no row, so nothing is deleted. ID keeps its value afterwards.
        If ID <> 0 Then Program.Session.QueryExecute("DELETE FROM [ClientPhoneChecks] WHERE cpcID = @p0", ID)
    End Sub
End Class
