''' <summary>
''' Keeps the folder given to EditReduce, loads its items, and reports whether the dialog closed
''' with OK.
''' </summary>
Public Class frmFolderReduce
    Dim c_folder As ctrlBrowserGoods.Folder

    Public Function EditReduce(ByVal f As ctrlBrowserGoods.Folder) As Boolean
        c_folder = f
        LoadItems()

        Return ShowDialog(lordetra.ui.UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadItems()

    End Sub

End Class
