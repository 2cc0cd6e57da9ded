Imports System.Windows.Forms
Imports soldaro.services
Imports lordetra.ui
''' <summary>
''' Lets the user pick one report row from a database view listed in a grid and returns it.
''' SelectReport fills the grid through LoadItems, shows the form as a modal dialog and returns the
''' SelectedReport kept in c_selected only when the dialog ends with OK. Double-clicking a cell in a
''' row takes the SelectedReport stored in that row's Tag, the free button returns an empty
''' SelectedReport, and search rebuilds the shared filter and reloads the grid.
''' </summary>
Public Class frmBrowseReportSelect
    Public Class SelectedReport
        Public ore As Integer
        Public repid As String
        Public repdate As Date
        Public client As String

        ''' <summary>
        ''' Copies the reader's current row; the CInt, CDate and CStr conversions throw if any of
        ''' these four columns is DBNull.
        ''' </summary>
        Public Sub New(read As SessionReader)
            ore = CInt(read("oreID"))
            repid = CStr(read("reportID"))
            repdate = CDate(read("reportDate"))
            client = CStr(read("clFullName"))
        End Sub

        ''' <summary>
        ''' Leaves every field at its default; btnFree returns this to mean OK with no report
        ''' chosen.
        ''' </summary>
        Public Sub New()

        End Sub
    End Class
    Dim c_selected As SelectedReport
    ''' <summary>
    ''' Holds one element, the current search condition passed to GetFilter, which is "" when no
    ''' search is active.
    ''' </summary>
    Dim c_filter As String() = {""}

    ''' <summary>
    ''' Nothing means the dialog was closed without OK, unlike the empty instance from btnFree.
    ''' </summary>
    Public Function SelectReport() As SelectedReport
        LoadItems()
        If Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If
    End Function

    Private Sub LoadItems()
        Dim reader As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[ocenca_selectreport] " & GetFilter(c_filter) & " order by [reportID]", False, Nothing)
        ' Clearing first makes each search replace the rows instead of appending to them.
        grdItems.DataRows.Clear()
        While reader.Read
            Dim dr As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            ' The Tag keeps the row's data so SelectRep can return it without querying again.
            dr.Tag = New SelectedReport(reader)
            dr.Cells("itmID").Value = CInt(reader("reportID"))
            dr.Cells("itmDate").Value = CDate(reader("reportDate"))
            dr.Cells("itmPrice").Value = CDbl(reader("orePayPrice"))
            ' These three columns may be null, and their cells stay empty then.
            If Not IsDBNull(reader("ordModel")) Then dr.Cells("itmModel").Value = CStr(reader("ordModel"))
            If Not IsDBNull(reader("ordGosnumber")) Then dr.Cells("itmNumber").Value = CStr(reader("ordGosnumber"))
            If Not IsDBNull(reader("ordVIN")) Then dr.Cells("itmVIN").Value = CStr(reader("ordVIN"))
            dr.Cells("itmGetter").Value = CStr(reader("clFullName"))
            dr.EndEdit()
        End While
        reader.Close()
    End Sub

    Private Sub SelectRep(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick
        ' Sender is the double-clicked cell, and the Tag of its parent row was set in LoadItems.
        c_selected = sender.ParentRow.Tag
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnFree_Click(sender As Object, e As EventArgs) Handles btnFree.Click
        c_selected = New SelectedReport
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If txtSearch.Text = "" Then
            c_filter(0) = ""
        Else
            c_filter(0) = GetSearchConditionByMultyField(txtSearch.Text, "[clFullName],[ordGosnumber],[ordVIN]")
        End If
        LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the search, and Handled stops the key from being processed any further.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.btnSearch.PerformClick()
        End If
    End Sub
End Class
