' Lists vacancies in a master grid, where each row's first detail grid lists that vacancy's
' candidates, loaded only when it is expanded. The two-slot c_filter array holds the search
' condition and the active-only condition. Every reload (load, refresh, search, checkbox, delete)
' combines both slots through GetFilter. Row Tags carry record IDs, which the edit, add and delete
' actions read back. The context menu's Tag carries the right-clicked cell, so the add-candidate
' button can find its vacancy row. Candidate rating cells are painted as five star images.
Imports taa.ui

Public Class frmVacansies
  ''' <summary>
  ''' Stays True until the form's Load has filled the grid, so chkActive_CheckedChanged does not
  ''' reload during setup.
  ''' </summary>
  Private c_loading As Boolean = True
  ''' <summary>
  ''' Slot 0 is the search condition and slot 1 the active-only condition. The list starts limited
  ''' to active vacancies.
  ''' </summary>
  Private c_filter As String() = {"", "vacActive = 1"}

  ''' <summary>
  ''' Star images drawn by DrawStars for the empty, full and half states.
  ''' </summary>
  Dim c_empty As System.Drawing.Image = My.Resources.empty
  Dim c_full As System.Drawing.Image = My.Resources.full
  Dim c_half As System.Drawing.Image = My.Resources.part

  Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub

  Sub LoadVacancy()
    ' Clears and rebuilds the whole grid. GetFilter's result is placed directly between the table
    ' name and the ORDER BY.
    Dim rd As soldaro.services.SessionReader = PublicData.Session.ExecuteReader("select * from dbo.personal_vacancy " + soldaro.services.mdlSQL.GetFilter(c_filter) + "  order by [vacTitle]", False, Nothing)
    Dim row As Xceed.Grid.DataRow
    grdItems.DataRows.Clear()
    While rd.Read
      row = grdItems.DataRows.AddNew
      ' The Tag keeps the vacancy ID, which ShowVac, btnAddPret, FillPretendent and btnDelete read
      ' back.
      row.Tag = rd.Item("vacID")
      row.Cells("itmCode").Value = CInt(rd.Item("vacID"))
      row.Cells("itmTitle").Value = CStr(rd.Item("vacTitle"))
      row.Cells("itmPoint").Value = CStr(rd.Item("whName"))
      ' Only active vacancies get the "Да" mark; inactive ones leave the cell empty.
      If CBool(rd.Item("vacActive")) Then
        row.Cells("itmPublication").Value = "Да"
      End If
      row.Cells("itmAuthor").Value = CStr(rd.Item("mngName"))
      row.EndEdit()
      row = Nothing
    End While
    rd.Close()
  End Sub

  Private Sub frmVacansies_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    LoadVacancy()
    c_loading = False
  End Sub

  Private Sub ShowVac(sender As System.Object, e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick
    ' The sender is a cell, reached late-bound through ParentRow. The vacancy is reloaded by the
    ' ID in the row Tag.
    Dim obj As New PersonalVacancy(CInt(sender.ParentRow.Tag), Nothing)
    Dim frm As frmVacansi
    frm = New frmVacansi
    If frm.Edit(obj) = True Then
      ' After a confirmed edit, only the title and publication cells are updated in place. The
      ' other columns keep their loaded values.
      With CType(sender.ParentRow, Xceed.Grid.DataRow)
        .Cells("itmTitle").Value = obj.Title
        If obj.Active = True Then
          .Cells("itmPublication").Value = "Да"
        Else
          .Cells("itmPublication").Value = Nothing
        End If
      End With
    End If

  End Sub

  Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
    LoadVacancy()
  End Sub

  Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click
    ' Only slot 0 is replaced, so the active-only condition in slot 1 still applies. The text is
    ' matched across four columns.
    c_filter(0) = soldaro.services.mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "vacTitle,vacID,whName,otdName")
    LoadVacancy()
  End Sub

  Private Sub txtSearch_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
    If e.KeyChar = ControlChars.Cr Then
      e.Handled = True
      ' Enter runs the search; Handled stops the key from reaching the text box.
      btnSearch.PerformClick()
    End If
  End Sub

  Private Sub ShowIVacContext(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp, celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column12.MouseUp, celldataRowTemplate1Column14.MouseUp, celldataRowTemplate1Column15.MouseUp
    If e.Button <> Windows.Forms.MouseButtons.Right Then
      Exit Sub
    End If
    Dim pt As Point = Windows.Forms.Cursor.Position
    pt.X = pt.X - e.X
    ' Gives the cell's left edge and the point just below the row. Example: cursor Y 500, e.Y 8,
    ' row height 20 gives 500 - (8 - 20) = 512.
    pt.Y = pt.Y - (e.Y - sender.ParentRow.Height)
    With Me.ctxItem
      ' Keeps the clicked cell so btnAddPret can reach its vacancy row.
      .Tag = sender
      .Show(pt)
    End With
  End Sub

  Private Sub btnAddPret_Click(sender As System.Object, e As System.EventArgs) Handles btnAddPret.Click
    ' Relies on the cell stored by ShowIVacContext. The new candidate has ID 0 and is pre-assigned
    ' to this vacancy.
    Dim v_id As Integer = Me.ctxItem.Tag.ParentRow.Tag
    Dim frm As New frmPretendent
    Dim obj As New PersonalPretendent(0, Nothing)
    obj.Vacancy = v_id
    If frm.Edit(obj) = True Then
      'Обновляем список претендентов
      With CType(Me.ctxItem.Tag.ParentRow, Xceed.Grid.DataRow)
        ' An expanded list is refilled at once; a collapsed one refills when it is next expanded.
        If .DetailGrids(0).Collapsed = False Then
          Me.FillPretendent(.DetailGrids(0))
        End If
      End With
    End If
  End Sub

  Private Sub FillPretendent(ByVal g As Xceed.Grid.DetailGrid)
    ' The vacancy ID comes from the parent master row's Tag and is forced numeric by CInt.
    Dim rd As soldaro.services.SessionReader = PublicData.Session.ExecuteReader("select * from [dbo].[PersonalPretendent] where [preVacancy] = " & CInt(g.ParentDataRow.Tag) & " order by [preName]", False, Nothing)
    Dim r As Xceed.Grid.DataRow
    g.DataRows.Clear()
    While rd.Read
      r = g.DataRows.AddNew
      r.Tag = rd.Item("preID")
      r.Cells("canName").Value = CStr(rd.Item("preName"))
      r.Cells("canPhone").Value = CStr(rd.Item("prePhone"))
      ' These integer ratings are painted as stars by DrawStars.
      r.Cells("canRateProf").Value = CInt(rd.Item("preRateProf"))
      r.Cells("canComm").Value = CInt(rd.Item("preRateComm"))
      r.Cells("canRate").Value = CInt(rd.Item("preRateTotal"))
      r.Cells("canComment").Value = CStr(rd.Item("preComment"))
      r.EndEdit()
      r = Nothing
    End While
    rd.Close()
  End Sub

  Private Sub detailGridTemplate1_CollapsedChanged(sender As System.Object, e As System.EventArgs) Handles detailGridTemplate1.CollapsedChanged
    Dim g As Xceed.Grid.DetailGrid
    g = sender
    ' Refills on every expand, so the list reflects the database each time it is opened.
    If g.Collapsed = False Then Me.FillPretendent(g)
  End Sub

  Private Sub EditPret(sender As System.Object, e As System.EventArgs) Handles celldataRowTemplate2Column1.DoubleClick, celldataRowTemplate2Column11.DoubleClick, celldataRowTemplate2Column12.DoubleClick, celldataRowTemplate2Column13.DoubleClick, celldataRowTemplate2Column14.DoubleClick, celldataRowTemplate2Column15.DoubleClick
    Dim frm As frmPretendent
    frm = New frmPretendent
    Dim obj As New PersonalPretendent(CInt(sender.ParentRow.Tag), Nothing)
    frm.Edit(obj)
  End Sub

  ''' <summary>
  ''' count is read as half-stars. Five empty stars are laid 15 px apart, then count \ 2 full stars
  ''' over them, then a half star in the next slot if count is odd. Example: count 7 gives full
  ''' stars at x 1, 16 and 31 and a half star at 46.
  ''' </summary>
  Sub DrawStars(g As System.Drawing.Graphics, count As Double)
    Dim i As Integer
    For i = 1 To 5
      g.DrawImageUnscaled(c_empty, (i - 1) * 15 + 1, 2)
    Next
    For i = 1 To (count \ 2)
      g.DrawImageUnscaled(c_full, (i - 1) * 15 + 1, 2)
    Next
    ' Detects an odd count: 7 / 2 = 3.5 differs from 7 \ 2 = 3.
    If (count / 2) <> (count \ 2) Then
      g.DrawImageUnscaled(c_half, ((count \ 2) * 15) + 1, 2)
    End If

  End Sub

  Private Sub DrawStars(ByVal sender As Object, ByVal e As Xceed.Grid.GridPaintEventArgs) Handles celldataRowTemplate2Column12.Paint, celldataRowTemplate2Column13.Paint, celldataRowTemplate2Column14.Paint
    ' The rating is read late-bound from the painted cell's Value.
    Me.DrawStars(e.Graphics, sender.Value)
  End Sub


  Private Sub chkActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActive.CheckedChanged
    If c_loading = True Then
      Exit Sub
    End If
    If chkActive.Checked = True Then
      ' Only slot 1 changes, so an active search stays in effect.
      c_filter(1) = "vacActive = 1"
    Else
      c_filter(1) = ""
    End If
    Me.LoadVacancy()
  End Sub

  Private Sub chkActive_Click(sender As System.Object, e As System.EventArgs) Handles chkActive.Click

  End Sub

  Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
    Dim id_sel As String = ""
    Dim row As Xceed.Grid.DataRow

    If UI.Question("Вы действительно хотите удалить выбранные вакансии?", Nothing) = False Then
      Exit Sub
    End If

    For Each row In Me.grdItems.SelectedRows
      ' Builds a comma list of the selected IDs, such as "3,7,12".
      id_sel &= If(id_sel = "", "", ",") & CInt(row.Tag)
    Next

    PublicData.Session.Execute("delete from [dbo].[PersonalVacancy] where vacID in (" & id_sel & ")", False, Nothing)
    ' Execute reports failure through LastException rather than throwing. The list is reloaded
    ' only when the delete succeeded.
    If PublicData.Session.LastException Is Nothing = False Then
      UI.Error(PublicData.Session.LastException.Message, Nothing)
      Exit Sub
    Else
      Me.LoadVacancy()
    End If

  End Sub
End Class
