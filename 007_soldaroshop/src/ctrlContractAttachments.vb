' Shows how many files a contract has in the lnkCont link. Clicking the link opens the contract's
' file container, and the count is refreshed from it.
Imports DevExpress.XtraEditors
Public Class ctrlContractAttachments
    Private WithEvents c_ed As Contract
    Public Sub SetContract(ByVal ed As Contract)
        c_ed = ed
        LoadInfo()
        lnkCont.Enabled = True
    End Sub

    Private Sub LoadInfo()
        If c_ed.FilesCount = 0 Then
            lnkCont.Text = "без вложений"
        Else
            lnkCont.Text = String.Format("вложено {0} документов", c_ed.FilesCount)
        End If
    End Sub
    Private Sub lnkIncludes_Click(sender As Object, e As EventArgs) Handles lnkCont.Click
        Dim ee As New soldaro.store.FileContainer(c_ed.GUID, 3)
        ee.Open()
        ' The label is redrawn only when SetFilesCount returns True for the container's current
        ' file count.
        If c_ed.SetFilesCount(ee.Files.Count) Then
            LoadInfo()
        End If
    End Sub




End Class
