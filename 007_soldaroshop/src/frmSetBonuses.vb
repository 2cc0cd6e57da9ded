Imports System.Windows.Forms
Imports soldaro.services
Imports lordetra.ui

''' <summary>
''' Lets the user pick how bonuses are computed for a set of goods and writes that choice to them.
''' SetDiscount keeps the numeric codes in c_ids and opens the form modally, each radio button
''' enables only its own number box, and btnOK_Click builds one update over those codes and closes
''' with OK when it succeeds.
''' </summary>
Public Class frmSetBonuses

	''' <summary>
	''' btnOK_Click puts this text inside the where clause's in list, so SetDiscount must fill it
	''' before OK is pressed.
	''' </summary>
	Private c_ids As String = ""
	''' <summary>
	''' Parts are parsed as Long and rejoined, dropping the rest: " 12, x,7" becomes "12,7". Empty
	''' input returns False without showing the dialog.
	''' </summary>
	Public Function SetDiscount(ids As String) As Boolean
		If ids = "" Then Return False
		Dim codes As New List(Of String)
		For Each part As String In ids.Split(","c)
			Dim code As Long
			If Long.TryParse(part.Trim(), code) Then codes.Add(code.ToString())
		Next
		c_ids = String.Join(",", codes)
		' btnOK_Click sets OK only after the update ran without a LastException.
		Return ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
	End Function

	Private Sub rbtFix_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtFix.CheckedChanged
		numValue.Enabled = rbtFix.Checked
	End Sub

	Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtPercent.CheckedChanged
		numPerc.Enabled = rbtPercent.Checked
	End Sub

	Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
		Dim s As New SQL.classSQLCollection()

		' Modes 0, 1, 2 mean standard, fixed points, percent; standard stores value 0.
		If rbtStandart.Checked Then
			s.Add("tvBonusMode", 0, False)
			s.Add("tvBonusValue", 0, False)
		ElseIf rbtFix.Checked Then
			s.Add("tvBonusMode", 1, False)
			' Math.Floor drops the fraction, so 12.7 in numValue stores 12.
			s.Add("tvBonusValue", Math.Floor(numValue.Value), False)
		ElseIf rbtPercent.Checked Then
			s.Add("tvBonusMode", 2, False)
			s.Add("tvBonusValue", Math.Floor(numPerc.Value), False)
		End If

		Program.Session.Execute("update Goods " & s.UpdateData() & " where tvCode in (" & c_ids & ")", False, Nothing)
		' Execute reports failure through LastException, so it is checked here, and on error the
		' form stays open for another try.
		If Program.Session.LastException Is Nothing Then
			Me.DialogResult = Windows.Forms.DialogResult.OK
			Me.Close()
		Else
			UI.Error(Program.Session.LastException, Nothing)
		End If
	End Sub
End Class
