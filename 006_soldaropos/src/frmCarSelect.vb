Imports soldaro.services
Imports lordetra.ui

Public Class frmCarSelect

  ''' <summary>
  ''' Holds the car that SelectCar returns; it is set only by a row double-click or by a successful
  ''' creation in btnAdd_Click.
  ''' </summary>
  Private c_selected As soldaro.pos.Cars
  ''' <summary>
  ''' ИД получателя 
  ''' </summary>
  Public Property AssignClient As Integer = 0
  ''' <summary>
  ''' Фиксированная модификация
  ''' </summary>
  Public Property FixedModification As soldaro.pos.CarModification
  ''' <summary>
  ''' Two filter slots passed together to mdlSQL.GetFilter: index 0 holds the caller's condition
  ''' from SelectCar, and index 1 holds the condition built from the search box, so a search never
  ''' overwrites the caller's restriction.
  ''' </summary>
  Private c_carfilter() As String = {"", ""}
  ''' <summary>
  ''' Opens the form modally and returns c_selected only when the dialog closes with OK; Cancel or
  ''' closing the window gives Nothing.
  ''' </summary>
  Public Function SelectCar(Optional ByVal cond As String = "") As soldaro.pos.Cars
    c_carfilter(0) = cond
    ' With an empty condition the grid is not filled here, so rows appear only after Refresh or
    ' Search.
    If cond <> "" Then
      LoadCars()
    End If
    If ShowDialog() = System.Windows.Forms.DialogResult.OK Then
      Return c_selected
    End If
    Return Nothing
  End Function
  Private Sub LoadCars()
    ' The left outer join keeps cars with no matching client, whose clName is then DBNull and
    ' whose owner cell stays empty.
    Dim dr As soldaro.services.SessionReader = Program.Session.ExecuteReader("select Cars.*, clName from Cars " & _
                                                                         " left outer join Clients on clID = carClient " & _
                                                                         mdlSQL.GetFilter(c_carfilter) & _
                                                                         " order by carGosNumber", False, Nothing)
    Try
    ' Clearing first lets Refresh and Search rebuild the list without duplicating rows.
    grdCars.DataRows.Clear()
    While dr.Read
      Dim rr As Xceed.Grid.DataRow = grdCars.DataRows.AddNew
      ' The car ID kept in the row's Tag is what SelCar and btnEdit_Click read back to build a
      ' Cars object.
      rr.Tag = dr.Item("carID")
      rr.Cells("carNumber").Value = CStr(dr.Item("carGosNumber"))
      rr.Cells("carTitle").Value = CStr(dr.Item("carTitle"))
      rr.Cells("itmDocName").Value = CStr(dr.Item("carDocName"))
      rr.Cells("itmVIN").Value = CStr(dr.Item("carVIN"))
      If Not IsDBNull(dr.Item("clName")) Then
        rr.Cells("itmOwner").Value = CStr(dr.Item("clName"))
      End If
      rr.EndEdit()
    End While
    Finally
      dr.Close()
    End Try
  End Sub

  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub frmCarSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

  End Sub

  Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
    LoadCars()
  End Sub

  Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
    If txtSearch.Text = "" Then
      c_carfilter(1) = ""
    Else
      ' Short input searches the plate number only; for example "A12" (3 chars) checks
      ' carGosNumber, while "A123BC" also checks carVIN.
      If txtSearch.Text.Length < 4 Then
        c_carfilter(1) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "carGosNumber")
      Else
        c_carfilter(1) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "carGosNumber,carVIN")
      End If
    End If
    LoadCars()
  End Sub

  Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
    ' Enter (char 13) is marked handled and runs the same search as the button.
    If e.KeyChar = ChrW(13) Then
      e.Handled = True
      btnSearch.PerformClick()
    End If
  End Sub

  Private Sub SelCar(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, _
    celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick
    ' sender is late-bound; its ParentRow.Tag supplies the car ID.
    c_selected = New soldaro.pos.Cars(CInt(sender.ParentRow.Tag), Nothing)
    Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub

  Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
    Dim f As New frmCreateAutomobile
    f.SetFiexedModification(FixedModification)
    f.ClientAssign = AssignClient
    Dim c As Cars = f.CreateCar()
    ' If creation returns Nothing, this dialog stays open with no selection.
    If Not c Is Nothing Then
      c_selected = c
      Me.DialogResult = System.Windows.Forms.DialogResult.OK
      Me.Close()
    End If

  End Sub

  Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
    If grdCars.SelectedRows.Count = 0 Then
      Call UI.Warning("Не выбран автомобиль, который необходимо изменить", Nothing)
      Exit Sub
    End If
    ' Only the first selected row is edited.
    Dim carID As Integer = CInt(grdCars.SelectedRows(0).Tag)
    Dim Car As New Cars(carID, Nothing)
    ' The list reloads only when Edit reports True.
    If Car.Edit Then
      LoadCars()
    End If
  End Sub
End Class
