Imports lordetra.ui

Public Class frmClientCompareSetOvveride

    Private c_ids As String = ""

    ''' <summary>
    ''' ids is kept for the OK handler. Returns True only when the update finished without a session
    ''' exception.
    ''' </summary>
    Public Function SetOverride(ByVal ids As String) As Boolean
        c_ids = ids
        Return ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Writes the picked date as a short date string into contCompareOverride for each contract
        ' whose ID is listed in c_ids. c_ids goes into the IN list as is.
        Program.Session.Execute("update [dbo].[Contract] set [contCompareOverride] = '" & calDate.Value.ToShortDateString & "' where contID in (" & c_ids & ")", False, Nothing)
        ' Success is judged only by LastException being Nothing after Execute.
        If Program.Session.LastException Is Nothing Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            UI.Error(Program.Session.LastException, Nothing)
        End If
    End Sub

End Class
