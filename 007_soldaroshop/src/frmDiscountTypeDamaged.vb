' A wizard dialog that records a damaged-goods markdown against one goods line of an order.
' CreateDiscount first requires the order's division to have an "inventarisations" setting, then
' fills the grid and shows the dialog modally. Moving forward from the entry page captures the
' selected entry into c_entry and caps the amount at its discounted price. Finish validates the
' input, builds and saves the discount, and stores it in c_res, which CreateDiscount returns only
' when the dialog ends with OK.
Imports Xceed.Grid
Imports soldaro.pos
Imports lordetra.ui

Public Class frmDiscountTypeDamaged
    Private c_order As Order
    Private c_res As OrderDiscounts = Nothing
    Private c_dev As Devision
    Private c_guid As Guid = Guid.NewGuid
    Private c_entry As OrderEntry

    Friend Function CreateDiscount(order As Order) As OrderDiscounts
        c_order = order

        c_dev = Devisions(c_order.Devision)
        ' An empty setting stops here before the dialog opens, so the caller gets Nothing.
        If c_dev.GetEx("inventarisations", "") = "" Then
            UI.Error(String.Format("Для отдела <b>{0}</b> не определен договор результатов инвентаризации. Обратитесь к руководителю.", c_dev.Name), Nothing)
            Return Nothing
        End If

        LoadItems()
        If ShowDialog(Program.PrimaryWindow) = DialogResult.OK Then
            Return c_res
        End If
        ' Cancelling or closing without a successful save returns Nothing.
        Return Nothing
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub LoadItems()
        For Each entry As OrderEntry In c_order.Items
            ' Only entries of type Good are listed, so other entry types cannot be marked down
            ' here.
            If entry.GoodData.Type = Good.Types.Good Then
                Dim row = grdItems.DataRows.AddNew
                ' The entry kept in Tag is what page validation reads back from the selected row.
                row.Tag = entry
                row.Cells.Item("itmCode").Value = entry.Code
                row.Cells.Item("itmArt").Value = entry.Art
                row.Cells.Item("itmName").Value = entry.Name
                row.Cells.Item("itmPrice").Value = entry.DiscountedPrice
                row.EndEdit()
            End If
        Next
    End Sub

    Private Sub wipEntry_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) _
        Handles wipEntry.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            If grdItems.SelectedRows.Count = 0 Then
                e.Valid = False
                e.ErrorText = "Не выбрано ниодной позиции"
                e.ErrorIconType = MessageBoxIcon.Exclamation
            Else
                ' Only the first selected row is used, even if several are selected.
                c_entry = grdItems.SelectedRows(0).Tag
                lblPrice.Text = FormatNumber(c_entry.DiscountedPrice, 2)
                lblPriceDisc.Text = FormatNumber(c_entry.PayPrice, 2)

                ' The amount starts at the full discounted price and cannot exceed it.
                numSum.Maximum = c_entry.DiscountedPrice
                numSum.Value = numSum.Maximum
            End If
        End If
    End Sub

    Private Sub wizPrimary_FinishClick(sender As Object, e As System.ComponentModel.CancelEventArgs) _
        Handles wizPrimary.FinishClick
        If numSum.Value = 0 Then
            e.Cancel = True
            UI.Warning("Не верная скидка", Nothing)
            Exit Sub
        End If
        ' The reason must be at least 10 characters long.
        If txtComment.TextLength < 10 Then
            e.Cancel = True
            UI.Warning("Не указана причина уценки товара", Nothing)
            Exit Sub
        End If

        Dim ret As New OrderDiscounts(0, Nothing) With {.Type = OrderDiscounts.Types.Damaged}

        ' numSum holds a per-unit amount, so it is multiplied by the quantity and rounded to 2
        ' decimals, e.g. 3 units at 12.5 give 37.5.
        Dim sum As Double = Math.Round(c_entry.Count * Convert.ToDouble(numSum.Value), 2, MidpointRounding.AwayFromZero)

        With ret
            .Date = c_order.Date
            .Description = c_entry.Name
            .Devision = c_order.Devision
            .Entry = c_entry.ID
            .Order = c_order.ID
            .Sum = sum

            .SetEx("tagprice", CStr(numSum.Value))

            ' If the save fails, the dialog stays open and shows the session's last exception.
            If .Save(Nothing) Then
                c_res = ret
                DialogResult = DialogResult.OK
                Close()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub

    Private Sub frmDiscountTypePerPosition_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
