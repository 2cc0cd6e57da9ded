''' <summary>Edits the parameters (title, divisions, commission) of a stock count and saves them.</summary>
Public Class frmRevisionParams
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Function EditParams(rev As Revision) As Boolean
        ctrlParams.Revision = rev
        Return ShowDialog(Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If ctrlParams.Revision.Save(Nothing) Then
            DialogResult = DialogResult.OK
        Else
            UI.Error(Program.Session.LastException)
        End If
    End Sub
End Class

''' <summary>Starts a new stock count of the current division: its parameters, then its window.</summary>
Public Class frmRevisionWizard
    Inherits frmRevisionParams
    Protected Overrides Sub OnLoad(e As EventArgs)
        If ctrlParams.Revision Is Nothing Then
            Dim r As New Revision(0, Nothing)
            r.Ex("data").AppendChild(r.Ex.CreateElement("devisions")).AppendChild(r.Ex.CreateElement("item")).InnerText = CStr(r.Devision)
            ctrlParams.Revision = r
        End If
        Text = "Новая инвентаризация"
        MyBase.OnLoad(e)
    End Sub
    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        MyBase.OnFormClosed(e)
        If DialogResult = DialogResult.OK Then ctrlParams.Revision.OpenMe()
    End Sub
End Class
