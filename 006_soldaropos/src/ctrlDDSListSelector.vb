' Shows a searchable grid of DDS types and reports the one the user picks. Each load builds a SQL
' query from a four-slot filter array, runs it through Session.ExecuteReader and refills the grid
' in the callback. Slot 0 restricts to the group in DDSGroup, slot 1 to active types, slot 2 holds
' the search text condition, and slot 3 holds the caller's condition from SetCondition.
' Double-clicking a row raises DDSSelected, and SelectedDDS then builds the type from the row's
' stored ID.
Imports System.Windows.Forms

Imports soldaro.services
Imports lordetra.ui

Public Class ctrlDDSListSelector
    ''' <summary>
    ''' Slots are shared across loads, so a search or a condition stays in force until it is
    ''' replaced.
    ''' </summary>
    Dim c_filter As String() = {"", "[ddstActive] = 1", "", ""}
    Private Sub SetFilter()
        ' Rebuilt on every load, so a change to DDSGroup takes effect at the next LoadItems; for
        ' example, DDSGroup = 5 keeps only IDs listed for group 5.
        c_filter(0) = String.Format("[ddstID] in (select [ddsgeEntry] from [dbo].[DDSTypeGroupEntry] where [ddsgeGroup] = {0})", DDSGroup)
    End Sub
    Public Sub SetCondition(ByVal cond As String)
        c_filter(3) = cond
    End Sub
    Public Property DDSGroup As Integer = 0
    Public Sub LoadItems()
        SetFilter()
        Session.ExecuteReader(String.Format("select * from [dbo].[DDSTypes] {0} order by [ddstTitle]", mdlSQL.GetFilter(c_filter)), Sub(e As Session.ReaderArgs)
                                                                                                        If e.IsOk Then
                                                                                                            With grdDDS
                                                                                                                .BeginInit()
                                                                                                                ' Rows are cleared only on a successful read, so a
                                                                                                                ' failed query leaves the previous list in place.
                                                                                                                .DataRows.Clear()
                                                                                                                While e.Read
                                                                                                                    With .DataRows.AddNew
                                                                                                                        ' The ID is kept in Tag because SelectedDDS reads it
                                                                                                                        ' from there.
                                                                                                                        .Tag = e.Reader("ddstID")
                                                                                                                        .Cells("itmID").Value = CInt(e.Reader("ddstID"))
                                                                                                                        .Cells("itmTitle").Value = CStr(e.Reader("ddstTitle"))
                                                                                                                        .EndEdit()
                                                                                                                    End With
                                                                                                                End While
                                                                                                                .EndInit()
                                                                                                            End With
                                                                                                        Else
                                                                                                            UI.Error(Session.LastException, Nothing)
                                                                                                        End If
                                                                                                    End Sub, 60)
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Searches both ID and title, then reloads with the group and caller conditions kept.
        c_filter(2) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "[ddstID],[ddstTitle]")
        LoadItems()
    End Sub
    Public Event DDSSelected()
    Private Sub SelectDDS(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick
        RaiseEvent DDSSelected()
    End Sub
    Public ReadOnly Property SelectedDDS() As DDSTypes
        Get
            ' Uses only the first selected row, and returns Nothing when none is selected.
            If grdDDS.SelectedRows.Count = 0 Then
                Return Nothing
            Else
                Return New DDSTypes(CInt(grdDDS.SelectedRows(0).Tag), Nothing)
            End If
        End Get
    End Property

    Private Sub txtSearch_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter is swallowed so it does nothing else in the text box, and it runs the search
        ' instead.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' A key typed in the grid replaces the search text with that character and puts the caret
    ''' after it, so further typing in the search box continues the text.
    ''' </summary>
    Private Sub celldataRowTemplate1Column1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles celldataRowTemplate1Column11.KeyPress, celldataRowTemplate1Column1.KeyPress
        e.Handled = True
        txtSearch.Text = e.KeyChar
        txtSearch.SelectionStart = 1
    End Sub
End Class
