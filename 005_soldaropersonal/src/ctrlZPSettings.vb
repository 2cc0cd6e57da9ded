''' <summary>
''' Lists and edits the fund settings (FinanceZP rows read from dbo.zp_founds) that belong to one
''' selected object, shown in an Xceed grid. On load the control fills the Add menu with funds and
''' the preview menu with open finance periods, then calls SetObject(Nothing). SetObject stores the
''' object, and RefreshFounds and LoadItems fill the shared c_filter slots before LoadItems queries
''' the database and rebuilds the grid. Each successful edit, create, delete or reset to "any
''' division" reloads the grid through LoadItems. c_loading stays True until the first LoadItems
''' finishes, so chkActiveOnly changes made before then are ignored.
''' </summary>
Public Class ctrlZPSettings
    ''' <summary>
    ''' c_Object is Nothing, a pos.Manager, a shop.Devision or another object; its ID is read
    ''' late-bound.
    ''' </summary>
    Private c_Object As Object, c_loading As Boolean = True
    ''' <summary>
    ''' Slots are overwritten independently by SetObject, RefreshFounds and LoadItems, and the whole
    ''' array is passed to services.mdlSQL.GetFilter on every load.
    ''' </summary>
    Private c_filter() As String = {"", "", "", ""}
    ' 0 - zpsObjectID
    ' 1 - zpsFound
    ' 2 - zpsDevision
    ' 3 - zpsBegin/zpsEnd

    Private Sub LoadFounds()
        ' The funds are sorted by name. Each menu item's Tag keeps its ZPFound, which
        ' RefreshFounds and CreateNew read back.
        For Each fnd As ZPFound In ZPFoundsModule.ZPFounds.Cast(Of Object)().Select(Function(fi) DirectCast(fi, ZPFound)).OrderBy(Function(fi) fi.Name)
            Dim mnu As New ToolStripMenuItem(fnd.Name)
            mnu.Tag = fnd

            btnAdd.DropDownItems.Add(mnu)
        Next
    End Sub
    Private Sub RefreshFounds()
        ' Поскольку выведены будут только доступные но место фонды - подготовим соответствующий фильтр
        Dim dest As ZPFound.Destinations = ZPFound.Destinations.Total
        If TypeOf Me.c_Object Is soldaro.pos.Manager Then
            dest = ZPFound.Destinations.Manager
        ElseIf TypeOf Me.c_Object Is shop.Devision Then
            dest = ZPFound.Destinations.Devision
        End If

        Dim sIN = ""
        For Each btn As ToolStripMenuItem In btnAdd.DropDownItems
            Dim fnd As ZPFound = btn.Tag
            ' Items that don't match are only hidden, not removed, so the menu built once by
            ' LoadFounds serves every object.
            btn.Visible = fnd.Destination = dest

            If fnd.Destination = dest Then
                sIN += If(sIN = "", "", ",") & fnd.ID
            End If
        Next
        ' For example, matching funds 3 and 7 give "[zpsFound] in (3,7)". With no match the result
        ' is "in (NULL)", which SQL never satisfies, so the grid comes up empty.
        If sIN = "" Then sIN = "NULL"
        Me.c_filter(1) = "[zpsFound] in (" & sIN & ")"
    End Sub
    Private Sub LoadItems()
        If Me.DesignMode Then Exit Sub

        Me.c_filter(2) = ""
        ' The division condition applies only to managers. For other objects, or when the box is
        ' unchecked, slot 2 stays empty.
        If chkOnlyCurrent.Checked Then
            ' Если выведены общие настройки
            If TypeOf Me.c_Object Is pos.Manager Then
                c_filter(2) = "([zpsDevision] = " & DirectCast(Me.c_Object, pos.Manager).Otdel & " or [zpsDevision] is null)"
            End If

        Else
            Me.c_filter(2) = ""
        End If

        ' A setting with a null zpsEnd counts as active up to a far-future date.
        If chkActiveOnly.Checked Then c_filter(3) = "getdate() between zpsBegin and isnull(zpsEnd, '01.01.2100')" Else Me.c_filter(3) = ""

        ' The reader must stay open for the loop and is closed only after all rows are added.
        Dim rs As services.SessionReader = Session.ExecuteReader("select * from dbo.zp_founds " & services.mdlSQL.GetFilter(Me.c_filter), False, Nothing)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Me.itmDevision.Visible = TypeOf Me.c_Object Is pos.Manager

        Do While rs.Read
            ' GetDefinition returns the setting's ZPFound, which decides the fund name, whether a
            ' percent is shown and the highlight.
            Dim irw As Xceed.Grid.DataRow = grdItems.DataRows.AddNew, itm As New FinanceZP(rs), fnd As ZPFound = itm.GetDefinition

            irw.Tag = itm

            ' A null or zero year or month leaves the cell blank.
            If Not IsDBNull(rs.Item("zpsYear")) AndAlso rs.Item("zpsYear") > 0 Then irw.Cells("itmYear").Value = CInt(rs.Item("zpsYear"))
            If Not IsDBNull(rs.Item("zpsMonth")) AndAlso rs.Item("zpsMonth") > 0 Then irw.Cells("itmMonth").Value = MonthName(rs.Item("zpsMonth"))

            irw.Cells("itmFound").Value = fnd.Name
            ' Only funds in Simple edit mode show zpsValue as a percent. For other modes the cell
            ' stays empty.
            If fnd.EditMode = ZPFound.EditModes.Simple Then irw.Cells("itmPercent").Value = CDbl(rs.Item("zpsValue"))

            irw.Cells("itmComment").Value = CStr(rs.Item("zpsComment"))
            irw.Cells("itmAuthor").Value = CStr(rs.Item("mngName"))
            irw.Cells("itmCreated").Value = CDate(rs.Item("zpsCreateDate"))

            irw.Cells("itmBegin").Value = CDate(rs.Item("zpsBegin"))
            If Not IsDBNull(rs.Item("zpsEnd")) Then irw.Cells("itmEnd").Value = CDate(rs.Item("zpsEnd"))

            If TypeOf Me.c_Object Is pos.Manager Then
                ' Если выведены общие настройки - выведем и то подразделение, которому они отнсоятся
                If Not IsDBNull(rs.Item("otdName")) Then
                    irw.Cells("itmDevision").Value = CStr(rs.Item("whName") & " / " & rs.Item("otdName"))

                    ' Сигнализируем, если фонд предполагает перемещения по отделам
                    If fnd.CrossDevision Then irw.BackColor = Color.Khaki
                Else
                    irw.Cells("itmDevision").Value = "Любое"
                End If

                Me.itmDevision.Visible = True
            Else
                Me.itmDevision.Visible = False
            End If

            irw.EndEdit()
        Loop

        rs.Close()
        grdItems.EndInit()
        c_loading = False
    End Sub



    ''' <summary>
    ''' With Nothing, the filter uses object ID 0, the same ID that CreateNew gives new settings
    ''' when no object is set.
    ''' </summary>
    Public Sub SetObject(obj As Object)
        Me.c_Object = obj
        Me.btnPreview.Enabled = False
        If Me.c_Object Is Nothing Then
            Me.c_filter(0) = "[zpsObjectID] = 0"
            RefreshFounds()
            LoadItems()

            Return
        End If

        ' Для менеджеров выведем кнопку просмотра результатов
        If TypeOf Me.c_Object Is soldaro.pos.Manager Then btnPreview.Enabled = True

        Me.c_filter(0) = "[zpsObjectID] = " & Me.c_Object.ID
        RefreshFounds()
        LoadItems()
    End Sub

    Private Sub BuildHistory()
        ' Up to 10 unclosed periods are listed, oldest perBegin first. The Tag keeps perID for
        ' btnPreview_DropDownItemClicked.
        Dim rs As services.SessionReader = Session.ExecuteReader("select top 10 * from [de].[dbo].[FinancePeriod] where perClosed = 0 order by perBegin ", False, Nothing)
        Do While rs.Read
            Dim itm As ToolStripItem = btnPreview.DropDownItems.Add(rs.Item("perYear") & " " & MonthName(rs.Item("perMonth")))
            itm.Tag = rs.Item("perID")
        Loop
        rs.Close()
    End Sub

    Private Sub ctrlZPSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadFounds()
        BuildHistory()

        ' This call does the first load, which clears c_loading.
        SetObject(Nothing)
    End Sub
    Private Sub Edit(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick,
                                                               celldataRowTemplate1Column11.DoubleClick,
                                                               celldataRowTemplate1Column12.DoubleClick,
                                                               celldataRowTemplate1Column13.DoubleClick,
                                                               celldataRowTemplate1Column14.DoubleClick,
                                                               celldataRowTemplate1Column15.DoubleClick,
                                                               celldataRowTemplate1Column16.DoubleClick
        ' sender is the double-clicked cell. Its parent row's Tag holds the FinanceZP set in
        ' LoadItems.
        Dim frm As New frmZPFoundEdit, itm As FinanceZP = sender.ParentRow.Tag
        If frm.Edit(itm) Then LoadItems()
    End Sub
    Private Sub CreateNew(sender As Object, e As ToolStripItemClickedEventArgs) Handles btnAdd.DropDownItemClicked
        Dim fnd As ZPFound = e.ClickedItem.Tag, itm As New FinanceZP(0, Nothing)

        itm.Found = fnd.ID
        itm.Author = Session.CurrentLogin.Login
        itm.CreateDate = Now
        itm.ObjectID = If(Me.c_Object Is Nothing, 0, Me.c_Object.ID)
        itm.Devision = 0

        ' A fund that is not cross-division needs a division, and cancelling the picker drops the
        ' new setting. A cross-division fund keeps Devision 0.
        If Not fnd.CrossDevision Then
            Dim frm As New shop.frmDevisionSelect, dev As shop.Devision = frm.SelectDevision(Nothing)
            If dev Is Nothing Then Exit Sub

            itm.Devision = dev.ID
        End If

        If itm.Edit() Then LoadItems()
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim sIN = ""

        For Each irw As Xceed.Grid.DataRow In grdItems.SelectedRows
            ' The IDs of all selected rows are joined, so rows 12 and 15 give "12,15".
            sIN &= If(sIN = "", "", ",") & irw.Tag.ID
        Next

        If sIN = "" Then Exit Sub
        If Not taa.ui.UI.Question("Вы действительно хотите удалить настройку?", Nothing) Then Exit Sub
        Session.Execute("delete from [dbo].[FinanceZP] where [zpsID] in (" & sIN & ")", False, Nothing)
        ' The grid reloads only when the delete left no exception.
        If Session.LastException Is Nothing Then LoadItems()
    End Sub
    Private Sub chkOnlyCurrent_CheckedChanged(sender As Object, e As EventArgs) Handles chkOnlyCurrent.CheckedChanged
        LoadItems()
    End Sub
    Private Sub btnPreview_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles btnPreview.DropDownItemClicked
        Dim prd As New pos.FinancePeriod(CInt(e.ClickedItem.Tag))
        Dim frm As New frmPreviewZP

        ' c_Object.ID is read without a Nothing check. The button is enabled only after SetObject
        ' received a manager.
        frm.ShowPreview(prd, Me.c_Object.ID)
    End Sub
    Private Sub SwitchDevision(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column17.DoubleClick
        Dim itm As FinanceZP = sender.ParentRow.Tag
        ' Only settings of non-cross-division funds can be moved here.
        If itm.GetDefinition.CrossDevision Then Exit Sub

        Dim frm As New shop.frmDevisionSelect, dev As shop.Devision = frm.SelectDevision(Nothing)
        If dev Is Nothing Then Exit Sub

        With itm
            .Devision = dev.ID
            ' On a successful save only this cell is rewritten, in the same "warehouse / division"
            ' form that LoadItems uses, with no full reload.
            If .Save(Nothing) Then
                Dim whs As New pos.Warehouse(dev.Warehouse, Nothing)
                sender.Value = whs.Name & " / " & dev.Name
            End If
        End With
    End Sub

    Private Sub chkActiveOnly_CheckedChanged(sender As Object, e As EventArgs) Handles chkActiveOnly.CheckedChanged
        If c_loading Then Exit Sub

        LoadItems()
    End Sub
    Private Sub ShowDevContext(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column17.MouseUp
        Dim pnt As Point = System.Windows.Forms.Cursor.Position

        ' Subtracting the mouse offset inside the cell from the screen cursor position puts the
        ' menu at the cell's top-left corner.
        pnt.X -= e.X
        pnt.Y -= e.Y

        With ctxItem
            ' The cell is kept in Tag so that ctxItem_Opening and btnToAny_Click can reach its
            ' row's FinanceZP.
            .Tag = sender
            .Show(pnt)
        End With
    End Sub

    Private Sub ctxItem_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctxItem.Opening
        Dim itm As FinanceZP = ctxItem.Tag.ParentRow.Tag

        btnToAny.Enabled = False
        ' "Any" is offered only for cross-division settings that are currently bound to a
        ' division.
        If itm.GetDefinition.CrossDevision And itm.Devision > 0 Then btnToAny.Enabled = True
    End Sub
    Private Sub btnToAny_Click(sender As Object, e As EventArgs) Handles btnToAny.Click
        Dim itm As FinanceZP = ctxItem.Tag.ParentRow.Tag

        ' The same condition is checked again before Devision is cleared to 0 and saved.
        If itm.GetDefinition.CrossDevision And itm.Devision > 0 Then
            With itm
                .Devision = 0
                If .Save(Nothing) Then LoadItems()
            End With
        End If
    End Sub
End Class
