Imports soldaro.exceed
Imports soldaro.services
Imports soldaro.pos
Imports Xceed.Grid
Imports Xceed.Grid.Printing
Imports Xceed.Grid.Collections

Public Class ctrlDamagedGoodsBrowser
    Enum ControlModes
        cmEdit
        cmSelect
    End Enum

    Private WithEvents c_filterrow As FilterRow
    Public Property c_mode As ControlModes = ControlModes.cmEdit
    ''' <summary>
    ''' Slots, each an SQL condition string: 0 is the warehouse scope, 1 the text search, 2 the
    ''' ends-only condition, 3 the filter row, and 4 the code. They are passed together to
    ''' mdlSQL.GetFilter in LoadItems.
    ''' </summary>
    Private c_filter() As String = {"", "", "", "", ""}

    ''' <summary>
    ''' Only stores the code condition in slot 4, and a code of zero or below clears it. Nothing
    ''' reloads until LoadItems runs again.
    ''' </summary>
    Friend Sub SetCode(ByVal code As Integer)
        If code > 0 Then
            c_filter(4) = "[gdmCode] = " & code
        Else
            c_filter(4) = ""
        End If
    End Sub

    Public Property ControlMode As ControlModes
        Get
            Return c_mode
        End Get
        Set(ByVal value As ControlModes)
            c_mode = value

            ' The sum column is shown only in edit mode and hidden in select mode.
            itmSumm.Visible = False
            If c_mode = ControlModes.cmEdit Then
                itmSumm.Visible = True
            End If

        End Set
    End Property


    Public Sub Search(ByVal cond As String)
        ' Replaces only the search slot, matching cond against ID, code, article and name, then
        ' reloads at once.
        c_filter(1) = mdlSQL.GetSearchConditionByMultyField(cond, "[gdmID],[gdmCode],[gdmArt],[gdmName]")

        LoadItems()
    End Sub

    Public Event GoodSelected(ByVal sender As ctrlDamagedGoodsBrowser, ByVal dg As GoodsDamaged)
    Private Sub EditGood(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick
        ' The row Tag holds the gdmID that LoadItems stored. Edit mode opens the record and
        ' reloads the grid only when Edit returns True. Select mode hands the record to
        ' GoodSelected listeners instead.
        Dim dg As New soldaro.shop.GoodsDamaged(CInt(sender.ParentRow.Tag), Nothing)
        If ControlMode = ControlModes.cmEdit Then
            If dg.Edit Then
                LoadItems()
            End If
        Else
            RaiseEvent GoodSelected(Me, dg)
        End If

    End Sub

    Public Property EndsOnly As Boolean = True
    ''' <summary>
    ''' Runs at the start of every LoadItems, so changes to EndsOnly or to the user's rights take
    ''' effect on the next load.
    ''' </summary>
    Private Sub SetFilter()
        If EndsOnly Then
            c_filter(2) = "isnull([dgendCount], 0) <> 0"
        Else
            c_filter(2) = ""
        End If

        ' Unless the damage_scope right is the string "True", rows are limited to the current
        ' division's warehouse.
        If Rights.GetRight("damage_scope") <> "True" Then
            c_filter(0) = "whID = " & DevisionServices.CurrentDevision.Warehouse
        Else
            c_filter(0) = ""
        End If


    End Sub


    Public Sub LoadItems()
        SetFilter()

        Dim r As SessionReader = Program.Session.ExecuteReader("select * from dbo.damage_Catalog " & mdlSQL.GetFilter(c_filter) & " order by [gdmName]", False, Nothing)
        ' BeginInit and EndInit bracket the clear-and-refill so the grid updates once the reader
        ' is drained.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        While r.Read
            Dim row As DataRow = grdItems.DataRows.AddNew

            row.Tag = r.Item("gdmID")
            row.Cells("itmID").Value = CInt(r.Item("gdmID"))

            ' Code and discount are filled only for a positive gdmCode. The discount is
            ' tvSalePrice minus gdmSalePrice, for example 120 - 90 = 30.
            If r.Item("gdmCode") > 0 Then
                row.Cells("itmCode").Value = CInt(r.Item("gdmCode"))
                If Not IsDBNull(r.Item("tvSalePrice")) Then
                    row.Cells("itmDiscount").Value = CDbl(r.Item("tvSalePrice") - r.Item("gdmSalePrice"))
                End If
            End If
            row.Cells("itmArt").Value = CStr(r.Item("gdmArt"))
            row.Cells("itmName").Value = CStr(r.Item("gdmName"))
            row.Cells("itmPrice").Value = CDbl(r.Item("gdmSalePrice"))
            row.Cells("itmLowSum").Value = CDbl(r.Item("gdmLowPrice"))
            ' Count and both sums stay empty unless dgendCount is present and positive. For
            ' example, a count of 3 at a sale price of 90 gives a sum of 270.
            If Not IsDBNull(r.Item("dgendCount")) Then
                If r.Item("dgendCount") > 0 Then
                    row.Cells("itmCount").Value = CDbl(r.Item("dgendCount"))
                    row.Cells("itmSumm").Value = CDbl(r.Item("dgendCount") * r.Item("gdmSalePrice"))
                    row.Cells("itmLowSumm").Value = CDbl(r.Item("dgendCount") * r.Item("gdmLowPrice"))
                End If
            End If
            row.Cells("itmDevision").Value = CStr(r.Item("whName"))
            row.Cells("itmDesc").Value = CStr(r.Item("gdmDescription"))
            row.Cells("itmCreated").Value = CDate(r.Item("gdmCreated"))
            row.Cells("itmAuthor").Value = CStr(r.Item("mngName"))
            ' A non-null gdmLink marks the row with the lock icon.
            If Not IsDBNull(r.Item("gdmLink")) Then
                row.Cells("itmLocked").Value = My.Resources.lock
            End If

            row.EndEdit()
        End While
        r.Close()
        grdItems.EndInit()
    End Sub

    Private Sub grdItems_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.CurrentCellChanged
        ' The image panel follows the current row's ID. A non-data row, such as a summary or
        ' filter row, resets it with 0.
        If TypeOf grdItems.CurrentRow Is DataRow Then
            ctrlImages.SetID(grdItems.CurrentRow.Tag, "", "")
        Else
            ctrlImages.SetID(0, "", "")
        End If
    End Sub
    Private Sub ctrlImages_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctrlImages.Load
        ' Grid setup happens when the image control loads. It adds a summary over the count and
        ' sum columns and a filter row that maps grid columns to the catalog's SQL expressions.
        ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmCount,itmSumm,itmLowSumm")

        c_filterrow = New FilterRow(grdItems)
        With c_filterrow
            .AddDirectInteger("itmID", "[gdmID]")
            .AddDirectInteger("itmCode", "[gdmCode]")
            .AddTextField("itmArt", "[gdmArt]")
            .AddTextField("itmName", "[gdmName]")
            With .AddRangeDouble("itmCount", "isnull([dgendCount], 0)")
                .Min = -1000000
                .Max = 1000000
            End With
            .AddTextField("itmDevision", "[whName]")
            .AddTextField("itmDesc", "[gdmDescription]")
            .AddRangeDate("itmCreated", "[gdmCreated]")
            .AddTextField("itmAuthor", "[mngName]")
        End With

        ' The low-price columns are visible only with the damage_lowprices right.
        itmLowSum.Visible = (Rights.GetRight("damage_lowprices") = "True")
        itmLowSumm.Visible = (Rights.GetRight("damage_lowprices") = "True")
    End Sub

    Private Sub c_filterrow_FilterUpdated(ByVal sender As FilterRow) Handles c_filterrow.FilterUpdated
        ' Filter row edits fill slot 3 and reload the grid.
        c_filter(3) = c_filterrow.GetCurrentFilter()
        LoadItems()
    End Sub

    Private Sub celldataRowTemplate1Column114_Paint(ByVal sender As Object, ByVal e As Xceed.Grid.GridPaintEventArgs) Handles celldataRowTemplate1Column114.Paint
        ' Draws the discount as a percentage of the row price. For example, 30 / 90 * 100 rounds
        ' to 33%. A price of zero or below shows 100%, and a non-positive discount draws nothing.
        If sender.Value > 0 Then
            Dim pp As Integer
            If sender.ParentRow.Cells("itmPrice").Value > 0 Then
                pp = Math.Round((sender.Value / sender.ParentRow.Cells("itmPrice").Value) * 100, 0)
            Else
                pp = 100
            End If
            e.Graphics.DrawString(pp & "%", Font, Brushes.Gray, New PointF(1, 2))
        End If
    End Sub

    Public Function GetSelectedIDs() As String
        Dim ids As String = ""
        ' Builds a comma-separated list of the Tag IDs of the selected data rows, for example
        ' "5,12". It returns an empty string when no data row is selected.
        For Each row As Object In grdItems.SelectedRows
            If TypeOf row Is DataRow Then
                ids &= (If(ids = "", "", ",") & row.Tag)
            End If
        Next
        Return ids
    End Function
End Class
