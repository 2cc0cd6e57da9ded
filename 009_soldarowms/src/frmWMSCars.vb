''' <summary>The transport directory: vehicles to add and edit, or to pick one (SelectCar).</summary>
Public Class frmWMSCars
    ''' <summary>
    ''' True when the window was opened through SelectCar: only active cars are listed, the select
    ''' button shows and double-click selects.
    ''' </summary>
    Private c_select As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>The vehicle picked from the active ones, or Nothing when cancelled.</summary>
    Public Function SelectCar() As WMSCars
        c_select = True
        ' Cancel or closing the window gives Nothing; only btnSelect sets OK, and only while a row
        ' is selected.
        If ShowDialog(pos.Program.PrimaryWindow) <> DialogResult.OK Then Return Nothing
        Return Selected()
    End Function

    Private Function Selected() As WMSCars
        If lstItems.SelectedItems.Count = 0 Then Return Nothing
        Return CType(lstItems.SelectedItems(0).Tag, WMSCars)
    End Function

    Private Sub LoadItems()
        lstItems.Items.Clear()
        ' c_select is passed as onlyActive: picking lists only active cars, while the directory
        ' lists all of them.
        For Each c In WMSCars.GetCars(c_select)
            ' The driver's name is looked up only for a positive MainDriver.
            Dim drv = If(c.MainDriver > 0, pos.ManagersService.ManagerByID(c.MainDriver), Nothing)
            lstItems.Items.Add(New ListViewItem({c.Title, c.GPSID, If(drv Is Nothing, "", drv.FullName), If(c.Active, "да", "нет")}) With {.Tag = c})
        Next
    End Sub

    Private Sub frmWMSCars_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnSelect.Visible = c_select
        ' Adding and editing need the right to equal "True".
        btnAdd.Enabled = pos.Rights.GetRight("wms_mngtransp") = "True"
        btnEdit.Enabled = btnAdd.Enabled
        LoadItems()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' The list reloads only when the car dialog reports that the car was saved.
        If New frmWMSCar().Edit(New WMSCars) Then LoadItems()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Dim c = Selected()
        If c IsNot Nothing AndAlso New frmWMSCar().Edit(c) Then LoadItems()
    End Sub

    Private Sub lstItems_DoubleClick(sender As Object, e As EventArgs) Handles lstItems.DoubleClick
        ' In pick mode double-click selects; otherwise it edits, and only when editing is allowed.
        If c_select Then btnSelect.PerformClick() Else If btnEdit.Enabled Then btnEdit.PerformClick()
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        If Selected() IsNot Nothing Then DialogResult = DialogResult.OK
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
