' Shows the rows of the Brandings table in a grid, in one of two modes: ShowBrandings for viewing
' and editing, and SelectBranding for picking one. SelectBranding sets c_selecting before showing
' the form modally. In that mode, creating, copying or double-clicking a branding stores it in
' c_selected, sets DialogResult to OK and closes, so SelectBranding returns it. Otherwise those
' actions just reload the grid. LoadItems must run before ShowDialog so that the grid is filled.
Imports soldaro.services
Imports System.Data.SqlClient

Public Class frmBrandings

    ''' <summary>
    ''' Branding picked in selection mode; SelectBranding returns it only when the dialog closes
    ''' with OK.
    ''' </summary>
    Private c_selected As Brandings

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    ''' <summary>
    ''' Only SelectBranding sets this to True and nothing resets it, so the form stays in selection
    ''' mode from then on.
    ''' </summary>
    Private c_selecting As Boolean = False
    Public Function SelectBranding() As Brandings

        'Ставим режим "Выбор"
        c_selecting = True
        LoadItems()

        'Выбираем
        If ShowDialog(Program.PrimaryWindow) = DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If

    End Function


    Public Sub ShowBrandings()
        'Отображаем как есть
        LoadItems()
        ShowDialog(Program.PrimaryWindow)
    End Sub

    Private Sub LoadItems()
        ' The grid is cleared and refilled in bndName order, so repeated calls never duplicate
        ' rows. Each row's Tag keeps the raw bndID, which the edit and copy handlers convert back
        ' to Integer.
        Dim dtr As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[Brandings] order by [bndName]", False, Nothing)
        grdItems.DataRows.Clear()
        While dtr.Read
            Dim r As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            r.Tag = dtr.Item("bndID")
            r.Cells("itmID").Value = CType(dtr.Item("bndID"), Integer)
            r.Cells("itmName").Value = CType(dtr.Item("bndName"), String)
            r.Cells("itmTitle").Value = CType(dtr.Item("bndTitle"), String)
            r.Cells("itmPhone").Value = CType(dtr.Item("bndPhone"), String)
            r.EndEdit()
        End While
        dtr.Close()
    End Sub

    Private Sub btnNewBrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewBrand.Click
        ' новый брэндинг

        'Создаем
        Dim brand As New Brandings(0, Nothing)

        ' The branding is constructed with id 0, and it is returned or the grid reloaded only when
        ' Edit returns True.
        If brand.Edit Then

            'Выходим если выбирали
            If c_selecting Then
                c_selected = brand
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                LoadItems()
            End If

        End If

    End Sub

    ''' <summary>
    ''' One handler serves double-clicks on four cells of the row template; sender is late-bound,
    ''' and its ParentRow.Tag gives the bndID.
    ''' </summary>
    Private Sub EditBrand(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick

        ' открываем брендинг

        If Not c_selecting Then
            ' открываем для редактирования

            Dim brd As New Brandings(CInt(sender.ParentRow.Tag), Nothing)
            If brd.Edit Then LoadItems()
        Else
            c_selected = New Brandings(CInt(sender.ParentRow.Tag), Nothing)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        ' Only the first selected row is copied; with no selection the button does nothing.
        If Me.grdItems.SelectedRows.Count = 0 Then Exit Sub

        Dim id As Integer = CType(Me.grdItems.SelectedRows(0).Tag, Integer)

        ' This one batch copies the source row with ' копия' appended to its name and then returns
        ' the new row's id through select @@identity.
        Dim new_id As Integer = CType(Program.Session.ExecuteScalar("insert into [dbo].[Brandings] " & _
        "([bndName] ,[bndTitle] ,[bndMemo] ,[bndLogo] ,[bndWeb] ,[bndPhone] ,[bndEmail] ,[bndAddress]) " & vbCrLf & _
        "select [bndName] + ' копия' ,[bndTitle] ,[bndMemo] ,[bndLogo] ,[bndWeb] ,[bndPhone] ,[bndEmail] ,[bndAddress] from [dbo].[Brandings] where [bndID] = " & CType(id, String) & vbCrLf & _
        "select @@identity", False, Nothing), Integer)

        Dim new_b As New Brandings(new_id, Nothing)
        ' The result of Edit is ignored, because the copy already exists in the table and is
        ' returned or listed even if editing is cancelled.
        new_b.Edit()

        If c_selecting Then
            c_selected = new_b
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            LoadItems()
        End If

    End Sub

End Class
