''' <summary>
''' Shows a modal dialog with the title and art of a Materials object, returning whether OK closed
''' it.
''' </summary>
Public Class frmMaterial
	Dim c_mat As Materials

	Public Function Edit(ByVal m As Materials) As Boolean
		' Set before LoadInfo, which reads the text boxes' values from c_mat.
		c_mat = m
		LoadInfo()

		Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
	End Function

	Private Sub LoadInfo()
		With c_mat
			txtTitle.Text = .Title
			txtArt.Text = .Art
		End With
	End Sub

End Class
