''' <summary>
''' Provides helpers shared by the add-in: a shortcut to the host session, a fixed two-element
''' integer array, and a status update. The status update is built as a direct_setstatus
''' stored-procedure call that AddStatus executes through the session.
''' </summary>
Module publicdata
    Public ReadOnly Property Session As soldaro.services.Session
        Get
            Return soldaro.pos.Program.Session
        End Get
    End Property
    Private c_assignedtonal() As Integer = {0, 5}
    Public ReadOnly Property AssignedToNalOrCard() As Integer()
        Get
            Return c_assignedtonal
        End Get
    End Property
    Public Function AddStatusSQL(entryid As Integer, state As Integer, comment As String) As String
        Dim c As New soldaro.services.SQL.classSQLCollection
        With c
            .Add("entry", entryid, False)
            .Add("status", state, False)
            .Add("comment", comment, False)
        End With
        ' Entry, status and comment become named procedure parameters, so the comment text is
        ' never pasted into the statement directly.
        Return "exec direct_setstatus " & c.GetSPParameters
    End Function
    Public Function AddStatus(entryid As Integer, state As Integer, comment As String) As Boolean
        Session.Execute(AddStatusSQL(entryid, state, comment), False, Nothing)
        ' Success is judged only by whether the session recorded an exception after the call.
        If Session.LastException Is Nothing Then
            Return True
        Else
            Return False
        End If
    End Function
End Module
