' Lists revisions in a grid inside the program's main window, scoped by the user's rev_journal
' right and optionally limited to unclosed ones. OpenJournal shows the form and loads the rows,
' and only then lets the check box trigger reloads. LoadItems rebuilds the two filter slots
' through SetFilter and refills the grid. Each row's Tag keeps the revision ID, which double-click
' uses to open a revision and delete uses to build its ID list.
Imports soldaro.services.mdlSQL
Imports soldaro.services


Public Class frmRevisionJournal
	Dim c_loading As Boolean = True	'Protects CheckChanged event handler when data is being fetched
	Dim c_filter As String() = {"", ""}	'Additional filters: first item is the rights-based scope, second is 'only opened' switch


	Public Sub OpenJournal()
		Me.MdiParent = pos.Program.PrimaryWindow
		Me.Show()
		LoadItems()
		' Cleared only after the first load, so CheckedChanged events raised before then do not
		' query a second time.
		c_loading = False
	End Sub


	Private Sub SetFilter()
		Select Case pos.Rights.GetRight("rev_journal")
			Case "shop" : c_filter(0) = "[revWarehouse] = " & DevisionServices.CurrentDevision.Warehouse
			Case "dev" : c_filter(0) = "[revDevision] = " & DevisionServices.CurrentDevision.ID
			Case "all" : c_filter(0) = ""
			' An unknown or missing right yields 1=2, a condition no row meets, so the grid stays
			' empty.
			Case Else : c_filter(0) = "1=2"
		End Select

		' Recomputed on every load, so the query follows the current check box state.
		If chkActiveOnly.Checked Then
			c_filter(1) = "revClosed is null"
		Else
			c_filter(1) = ""
		End If
	End Sub

	Private Sub LoadItems()

		SetFilter()

		'Fetch the result set
		Dim rs As SessionReader = Program.Session.ExecuteReader("select * from shop_ReviosionJournal " & GetFilter(c_filter) & " order by revID desc", False, Nothing)

		' The clear and refill are bracketed so the grid is rebuilt as one batch.
		grdItems.BeginInit()
		grdItems.DataRows.Clear()
		Dim newRow As Xceed.Grid.DataRow
		Do While rs.Read	'Data loop
			newRow = grdItems.DataRows.AddNew
			newRow.Tag = rs("revID")

			newRow.Cells("itmRevision").Value = CInt(rs("revID"))
			newRow.Cells("itmDate").Value = CDate(rs("revDate"))
			newRow.Cells("itmName").Value = CStr(rs("revTitle"))
			newRow.Cells("itmShop").Value = CStr(rs("whName"))
			' Division name, lock date and close data may be NULL and leave their cells empty; the
			' closer is read only when a close date exists.
			If Not IsDBNull(rs("otdName")) Then newRow.Cells("itmDev").Value = CStr(rs("otdName"))
			newRow.Cells("itmAuthor").Value = CStr(rs("mngAuthor"))

			If Not IsDBNull(rs("revLockChanges")) Then newRow.Cells("itmLocked").Value = CDate(rs("revLockChanges"))
			If Not IsDBNull(rs("revClosed")) Then
				newRow.Cells("itmClosed").Value = CDate(rs("revClosed"))
				newRow.Cells("itmCloser").Value = CStr(rs("mngCloser"))
			End If

			newRow.EndEdit()

		Loop	'End of data loop
		rs.Close()

		grdItems.EndInit()
	End Sub



	Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub

	Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
		LoadItems()
	End Sub

	Private Sub OpenRevision(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
	  celldataRowTemplate1Column1.DoubleClick, _
	  celldataRowTemplate1Column11.DoubleClick, _
	  celldataRowTemplate1Column12.DoubleClick, _
	  celldataRowTemplate1Column13.DoubleClick, _
	  celldataRowTemplate1Column14.DoubleClick, _
	  celldataRowTemplate1Column15.DoubleClick, _
	  celldataRowTemplate1Column16.DoubleClick, _
	  celldataRowTemplate1Column17.DoubleClick, _
	  celldataRowTemplate1Column18.DoubleClick

		Dim rev As Revision = New Revision(CInt(sender.ParentRow.Tag), Nothing)
		rev.OpenMe()

	End Sub

	Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
		Dim str As String = ""

		For Each row As Xceed.Grid.DataRow In grdItems.SelectedRows
			' Tags are joined with commas, e.g. tags 5 and 9 give "5,9", for the IN list below.
			str &= IIf(str = "", "", ",") & row.Tag
		Next

		If str <> "" Then
			If Not lordetra.ui.UI.QuestionImportant("Вы действительно хотите удалить выбранные ревизии? Все результаты подсчета будут утеряны безвозвратно.", Nothing) Then Exit Sub

			' Locked or closed revisions fail the where clause and survive even when selected.
			Program.Session.Execute("delete from [dbo].[Revision] where [revID] in (" & str & ") and [revLockChanges] is null and [revClosed] is null", False, Nothing)

			' The grid reloads only when the session reports no exception.
			If Program.Session.LastException Is Nothing Then LoadItems()
		End If
	End Sub

	Private Sub frmRevisionJournal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		btnDelete.Enabled = pos.Rights.GetRight("rev_delete") = "True"
	End Sub

	Private Sub chkActiveOnly_CheckedChanged(sender As Object, e As EventArgs) Handles chkActiveOnly.CheckedChanged
		If c_loading Then Exit Sub
		LoadItems()
	End Sub
End Class
