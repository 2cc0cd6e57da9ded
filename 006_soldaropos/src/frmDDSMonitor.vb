' Shows in and out totals per item for a chosen period and lets the user drill into the entries
' behind each total. The filter controls (firm combo, manager link, date pickers, hide checkbox)
' are turned into one argument list by GetParams, which both the top-level load and the detail
' load pass to their stored procedures. Expanding a top-level row loads its entries into a detail
' grid using that row's Tag and itmType. Double-clicking a detail cell opens the source document
' from the detail row's Tag. The top-level grid can be exported to an xlsx file. c_manager is the
' only filter kept as a field rather than read from a control.
Imports Xceed.Grid

Imports GemBox.Spreadsheet

Imports DevExpress.XtraEditors

Imports soldaro.services

Public Class frmDDSMonitor

  ''' <summary>
  ''' Manager filter passed to the procedures; starts at -1, and while it is -1 after a context-menu
  ''' choice the detail grid's manager column is shown again.
  ''' </summary>
  Private c_manager As Integer = -1

  Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub

  Private Sub BtnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
    LoadItems()
  End Sub

  Private Function GetParams() As String
    Dim cfirm As Integer = -1
    ' Maps the combo position to a firm argument: index 0 gives -1, index 1 gives 0, and any later
    ' index gives the id of the selected item, read late-bound, so those items must expose an id
    ' member (FirmShort does).
    If (cmbFirm.SelectedIndex > 1) Then cfirm = cmbFirm.SelectedItem.id Else If cmbFirm.SelectedIndex = 1 Then cfirm = 0
    Dim chide As Integer = 1
    If Not chkHide.Checked Then chide = 0
    ' The hide flag goes first, then the begin date, the end date with 23:59:59 appended so the
    ' whole last day is included, the firm and the manager. For example, with hide checked, combo
    ' index 0 and no manager the text reads 1, '<begin>', '<end> 23:59:59', -1, -1. Dates use
    ' ToShortDateString, so their format follows the current culture.
    Return String.Format("{4}, '{0}', '{1} 23:59:59', {2}, {3}", calBegin.Value.ToShortDateString, calEnd.Value.ToShortDateString, cfirm, c_manager, chide)
  End Function

  ''' <summary>
  ''' One bold font shared by every group row (ddstMode 0) so those rows stand out from elements.
  ''' </summary>
  Private ReadOnly c_font As Font = New Font("Tahoma", 8, FontStyle.Bold)

  Private Sub LoadItems()
    ' The callback receives the reader; it either rebuilds the whole grid or reports the session's
    ' last exception.
    Program.Session.ExecuteReader(String.Format("exec dbo.dds_MonitorEntrysIO {0}", GetParams()), Sub(e As Session.ReaderArgs)
                                                                                                     If e.IsOk Then
                                                                                                       ' Clearing and refilling happen between BeginInit
                                                                                                       ' and EndInit, so the grid is rebuilt as one batch
                                                                                                       ' instead of once per row.
                                                                                                       grdItems.BeginInit()
                                                                                                       grdItems.DataRows.Clear()
                                                                                                       Dim dr As DataRow
                                                                                                       While e.Read
                                                                                                         dr = grdItems.DataRows.AddNew
                                                                                                         ' The Tag carries the item ID that
                                                                                                         ' detailGridTemplate1_CollapsedChanged later reads
                                                                                                         ' as the key for its detail query.
                                                                                                         dr.Tag = e("ddstID")
                                                                                                         CType(dr, CellRow).Cells.Item("itmID").Value = CInt(e("ddstID"))
                                                                                                         CType(dr, CellRow).Cells.Item("itmName").Value = CStr(e("ddstTitle"))
                                                                                                         ' In and Out cells stay empty unless the sum is
                                                                                                         ' positive, which the export relies on by skipping
                                                                                                         ' Nothing values. Total is always set: in 150 and
                                                                                                         ' out 40 give 110, while in 0 and out 40 leave In
                                                                                                         ' blank, show Out 40 and give a total of -40.
                                                                                                         If e("ddsinSum") > 0 Then CType(dr, CellRow).Cells.Item("itmIn").Value = CDbl(e("ddsinSum"))
                                                                                                         If e("ddsoutSum") > 0 Then CType(dr, CellRow).Cells.Item("itmOut").Value = CDbl(e("ddsoutSum"))
                                                                                                         CType(dr, CellRow).Cells.Item("itmTotal").Value = CDbl(e("ddsinSum") - e("ddsoutSum"))
                                                                                                         ' Stored mode decides the detail procedure on expand
                                                                                                         ' and the group or element label in the export.
                                                                                                         CType(dr, CellRow).Cells.Item("itmType").Value = CInt(e("ddstMode"))
                                                                                                         If e("ddstMode") = 0 Then
                                                                                                           dr.Font = c_font
                                                                                                         End If
                                                                                                         CType(dr, CellRow).EndEdit()
                                                                                                       End While
                                                                                                       grdItems.EndInit()
                                                                                                     Else
                                                                                                       lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
                                                                                                     End If
                                                                                                   End Sub, 60)
  End Sub

  Private Sub btnBuild_Click(sender As Object, e As EventArgs) Handles btnBuild.Click
    LoadItems()
    ' The row count is read right after LoadItems returns, so export is offered only if rows are
    ' already in the grid at that point.
    btnExcel.Visible = grdItems.DataRows.Count > 0
  End Sub

  ''' <summary>
  ''' Combo item holding an organisation's id and name; ToString supplies the text the combo
  ''' displays.
  ''' </summary>
  Private Class FirmShort
    Public id As Integer
    Public ReadOnly name As String
    Public Sub New(e As Session.ReaderArgs)
      id = e.Reader("orgID")
      name = e.Reader("orgName")
    End Sub
    Public Overrides Function ToString() As String
      Return name
    End Function
  End Class
  ''' <summary>
  ''' Appends organisations sorted by name after whatever items the combo already holds, then
  ''' selects index 0. That selection raises cmbFirm_SelectedIndexChanged, which shows the firm
  ''' column. Each call adds the list again, and it is called once from Load.
  ''' </summary>
  Private Sub LoadFirms()
    Program.Session.ExecuteReader("select * from [dbo].[Organisations] order by [orgName]", Sub(e As Session.ReaderArgs)
                                                                                             If e.IsOk Then
                                                                                               While e.Read
                                                                                                 cmbFirm.Items.Add(New FirmShort(e))
                                                                                               End While
                                                                                             Else
                                                                                               lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
                                                                                             End If
                                                                                           End Sub, 60)
    cmbFirm.SelectedIndex = 0
  End Sub


  Private Sub frmDDSMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    LoadFirms()
  End Sub

  ''' <summary>
  ''' Runs only when a detail grid is expanded, not when it collapses, and reloads its rows on every
  ''' expansion.
  ''' </summary>
  Private Sub detailGridTemplate1_CollapsedChanged(sender As System.Object, e1 As System.EventArgs) Handles detailGridTemplate1.CollapsedChanged
    Dim grid As DetailGrid = CType(sender, DetailGrid)
    If Not grid.Collapsed Then
      ' The parent row's Tag and itmType were both set by LoadItems.
      Dim pID As Integer = CInt(CType(grid.ParentDataRow, GridElement).Tag)
      Dim pType As Integer = CInt(CType(grid.ParentDataRow, CellRow).Cells.Item("itmType").Value)
      Dim p As String = ""
      ' Mode 0 (group) and mode 1 (element) each use their own procedure; only these two values
      ' build a command.
      Select Case pType
        Case 0
          ' The format places the item ID before the shared filter arguments, so the procedure
          ' receives the ID first.
          p = String.Format("exec [dbo].[dds_MonitorEntryIODetailsGroup] {1}, {0}", GetParams(), pID)
        Case 1
          p = String.Format("exec dbo.dds_MonitorEntryIODetails {1}, {0}", GetParams(), pID)
      End Select
      Program.Session.ExecuteReader(p, Sub(e As Session.ReaderArgs)
                                         If e.IsOk Then
                                           grid.BeginInit()
                                           grid.DataRows.Clear()
                                           Dim dr As DataRow
                                           While e.Read
                                             dr = grid.DataRows.AddNew
                                             ' The entry ID in the Tag is what RequestDDS reads
                                             ' when a cell of this row is double-clicked.
                                             dr.Tag = e("ddsID")
                                             CType(dr, CellRow).Cells.Item("ddsID").Value = CInt(e("ddsID"))
                                             CType(dr, CellRow).Cells.Item("ddsDate").Value = CDate(e("ddsDate"))
                                             ' Each entry fills exactly one of the In and Out
                                             ' columns, chosen by the direction flag; true means
                                             ' incoming.
                                             If e("ddsDirection") = True Then
                                               CType(dr, CellRow).Cells.Item("ddsIn").Value = CDbl(e("ddsSum"))
                                             Else
                                               CType(dr, CellRow).Cells.Item("ddsOut").Value = CDbl(e("ddsSum"))
                                             End If
                                             CType(dr, CellRow).Cells.Item("ddsSource").Value = CStr(e("ddssTitle"))
                                             CType(dr, CellRow).Cells.Item("ddsDesc").Value = CStr(e("ddsDescription"))
                                             ' Optional text columns are filled only when the
                                             ' reader value is not DBNull, so missing values show
                                             ' as empty cells.
                                             If Not IsDBNull(e("orgName")) Then CType(dr, CellRow).Cells.Item("ddsFirm").Value = CStr(e("orgName"))
                                             If Not IsDBNull(e("orgName")) Then CType(dr, CellRow).Cells.Item("ddsFirm").Value = CStr(e("orgName"))
                                             If Not IsDBNull(e("mngName")) Then CType(dr, CellRow).Cells.Item("ddsManager").Value = CStr(e("mngName"))
                                             If Not IsDBNull(e("clName")) Then CType(dr, CellRow).Cells.Item("ddsClient").Value = CStr(e("clName"))
                                             If Not IsDBNull(e("author")) Then CType(dr, CellRow).Cells.Item("ddsAuthor").Value = CStr(e("author"))
                                             If Not IsDBNull(e("whName")) Then CType(dr, CellRow).Cells.Item("ddsDev").Value = CStr(e("whName"))
                                             CType(dr, CellRow).EndEdit()
                                           End While
                                           grid.EndInit()
                                         Else
                                           lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
                                         End If
                                       End Sub, 60)
    End If
  End Sub

  ''' <summary>
  ''' Any of the seven listed detail-row cells triggers this handler. sender is used late-bound to
  ''' reach the parent row, whose Tag holds the entry ID set during the detail load.
  ''' </summary>
  Private Sub RequestDDS(sender As System.Object, e As System.EventArgs) Handles celldataRowTemplate2Column1.DoubleClick, celldataRowTemplate2Column11.DoubleClick, celldataRowTemplate2Column12.DoubleClick, celldataRowTemplate2Column13.DoubleClick, celldataRowTemplate2Column14.DoubleClick, celldataRowTemplate2Column15.DoubleClick, celldataRowTemplate2Column16.DoubleClick
    Dim doc As DDS = New DDS(CInt(sender.ParentRow.Tag))
    soldaro.pos.DDSServices.RequestSource(doc)
  End Sub

  Private Sub cmbFirm_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbFirm.SelectedIndexChanged
    ' The firm column is visible only at combo index 0; index 1 and any specific firm both hide
    ' it.
    ddsFirm.Visible = cmbFirm.SelectedIndex = 0
  End Sub

  ''' <summary>
  ''' Left click opens the manager picker. A cancelled pick returns Nothing and leaves the filter
  ''' unchanged, while a chosen manager sets c_manager, relabels the link and hides the manager
  ''' column. Right click opens the preset menu instead.
  ''' </summary>
  Private Sub lnkManager_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lnkManager.MouseUp
    If e.Button = Windows.Forms.MouseButtons.Left Then
      Dim mng As Manager = New frmManagerSelect().SelectManager
      If Not mng Is Nothing Then
        c_manager = mng.ID
        lnkManager.Text = mng.FullName
        ddsManager.Visible = False
      End If
    ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
      ' Subtracting e.X moves the menu to the link's left edge, and subtracting e.Y minus Height
      ' puts it at the link's bottom edge. For example, a cursor at screen y 300 with e.Y 5 and a
      ' height of 20 gives 300 - (5 - 20) = 315.
      Dim pm As Point = Cursor.Position
      pm.X = pm.X - e.X
      pm.Y = pm.Y - (e.Y - lnkManager.Height)
      ctxManager.Show(pm)
    End If
  End Sub

  Private Sub ctxManager_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ctxManager.ItemClicked
    ' The menu item's Tag carries the manager ID, and c_manager becomes that ID.
    c_manager = CInt(e.ClickedItem.Tag)
    lnkManager.Text = e.ClickedItem.Text
    ddsManager.Visible = c_manager = -1
  End Sub

  ''' <summary>
  ''' Uses the same placement as the manager menu, reading the height from sender late-bound.
  ''' </summary>
  Private Sub lnkDates_MouseUp(sender As Object, e As MouseEventArgs) Handles lnkDates.MouseUp
    Dim pm As Point = Cursor.Position
    pm.X = pm.X - e.X
    pm.Y = pm.Y - (e.Y - sender.Height)
    ctxDate.Show(pm)
  End Sub

  Private Sub btnDateToday_Click(sender As Object, e As EventArgs) Handles btnDateToday.Click
    calBegin.Value = Today
    calEnd.Value = Today
  End Sub

  Private Sub btnDateYest_Click(sender As Object, e As EventArgs) Handles btnDateYest.Click
    calBegin.Value = Today.AddDays(-1)
    calEnd.Value = Today.AddDays(-1)
  End Sub

  Private Sub btnDateMonth_Click(sender As Object, e As EventArgs) Handles btnDateMonth.Click
    ' Dates.GetMonthBegin and GetMonthEnd supply the bounds of the current month.
    calBegin.Value = Dates.GetMonthBegin(Today)
    calEnd.Value = Dates.GetMonthEnd(Today)
  End Sub

  Private Sub btnDatePMonth_Click(sender As Object, e As EventArgs) Handles btnDatePMonth.Click
    ' Uses the same month bounds, applied to the month before today.
    calBegin.Value = Dates.GetMonthBegin(Today.AddMonths(-1))
    calEnd.Value = Dates.GetMonthEnd(Today.AddMonths(-1))
  End Sub

  Private Sub btnDateYear_Click(sender As Object, e As EventArgs) Handles btnDateYear.Click
    ' CDate parses these dot-separated day.month.year strings using the current culture's date
    ' rules.
    calBegin.Value = CDate("01.01." + Today.Year.ToString)
    calEnd.Value = CDate("31.12." + Today.Year.ToString)
  End Sub

  Private Sub btnDatePYear_Click(sender As Object, e As EventArgs) Handles btnDatePYear.Click
    calBegin.Value = CDate("01.01." + (Today.Year - 1).ToString)
    calEnd.Value = CDate("31.12." + (Today.Year - 1).ToString)
  End Sub

  Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
    ' Runs only when the user confirms a file name in the save dialog.
    If dlgExport.ShowDialog(Program.PrimaryWindow) = DialogResult.OK Then
      Dim doc As ExcelFile = New ExcelFile()
      ' Row 0 holds the six column headers, and data starts at row 1 in the same order as the grid
      ' columns.
      Dim ws As ExcelWorksheet = doc.Worksheets.Add("export")
      With ws
        .Cells(0, 0).Value = "Код"
        .Cells(0, 1).Value = "Вид"
        .Cells(0, 2).Value = "Наименование"
        .Cells(0, 3).Value = "Приход"
        .Cells(0, 4).Value = "Расход"
        .Cells(0, 5).Value = "Итого"
      End With
      Dim rowIndex As Integer = 1
      Dim row As DataRow
      For Each row In grdItems.DataRows
        With ws
          .Cells(rowIndex, 0).Value = CType(row, CellRow).Cells("itmID").Value
          ' A type of 0 is written as the group label and any other value as the element label.
          .Cells(rowIndex, 1).Value = If(CType(row, CellRow).Cells("itmType").Value = 0, "Группа", "Элемент")
          .Cells(rowIndex, 2).Value = CType(row, CellRow).Cells("itmName").Value
          ' Empty In, Out or Total cells, which LoadItems leaves unset for non-positive sums,
          ' leave the matching sheet cells empty instead of writing zero.
          If Not CType(row, CellRow).Cells("itmIn").Value Is Nothing Then .Cells(rowIndex, 3).Value = CDbl(CType(row, CellRow).Cells("itmIn").Value)
          If Not CType(row, CellRow).Cells("itmOut").Value Is Nothing Then .Cells(rowIndex, 4).Value = CDbl(CType(row, CellRow).Cells("itmOut").Value)
          If Not CType(row, CellRow).Cells("itmTotal").Value Is Nothing Then .Cells(rowIndex, 5).Value = CDbl(CType(row, CellRow).Cells("itmTotal").Value)
        End With
        rowIndex += 1
      Next
      ' Column widths are fitted to their content for all six exported columns.
      For i As Integer = 0 To 5
        ws.Columns(i).AutoFit()
      Next
      doc.Save(dlgExport.FileName, SaveOptions.XlsxDefault)
      doc = Nothing
      ' Opens the saved file with its associated application. Any exception is ignored, so the
      ' file stays saved even if it cannot be opened.
      Try
        Process.Start(dlgExport.FileName)
      Catch ex As Exception
      End Try
    End If
  End Sub

End Class
