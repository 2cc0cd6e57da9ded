' Builds SQL condition fragments for the orders journal into slots of the shared c_filter array,
' plus a separate c_override string, limited by the user's journal-view rights. SetFilters fills
' slots 0, 3, 5, 12 and 14 from those rights and the view, reserved and completed controls, while
' ClearFilters empties every slot but 13. BuildTree loads warehouses and divisions with their
' towns under the same right and passes each row to FillTree.
Imports soldaro.pos
Imports soldaro.exceed
Imports soldaro.services

Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports Xceed.Grid

Partial Public Class frmOrdersJournal
    Inherits DevExpress.XtraEditors.XtraForm

    Private WithEvents c_filterrow As soldaro.exceed.FilterRow

    Public Sub SetCondition(ByVal c As String)
        ' Slot 4 keeps the caller's condition until ClearFilters runs.
        c_filter(4) = c
    End Sub

    Public Sub ClearFilters()
        ' Empties every slot except 13, including the one from SetCondition. c_override is kept.
        For i = 0 To c_filter.Length - 1
            If i <> 13 Then c_filter(i) = ""
        Next
    End Sub

    Public Sub SetOvverideFilter(ByVal f As String)
        c_override = f
    End Sub

    Private Sub BuildTree()
        ' Only slot 0 is set here; slot 1 stays empty when passed to GetFilter.
        Dim filter As String() = {"", ""}
        Select Case Rights.GetRight("shop_journalview")
            Case "self"
                ' "1 = 2" matches no row, so the tree stays empty for the "self" right.
                filter(0) = "1 = 2"
            Case "devision"
                filter(0) = "otdID = " & DevisionServices.CurrentDevision.ID
            Case "shop"
                filter(0) = "otdWarehouse = " & DevisionServices.CurrentDevision.Warehouse
            Case "all"
                filter(0) = ""
        End Select

        ' Sorting by town, then warehouse, then division name hands FillTree the rows grouped in
        ' that order.
        Program.Session.ExecuteReader("select * from [dbo].[Warehouse]  inner join [dbo].[Devision] on otdWarehouse = whID 
                                                                        inner join Towns on townID = whTown
                                                                       " & mdlSQL.GetFilter(filter) & " order by townOrder, townID, [whShotName], whID, otdName", AddressOf FillTree, 60)

    End Sub

    Private Sub SetFilters()
        c_filter(0) = ""


        Select Case Rights.GetRight("shop_journalview")
            Case "self"
                ' Doubling single quotes lets the login sit inside a SQL string literal.
                c_filter(5) = "ordAuthor = '" & Replace(Program.Session.CurrentLogin.Login, "'", "''") & "'"
            Case "devision"
                c_filter(5) = "ordDevision = " & DevisionServices.CurrentDevision.ID
            Case "shop"
                c_filter(5) = "otdWarehouse = " & DevisionServices.CurrentDevision.Warehouse
            Case "all"
                c_filter(5) = ""
        End Select
        ' Only a restricted filter gets widened; with "all" the slot is empty and stays so.
        If c_filter(5) <> "" Then
            Select Case Rights.GetRight("shop_journalviewex")
                Case "devision"
                    ' The parentheses keep the added OR inside one condition.
                    c_filter(5) = "(" & c_filter(5) & " or contAssign = " & DevisionServices.CurrentDevision.ID & ")"
                Case "shop"
                    c_filter(5) = "(" & c_filter(5) & " or contAssign = " & DevisionServices.CurrentDevision.Warehouse & " or contAssign in (select otdID from Devision where otdWarehouse = " & DevisionServices.CurrentDevision.Warehouse & "))"
            End Select
        End If

        ' Index 0 means no type filter; later items are OrderType objects.
        If cmbView.SelectedIndex > 0 Then
            Dim t As OrderType = CType(cmbView.SelectedItem, OrderType)
            c_filter(12) = "ordType = " & t.ID
        Else
            c_filter(12) = ""
        End If

        If chkReserved.Checked Then
            c_filter(14) = "[ordReserved] is not null"
        Else
            c_filter(14) = ""
        End If

        ' 0 shows all orders, 1 only completed ones, 2 only open ones.
        Select Case cmbCompleted.SelectedIndex
            Case 0
                c_filter(3) = ""
            Case 1
                c_filter(3) = "ordCompleted is not null"
            Case 2
                c_filter(3) = "ordCompleted is null"
        End Select

    End Sub

End Class
