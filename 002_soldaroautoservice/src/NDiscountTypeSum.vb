' Collects a fixed-sum discount for a work order in a modal dialog, which the discount type opens.
' Create or Edit opens a new form, stores the record, fills the controls through LoadInfo, then
' shows the dialog. On OK the values are checked, copied back and saved, and the dialog returns OK
' only if Save succeeds.
Imports taa.ui

Public Class frmNDiscountTypeSum
	Private c_disc As WorkNaryadDiscounts = Nothing

	Friend Function CreateDiscount(n As WorkNaryad) As Boolean
		' Type 0 matches the ID that NDiscountTypeSum returns, and c_disc must be set before
		' LoadInfo reads it.
		c_disc = New WorkNaryadDiscounts(0) With {
			.Type = 0,
			.Naryad = n.ID
		}

		LoadInfo()
		If Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
			Return True
		Else
			Return False
		End If
	End Function

	Friend Function Edit(d As WorkNaryadDiscounts) As Boolean
		c_disc = d

		LoadInfo()
		Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
	End Function

	Private Sub LoadInfo()
		With c_disc
			txtComment.Text = .Description
			numSum.Value = .Sum
			' The index is cast straight to and from Destinations, so the list items must follow
			' the enum order: Works 0, Materials 1, Both 2.
			cmbDest.SelectedIndex = CType(.Destination, Integer)
		End With
	End Sub

	Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
		If numSum.Value = 0 Then
			UI.Error("Укажите сумму скидки", Nothing)
			Exit Sub
		End If

		If txtComment.Text = "" Then
			UI.Error("Укажите описание скидки", Nothing)
			Exit Sub
		End If
		With c_disc
			.Sum = numSum.Value
			.Description = txtComment.Text
			.Destination = CType(cmbDest.SelectedIndex, NaryadDiscountType.Destinations)
			If .Save Then
				Me.DialogResult = Windows.Forms.DialogResult.OK
				Me.Close()
			Else
				' A failed save leaves the form open with its inputs, so the user can retry or
				' cancel.
				UI.Error(PublicData.Session.LastException, Nothing)
			End If
		End With
	End Sub
End Class

Public Class NDiscountTypeSum
	Inherits NaryadDiscountType

	Public Overrides ReadOnly Property ID As Integer
		Get
			Return 0
		End Get
	End Property

	Public Overrides ReadOnly Property Name As String
		Get
			Return "Суммовая скидка"
		End Get
	End Property

	Public Overrides ReadOnly Property Destination As Destinations
		Get
			Return Destinations.Both
		End Get
	End Property

	Public Overrides Function Create(n As WorkNaryad) As Boolean
		Using f As New frmNDiscountTypeSum
			Return f.CreateDiscount(n)
		End Using
	End Function

	Public Overrides Function Edit(d As WorkNaryadDiscounts) As Boolean
		Using f As New frmNDiscountTypeSum
			Return f.Edit(d)
		End Using
	End Function
End Class
