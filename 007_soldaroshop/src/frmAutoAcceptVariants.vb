' Lists candidate AutoAcceptVariant records in a grid as a modal dialog and returns the caller's
' choice as an integer. SelectVariant fills the grid, stores the order sum and flag, and blocks in
' ShowDialog. The button handlers write c_result and close the form, and SelectVariant returns
' that value.
Imports soldaro.pos
Imports lordetra.ui.UI
Public Class frmAutoAcceptVariants


    ''' <summary>
    ''' Set by the button handlers before Close. It starts at 0 and SelectVariant does not reset it.
    ''' </summary>
    Private c_result As Integer = 0
    Private c_ordsum As Double = 0.0
    Private c_allowchangerequest As Boolean

    Public Function SelectVariant(var As List(Of AutoAcceptVariant), ordsum As Double, allowchangerequest As Boolean) As Integer
        c_ordsum = ordsum
        c_allowchangerequest = allowchangerequest
        For Each v As AutoAcceptVariant In var
            ' Each variant becomes one row. The column shown as itmInc holds the part of Summ not
            ' yet included.
            With grdItems.DataRows.AddNew()
                ' btnInclude_Click reads the variant back from this Tag.
                .Tag = v
                .Cells("itmID").Value = v.OrderID
                .Cells("itmDate").Value = v.OrderDate
                .Cells("itmSumm").Value = v.Summ
                .Cells("itmInc").Value = v.Summ - v.IncludedSumm
                .Cells("itmComment").Value = v.OrderComment
                .Cells("itmWh").Value = v.Warehouse
                .Cells("itmDev").Value = v.Devision
                .Cells("itmMan").Value = v.Manager
                .EndEdit()
            End With
        Next
        ' Blocks until a handler closes the form. Closing it any other way returns c_result
        ' unchanged.
        ShowDialog(Program.PrimaryWindow)
        Return c_result
    End Function

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Help.ShowTopic(10000)
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        c_result = -1
        Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        c_result = 0
        Close()
    End Sub

    Private Sub btnInclude_Click(sender As System.Object, e As System.EventArgs) Handles btnInclude.Click
        If grdItems.SelectedRows.Count = 0 Then
            Warning("Не выбрана реализация", Nothing)
            Return
        End If

        ' Only the first selected row is used.
        Dim v As AutoAcceptVariant = DirectCast(grdItems.SelectedRows(0).Tag, AutoAcceptVariant)
        If c_allowchangerequest Then
            ' With Summ 1000, IncludedSumm 900 and order sum 70, the value is 30.00. That falls in
            ' the range (0, 40], so the question is asked, and answering yes returns -1 instead of
            ' the OrderID.
            Dim newsumm As Double = Math.Round(v.Summ - v.IncludedSumm - c_ordsum, 2, MidpointRounding.AwayFromZero)
            If newsumm <= 40.0# And newsumm > 0.0# Then
                If Question($"Остаток после вложения составит всего {newsumm:N2}, возможно, вы хотите увеличить цену в реализации, чтобы списать весь остаток?", Nothing) Then
                    c_result = -1
                    Close()
                    Return
                End If
            End If
        End If
        c_result = v.OrderID
        Close()
    End Sub

    ''' <summary>
    ''' A double-click on any listed cell runs the same checks as the include button.
    ''' </summary>
    Private Sub SelectVariantByMouse(sender As System.Object, e As System.EventArgs) Handles celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column1.DoubleClick
        btnInclude.PerformClick()
    End Sub
End Class
