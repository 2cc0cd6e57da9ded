' Shows cars in a grid that can be filtered through a filter row and acted on through a
' right-click menu. On load the filter columns are mapped to SQL columns, the menu is built from
' CarContextAction.Actions, and the grid is filled. Each filter change stores the filter text in
' the shared c_carfilter array and reloads the grid. Double-clicking a cell edits that car and
' reloads. A menu click gathers the selected rows' IDs, reads those cars from the database and
' passes one car or a list to the chosen action.
Imports System.Data.SqlClient
Imports soldaro.services
Imports Xceed.Grid
Imports soldaro.exceed

Public Class frmCars
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub LoadItems()
        ' Clients is left-joined, so cars without a client still appear with a null clName.
        ' Managers is inner-joined, so a car whose carAuthor has no matching manager is left out.
        ' The clause that mdlSQL.GetFilter builds from c_carfilter goes between the joins and the
        ' ordering.
        Dim l_r As SessionReader = Program.Session.ExecuteReader("select Cars.*, clName, mngName from Cars " & _
                                 " left outer join Clients on clID = carClient " & _
                                 " inner join Managers on mngUID = carAuthor " & mdlSQL.GetFilter(c_carfilter) & _
                                 " order by carGosNumber", False, Nothing)
        ' The rows are cleared first, so each call replaces the grid's contents rather than adding
        ' to them. BeginInit and EndInit bracket the whole refill.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        While l_r.Read()
            Dim l_dr As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            With l_dr
                ' Tag keeps the carID that EditCar and GetSelectedIDs read back later.
                .Tag = CType(l_r("carID"), Int32)
                .Cells("itmID").Value = CType(l_r("carID"), Int32)
                .Cells("itmModel").Value = CType(l_r("carTitle"), String)
                .Cells("itmYear").Value = CType(l_r("carYear"), Int32)
                .Cells("itmVIN").Value = CType(l_r("carVIN"), String)
                .Cells("itmNumber").Value = CType(l_r("carGosNumber"), String)
                .Cells("itmDocName").Value = CType(l_r("carDocName"), String)
                .Cells("itmReg").Value = CType(l_r("carCreated"), Date)
                .Cells("itmAuthor").Value = CType(l_r("mngName"), String)
                ' Because of the left join, clName is DBNull for cars without a client, and the
                ' owner cell is then left empty.
                If Not IsDBNull(l_r("clName")) Then .Cells("itmOwner").Value = CType(l_r("clName"), String)
                .EndEdit()
            End With
        End While
        l_r.Close()
        grdItems.EndInit()
    End Sub

    ''' <summary>
    ''' It is declared WithEvents so that c_fr_FilterUpdated can handle its FilterUpdated event.
    ''' </summary>
    Dim WithEvents c_fr As FilterRow

    Private Sub BuildContext()
        ' Each menu item keeps its action in Tag, which ShowContext and ctxActions_ItemClicked
        ' cast back.
        For Each l_item As CarContextAction In CarContextAction.Actions
            With ctxActions.Items.Add(l_item.Name)
                .Image = l_item.Icon
                .Tag = l_item
            End With
        Next
    End Sub

    Private Sub frmCars_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each call pairs a grid column name with the SQL column used to filter it. Year and ID
        ' are filtered as direct integers, and registration as a date range.
        c_fr = New FilterRow(grdItems)
        With c_fr
            .AddTextField("itmModel", "carTitle")
            .AddDirectInteger("itmYear", "carYear")
            .AddDirectInteger("itmID", "carID")
            .AddTextField("itmVIN", "carVIN")
            .AddTextField("itmNumber", "carGosNumber")
            .AddTextField("itmOwner", "clName")
            .AddTextField("itmDocName", "carDocName")
            .AddRangeDate("itmReg", "carCreated")
            .AddTextField("itmAuthor", "mngName")
        End With
        ' The filter row and the menu are set up before the first LoadItems call.
        BuildContext()
        LoadItems()
    End Sub

    ''' <summary>
    ''' This form writes only index 1, which holds the filter row's current text. Index 0 is never
    ''' touched here.
    ''' </summary>
    Dim c_carfilter As String() = {"", ""}
    Private Sub c_fr_FilterUpdated(ByVal sender As FilterRow) Handles c_fr.FilterUpdated
        c_carfilter(1) = c_fr.GetCurrentFilter()
        LoadItems()
    End Sub

    Private Sub EditCar(sender As Object, e As EventArgs) Handles _
        celldataRowTemplate1Column1.DoubleClick, _
        celldataRowTemplate1Column11.DoubleClick, _
        celldataRowTemplate1Column12.DoubleClick, _
        celldataRowTemplate1Column13.DoubleClick, _
        celldataRowTemplate1Column14.DoubleClick, _
        celldataRowTemplate1Column15.DoubleClick, _
        celldataRowTemplate1Column16.DoubleClick, _
        celldataRowTemplate1Column17.DoubleClick, _
        celldataRowTemplate1Column18.DoubleClick

        ' The sender is the clicked cell, and its row's Tag is the carID set in LoadItems. The
        ' grid is reloaded only when Edit returns True.
        Dim l_car As New Cars(CType(sender.ParentRow.Tag, Integer), Nothing)
        If l_car.Edit() Then LoadItems()
    End Sub

    Private ReadOnly Property IsMultiple() As Boolean
        Get
            Return grdItems.SelectedRows.Count > 1
        End Get
    End Property

    Private Sub ShowContext(sender As Object, e As MouseEventArgs) Handles _
        celldataRowTemplate1Column1.MouseUp, _
        celldataRowTemplate1Column11.MouseUp, _
        celldataRowTemplate1Column12.MouseUp, _
        celldataRowTemplate1Column13.MouseUp, _
        celldataRowTemplate1Column14.MouseUp, _
        celldataRowTemplate1Column15.MouseUp, _
        celldataRowTemplate1Column16.MouseUp, _
        celldataRowTemplate1Column17.MouseUp, _
        celldataRowTemplate1Column18.MouseUp, _
        grdItems.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The cursor gives screen coordinates. Subtracting the mouse offset moves the point to
            ' the clicked control's corner. For a cell, the row height is then added back, so the
            ' menu opens just below the row. For example, with the cursor at Y 500, a click 5 px
            ' into a 20 px row gives Y 515.
            Dim l_point As System.Drawing.Point = Cursor.Position
            l_point.X -= e.X
            If TypeOf sender Is Xceed.Grid.Cell Then
                l_point.Y -= e.Y - sender.ParentRow.Height
            Else
                l_point.Y -= e.Y
            End If

            For Each l_item As ToolStripItem In ctxActions.Items
                Dim l_action As CarContextAction = CType(l_item.Tag, CarContextAction)
                ' This is re-checked each time the menu opens. Actions without CanMultiple are
                ' disabled while more than one row is selected.
                If Not l_action.CanMultiple And IsMultiple Then
                    l_item.Enabled = False
                Else
                    l_item.Enabled = True
                End If
            Next

            With ctxActions
                .Tag = sender
                .Show(l_point)
            End With
        End If
    End Sub

    Private Function GetSelectedIDs() As String
        Dim l_result As String = ""
        For Each itm As Object In grdItems.SelectedRows
            If TypeOf itm Is Xceed.Grid.DataRow Then
                ' Only data rows count toward the list. For example, rows tagged 3 and 7 give
                ' "3,7".
                l_result &= (If(l_result = "", "", ",")) & itm.Tag
            End If
        Next
        Return l_result
    End Function

    Private Sub ctxActions_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ctxActions.ItemClicked
        ' The menu is closed and pending messages are processed so it is gone from the screen
        ' before the action runs.
        ctxActions.Close()
        System.Windows.Forms.Application.DoEvents()
        Dim l_action As CarContextAction = CType(e.ClickedItem.Tag, CarContextAction)
        Dim selectedIds As String = GetSelectedIDs()
        ' With no data rows selected, the click does nothing.
        If selectedIds <> "" Then
            Dim items As New List(Of Cars)
            ' The ID list fills the IN clause. The callback adds a Cars object for each row, but
            ' only when the reader reports IsOk.
            Program.Session.ExecuteReader(String.Format("select * from [dbo].[Cars] where carID in ({0})", selectedIds), Sub(reader)
                                                                                                                            If reader.IsOk Then
                                                                                                                                While reader.Read()
                                                                                                                                    items.Add(New Cars(reader))
                                                                                                                                End While
                                                                                                                            End If
                                                                                                                        End Sub, 60)
            ' Exactly one car uses the single-item overload. Any other count, including zero, goes
            ' to the list overload.
            If items.Count = 1 Then
                l_action.DoAction(items(0))
            Else
                l_action.DoAction(items)
            End If
        End If
    End Sub

End Class
