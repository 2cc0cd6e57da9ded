''' <summary>
''' Modal dialog that shows a filter folder's name and filter fields, writes the trimmed edits back
''' and saves them, returning True only when the save succeeds and OK closes it.
''' </summary>
Public Class frmWorksFilterFolder

	Private c_ff As WorksFilterFolder

	Public Function Edit(ff As WorksFilterFolder) As Boolean
		c_ff = ff
		LoadInfo()
		Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
	End Function

	Private Sub LoadInfo()
		With c_ff
			txtName.Text = .Name
			txtFilter.Text = .FilterDetail
			txtFilterName.Text = .FilterName
		End With
	End Sub

	Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
		With c_ff
			.Name = txtName.Text.Trim
			.FilterDetail = txtFilter.Text.Trim
			.FilterName = txtFilterName.Text.Trim
			' On failure the dialog stays open and reports the session's last exception.
			If .Save(Nothing) Then
				DialogResult = Windows.Forms.DialogResult.OK
				Me.Close()
			Else
				taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
			End If
		End With
	End Sub
End Class
