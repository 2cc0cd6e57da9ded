''' <summary>
''' Opens a new frmHelp dialog that shows or edits a help topic, optionally within a scope. An id of
''' 0 means no topic, so each routine returns without creating the form.
''' </summary>
Public Module Help
    Public Sub ShowTopic(ByVal id As Integer)
        If id = 0 Then Exit Sub

        Dim hlp As New frmHelp
        hlp.ShowHelp(id)
    End Sub

    Public Sub ShowTopic(ByVal id As Integer, ByVal scope As Integer)
        If id = 0 Then Exit Sub
        Dim hlp As New frmHelp
        hlp.ShowHelp(id, scope)
    End Sub

    Public Sub EditTopic(ByVal id As Integer)
        If id = 0 Then Exit Sub

        Dim hlp As New frmHelp
        hlp.EditHelp(id)
    End Sub

    Public Sub EditTopic(ByVal id As Integer, ByVal scope As Integer)
        If id = 0 Then Exit Sub
        Dim hlp As New frmHelp
        hlp.EditHelp(id, scope)
    End Sub
End Module
