''' <summary>
''' Shows how many documents are attached to an ExternalDocuments object; SetDoc must bind it first,
''' since only SetDoc enables the link, whose click recounts files in the object's container and
''' refreshes the text.
''' </summary>
Public Class ctrlExternalAttachments

    Public Sub SetDoc(ed As ExternalDocuments)
        c_ed = ed
        Call LoadInfo()
        Me.lnkIncludes.Enabled = True
    End Sub
    Private WithEvents c_ed As ExternalDocuments
    Private Sub LoadInfo()
        If c_ed.FilesCount = 0 Then
            Me.lnkIncludes.Text = "без вложений"
        Else
            Me.lnkIncludes.Text = String.Format("вложено {0} документов", c_ed.FilesCount)
        End If
    End Sub
    Private Sub lnkIncludes_Click(sender As System.Object, e As System.EventArgs) Handles lnkIncludes.Click
        Dim fc As New store.FileContainer(c_ed.GUID, 5)
        fc.Open()
        ' The label is rebuilt only when SetFilesCount returns True.
        If c_ed.SetFilesCount(fc.Files.Count) Then
            Call LoadInfo()
        End If
    End Sub
End Class
