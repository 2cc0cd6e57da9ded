' Shows one item's count history from a stock-check document in a modal dialog: ShowHistory stores
' the keys, links the control to the guid, fills the grid, then opens the dialog.
Imports soldaro.pos
Imports soldaro.services
Imports Xceed.Grid

Public Class frmWareCheckHistory
	Private c_code As Integer
	Private c_check As Integer
	Private c_link As Guid
	''' <summary>
	''' LoadItems reads c_check and c_code, so they are set before it runs.
	''' </summary>
	Public Sub ShowHistory(ByVal guid As Guid, ByVal code As Integer, ByVal check As Integer)
		c_code = code
		c_check = check
		c_link = guid

		CtrlCheckWMSLinks1.SetLink(guid)

		LoadItems()

		ShowDialog(soldaro.pos.Program.PrimaryWindow)
	End Sub



	Private Sub LoadItems()
		Dim rdr As SessionReader
		' Rows come oldest first, ordered by wccDate.
		rdr = Program.Session.ExecuteReader("select * from warecheck_counthistory where [wceDocument] = " & c_check & " and [wceCode] = " & c_code & " order by [wccDate]", False, Nothing)

		Do While rdr.Read

			Dim rw As DataRow
			rw = grdItems.DataRows.AddNew()

			rw.Cells.Item("itmDate").Value = CDate(rdr.Item("wccDate"))
			rw.Cells.Item("itmCount").Value = CDbl(rdr.Item("wccCount"))
			rw.Cells.Item("itmUser").Value = CStr(rdr.Item("mngName"))
			' Only wccComputer is checked for null; when it is null the computer cell stays empty.
			If Not IsDBNull(rdr.Item("wccComputer")) Then
				rw.Cells.Item("itmComp").Value = CStr(rdr.Item("wccComputer"))
			End If
			rw.EndEdit()
		Loop

		rdr.Close()
	End Sub

	Private Sub frmWareCheckHistory_Load(sender As Object, e As EventArgs) Handles MyBase.Load

	End Sub
End Class
