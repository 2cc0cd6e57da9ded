' Lets the user pick one accepted, unsigned cash operation of type 6 from a grid and returns it as
' a KKMOperations. GetCashOut loads the rows and shows an error if there are none; otherwise it
' opens the form modally. Double-clicking a row builds the result from that row's ID. The query is
' built from c_filter, whose slot 3 holds the search condition and slot 4 the rights condition.
Imports soldaro.shop
Imports soldaro.pos
Imports soldaro.services
Imports taa.ui

Public Class frmOutSelect
    ''' <summary>
    ''' Slots 0-2 are fixed; slot 3 is set by search and slot 4 by SetFilter on every load.
    ''' </summary>
    Private c_filter As String() = {"[kkmoType] = 6", "[kkmoAccepted] is not null", "[kkmoSigned] is null", "", ""}
    Private c_res As KKMOperations

    Public Function GetCashOut() As KKMOperations
        '
        '   показать форму выбора
        '
        Call LoadItems()

        ' The count reflects rows placed by _readDbProc during LoadItems, so an empty result
        ' returns before the form is shown.
        If grdItems.DataRows.Count = 0 Then
            UI.Error("Отсуствуют активные расходные операции, по которым можно сделать возврат неиспользованных средств", Nothing)
            Return Nothing
        End If

        If Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return c_res
        End If

        Return Nothing
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub SetFilter()
        '
        '   проверяем права
        '
        Dim rRight As String = Rights.GetRight("kkm_opers_access")
        ' Right "1" limits rows to the current division, "2" to its warehouse and "3" lifts the
        ' limit; any other value yields "1 = 2", which matches nothing.
        Select Case rRight
            Case "1"
                c_filter(4) = "otdID = " & DevisionServices.CurrentDevision.ID
            Case "2"
                c_filter(4) = "whID = " & DevisionServices.CurrentDevision.Warehouse
            Case "3"
                c_filter(4) = ""
            Case Else
                c_filter(4) = "1 = 2"
        End Select
    End Sub

    Private Sub LoadItems()

        Call SetFilter()

        Database.Session.ExecuteReader(String.Format("select * from [dbo].[buh_KKMOperations] {0} order by kkmoID desc", GetFilter(c_filter)), AddressOf _readDbProc, 60)
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' The condition stays in its slot, so later loads keep it until search runs again.
        c_filter(3) = GetSearchConditionByMultyField(txtSearch.Text, "kkmoID,mName,ddstTitle,kkmoDescription")
        LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter is marked handled and runs the button's search.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub SelIt(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column15.DoubleClick,
                celldataRowTemplate1Column1.DoubleClick,
                celldataRowTemplate1Column12.DoubleClick,
                celldataRowTemplate1Column14.DoubleClick,
                celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column11.DoubleClick

        ' The row Tag holds kkmoID, set in _readDbProc.
        c_res = New KKMOperations(CInt(sender.ParentRow.Tag))
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub _readDbProc(e As Session.ReaderArgs)
        ' On failure the grid keeps its previous rows.
        If e.IsOk = False Then
            UI.Error(Database.Session.LastException, Nothing)
            Return
        End If

        grdItems.BeginInit()
        grdItems.DataRows.Clear()

        Dim rw As Xceed.Grid.DataRow

        While e.Read
            rw = grdItems.DataRows.AddNew
            rw.Tag = e.Values("kkmoID")

            rw.Cells("itmID").Value = CInt(e.Values("kkmoID"))
            rw.Cells("itmDate").Value = CDate(e.Values("kkmoDate"))
            rw.Cells("itmSum").Value = CDbl(e.Values("kkmoSum"))
            rw.Cells("itmManager").Value = CStr(e.Values("mName"))
            rw.Cells("itmDDS").Value = CStr(e.Values("ddstTitle"))
            rw.Cells("itmDesc").Value = CStr(e.Values("kkmoDescription"))

            Call rw.EndEdit()
        End While

        grdItems.EndInit()
    End Sub

End Class
