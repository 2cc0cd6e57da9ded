Imports System.Data.SqlClient
Imports System.Linq
Imports soldaro.services.AbstractClass
Imports Xceed.Grid
Imports soldaro.services
Imports System.Reflection.Emit
Imports lordetra.ui

''' <summary>
''' A form that lists manager authority records from shop_ManagerAuthority in a grid and lets the
''' user filter, search, add, edit, delete and print them. Every path that changes data or filters
''' ends in LoadItems. LoadItems builds its query from the two slots of c_filter, joined by
''' mdlSQL.GetFilter, and rebuilds the grid. Each row keeps its mauID in Tag, and the edit, delete
''' and print handlers read the record id from there. Load fills the grid first, then the add menu,
''' and only then clears c_loading so that checkbox changes start reloading.
''' </summary>
Public Class frmAuthorities

    ''' <summary>
    ''' Slot 0 holds the active-period condition and slot 1 holds the search condition. An empty
    ''' string means no condition for that slot.
    ''' </summary>
    Private c_filter As String() = {"", ""}
    ''' <summary>
    ''' Stays True until the Load handler finishes, so chkActive_CheckedChanged does not reload
    ''' while the form is starting.
    ''' </summary>
    Private c_loading As Boolean = True

    Public sub New()

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()
    End Sub
    Private Sub LoadItems()
        ' Slot 0 is rebuilt from the checkbox state on every load, whatever the other handlers
        ' stored there.
        If chkActive.Checked Then
            ' A record counts as active while the server's current date lies between mauDate and
            ' mauEndDate. A null end date is replaced by a far-future date, so authorities with no
            ' end date stay active.
            c_filter(0) = "getdate() between mauDate and isnull(mauEndDate, '01.01.2100')"
        Else
            c_filter(0) = ""
        End If

        ' Rows are sorted by organisation, then by manager name. The grid is filled inside the
        ' callback.
        Database.Session.ExecuteReader("select * from shop_ManagerAuthority " & mdlSQL.GetFilter(c_filter) &
                              " order by orgName, mngFullName",
                              Sub(e)
                                  ' The grid is cleared only after a successful query, so a failed
                                  ' query leaves the old rows on screen.
                                  If e.IsOk Then
                                      grdItems.DataRows.Clear()
                                      grdItems.DataRows.Clear()
                                      Dim rw As DataRow

                                      Do While e.Reader.Read
                                          rw = grdItems.DataRows.AddNew
                                          rw.Tag = e.Reader!mauID
                                          rw.Cells("itmID").Value = CInt(e.Reader!mauID)
                                          rw.Cells("itmReg").Value = CStr(e.Reader!mauNumber)
                                          rw.Cells("itmStart").Value = CDate(e.Reader!mauDate)
                                          ' The end date is optional. If it has already passed,
                                          ' the row is shown in gray; for example, an end date of
                                          ' yesterday greys the row.
                                          If Not IsDBNull(e.Reader!mauEndDate) Then
                                              rw.Cells("itmTill").Value = CDate(e.Reader!mauEndDate)
                                              If e.Reader!mauEndDate < Now Then rw.ForeColor = Color.Gray
                                          End If
                                          rw.Cells("itmOrg").Value = CStr(e.Reader!orgName)
                                          rw.Cells("itmManager").Value = CStr(e.Reader!mngFullName)
                                          ' Department and warehouse can be null, and their cells
                                          ' are then left empty.
                                          If Not IsDBNull(e.Reader!otdname) Then _
                                              rw.Cells("itmDev").Value = CStr(e.Reader!otdname)
                                          If Not IsDBNull(e.Reader!whName) Then _
                                              rw.Cells("itmWH").Value = CStr(e.Reader!whName)
                                          rw.Cells("itmDolgn").Value = CStr(e.Reader!mauDolgn)
                                          rw.EndEdit()
                                      Loop

                                  End If
                              End Sub, 60)
    End Sub
    Private Sub LoadTypes()
        For Each t As AuthType In AuthType.Types
            With btnAdd.DropDownItems.Add(t.Name)
                .Tag = t
            End With
        Next
    End Sub

    Private Sub frmAuthorities_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadItems()
        LoadTypes()
        c_loading = False
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves double-clicks on several cells. It takes the record id from the clicked
    ''' cell's parent row and reloads only when the dialog reports a save.
    ''' </summary>
    Private Sub Edit(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick,
        celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick
        Dim m As New ManagerAuthority(CInt(sender.ParentRow.Tag))
        If New frmManagerAuthority().Edit(m) Then
            LoadItems()
        End If

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim s As String = ""
        For Each row As DataRow In grdItems.SelectedRows
            ' Joins the ids of the selected rows into a comma list. For example, Tags 5 and 9 give
            ' "5,9".
            s = s & If(s = "", "", ",") & row.Tag
        Next

        ' With nothing selected, no question is asked and nothing is deleted.
        If s = "" Then Exit Sub

        If Not UI.Question("Вы действительно хотите удалить выбранные доверенности? Это может " &
                           "привести к неточностям в выданных ранее официальных документах.", Nothing) Then _
                           Exit Sub

        ' The id list goes straight into the IN clause. The result is judged by LastException, not
        ' by a return value.
        Database.Session.Execute("delete from [dbo].[ManagerAuthority] where [mauID] in (" & s & ")", False, Nothing)

        If Database.Session.LastException Is Nothing Then
            LoadItems()
        Else
            UI.Error("Ошибка при удалении: " & Database.Session.LastException.Message, Nothing)
        End If

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If grdItems.SelectedRows.Count = 0 Then Exit Sub
        ' Only the first selected row is printed.
        Dim m As New ManagerAuthority(CType(grdItems.SelectedRows(0).Tag, Integer))
        m.GetDefinition().Print(m)
    End Sub

    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkActive.CheckedChanged
        c_filter(0) = "getdate() between mauDate and isnull(mauEndDate, '01.01.2100')"
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Builds a condition over id, number, position, manager name and organisation. It stays in
        ' slot 1 until the next search.
        c_filter(1) = GetSearchConditionByMultyField(txtSearch.Text,
            "mauID,[mauNumber],[mauDolgn],mngFullName,orgName")
        LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Only Enter starts a search, and marking the key as handled stops it from going into the
        ' text box.
        If e.KeyChar <> vbCr Then Exit Sub
        e.Handled = True
        btnSearch.PerformClick()
    End Sub

    Private Sub BtnAdd_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles btnAdd.DropDownItemClicked
        Dim t As AuthType = CType(e.ClickedItem.Tag, AuthType)
        ' The list is reloaded only when Create reports that a record was added.
        If t.Create() Then LoadItems()
    End Sub
End Class
