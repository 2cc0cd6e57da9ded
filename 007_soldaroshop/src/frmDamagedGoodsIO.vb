''' <summary>
''' Edits the count and comment of one damaged-goods movement in a modal dialog. The changes are
''' saved to the same object and reported as OK only after a successful save. Movements linked to an
''' order can't be changed here.
''' </summary>
Public Class frmDamagedGoodsIO

	Private c_io As GoodsDamagedIO

	Public Function Edit(ByVal dgio As GoodsDamagedIO) As Boolean
		c_io = dgio
		LoadInfo()
		Return ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK
	End Function

	Private Sub LoadInfo()
		numCount.Value = System.Convert.ToDecimal(c_io.Count)
		txtComment.Text = c_io.Comment
		If c_io.Link <> Guid.Empty Then
			numCount.Enabled = False
			txtComment.ReadOnly = True
			btnOK.Enabled = False
		End If
	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		' A zero count is refused before anything is written to the object.
		If numCount.Value = 0 Then
      lordetra.ui.UI.Warning("Не верное количество")
			Exit Sub
		End If
		With c_io
			.Count = numCount.Value
			.Comment = txtComment.Text
			If .Save() Then
				DialogResult = Windows.Forms.DialogResult.OK
				Close()
			Else
        lordetra.ui.UI.[Error](Program.Session.LastException)
			End If
		End With
	End Sub

End Class
