''' <summary>
''' Modal dialog for a sum discount. Edit copies the description and sum into the controls and
''' returns True only when OK completes. OK requires a nonzero sum and a comment of at least 10
''' characters, then writes both back and saves the record. If the save fails, it shows the
''' session's last exception.
''' </summary>
Public Class frmDiscountTypeSum

	Private c_discount As OrderDiscounts

	Public Function Edit(od As OrderDiscounts) As Boolean
		c_discount = od
		LoadInfo()
		Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
	End Function

	Private Sub LoadInfo()
		With c_discount
			txtComment.Text = .Description
			numSum.Value = .Sum
		End With
	End Sub

	Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
		If numSum.Value = 0 Then
			lordetra.ui.UI.Warning("Не указан размер скидки", Nothing)
		ElseIf txtComment.TextLength < 10 Then
			lordetra.ui.UI.Warning("Укажите причину предоставления скидки", Nothing)
		Else
			With c_discount
				.Sum = numSum.Value
				.Description = txtComment.Text.Trim
				If .Save(Nothing) Then
					DialogResult = Windows.Forms.DialogResult.OK
					Close()
				Else
					lordetra.ui.UI.Error(soldaro.shop.Program.Session.LastException, Nothing)
				End If
			End With
		End If
	End Sub
End Class
