' Modal dialog that shows a KKM operation's sum, contract, client and orders, and lets the user
' pick its KKM contract, accept or un-accept it, and save it. Edit stores the operation and fills
' the labels before showing the form. Button state is rebuilt from the operation's accepted and
' signed flags whenever it raises OnCompletedChanged.
Imports soldaro.pos, soldaro.shop, soldaro.store, taa.ui

Public Class frmKKMOperationInternalDrop
	Private WithEvents c_ko As KKMOperations
	Private c_attaches As soldaro.store.FileContainer

	Public Function Edit(ko As KKMOperations) As Boolean
		c_ko = ko

		LoadInfo()

		' Only a successful save sets DialogResult to OK, so closing through btnClose makes Edit
		' return False.
		Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
	End Function

	Private Sub LoadInfo()
		With c_ko
			lblSum.Text = FormatNumber(.Sum, 2)
			' A contract ID of zero or less means no contract, and the contract and client labels
			' keep their designer text.
			If .Contract > 0 Then
				Dim cont As New soldaro.shop.Contract(.Contract, Nothing)
				Dim client As New soldaro.shop.Client(cont.Client, Nothing)
				lblCont.Text = cont.GetDefinition.Name & " №" & cont.ID & " от " & cont.Date.ToShortDateString & " (" & cont.Title & ")"
				lblClient.Text = client.Name
			End If

			lblOrders.Text = .GetEx("orders", "")
		End With

		Call RefreshContract()
		Call RefreshLockState()
	End Sub

	Private Sub RefreshContract()
		If c_ko.KKMContract > 0 Then
			Dim c As New shop.Contract(c_ko.KKMContract, Nothing)
			lnkKKMContract.Text = c.GetDefinition.Name & " №" & c.ID & " (" & c.Title & ")"
		Else
			lnkKKMContract.Text = "не указан"
		End If
	End Sub

	Private Sub lnkContract_Click(sender As System.Object, e As System.EventArgs) Handles lnkKKMContract.Click
		Dim fContractSelect As New frmSelectContract
		' For example, with division ID 5 and warehouse 7 this lists open type-0 contracts whose
		' contAssign is in (5, 7).
		fContractSelect.SetCondition("(contType = 0 and contClosed is null and contAssign in (" & shop.DevisionServices.CurrentDevision.ID & ", " & shop.DevisionServices.CurrentDevision.Warehouse & "))")
		Dim c As Contract = fContractSelect.SelectContract

		' Nothing means the selection was cancelled, so KKMContract stays unchanged.
		If Not IsNothing(c) Then
			c_ko.KKMContract = c.ID
			Call RefreshContract()
		End If
	End Sub

	Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub


	Private Sub RefreshLockState()
		btnAccept.Visible = False
		btnUnAccept.Visible = False

		btnSave.Enabled = False

		' Accepted and signed shows neither accept button and disables saving.
		If c_ko.IsAccepted Then
			If Not c_ko.IsSigned Then
				btnUnAccept.Visible = True
			End If
		Else
			btnSave.Enabled = True
			btnAccept.Visible = True
		End If
	End Sub

	Private Sub c_ko_OnCompletedChanged() Handles c_ko.OnCompletedChanged
		Call RefreshLockState()
	End Sub

	Private Sub c_ko_PreSave(e As KKMOperations.PreSaveArgs) Handles c_ko.PreSave
		With c_ko

		End With
	End Sub

	Private Sub btnAccept_Click(sender As System.Object, e As System.EventArgs) Handles btnAccept.Click
		c_ko.Complete()
	End Sub

	Private Sub btnUnAccept_Click(sender As System.Object, e As System.EventArgs) Handles btnUnAccept.Click
		c_ko.UnComplete()
	End Sub

	Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
		If c_ko.Save(True) Then
			Me.DialogResult = Windows.Forms.DialogResult.OK
			Me.Close()
		Else
			' After a failed save the form stays open, so the user can retry.
			UI.Error(Database.Session.LastException, Nothing)
		End If
	End Sub
End Class
