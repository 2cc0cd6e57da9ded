' Runs a two-page wizard that creates a trade-in discount for one car in an order. CreateDiscount
' fills the grid from the tradein_GetOrderCars procedure and opens the dialog only if it returned
' at least one car. Leaving the car page stores the chosen row's AutoRecord in c_car and clamps
' the price editor to that car's range. Leaving the price page finds the matching order entry,
' saves an OrderDiscounts record into c_res and closes with OK, which is what lets CreateDiscount
' return it.
Imports DevExpress.XtraWizard, Xceed.Grid, System.Data.SqlClient
Imports soldaro.buh
Public Class frmDiscountTypeTradeIn
    Private c_order As soldaro.shop.Order
    Private c_res As soldaro.shop.OrderDiscounts = Nothing

    ''' <summary>
    ''' Snapshot of one reader row, kept in the grid row's Tag so the wizard pages can read the
    ''' car's prices without querying again.
    ''' </summary>
    Private Class AutoRecord
        Public id As Integer
        Public tiaid As Integer
        Public price As Double = 0
        Public drops As Double = 0
        Public saleprice As Double = 0

        Public Sub New(ByVal r As services.SessionReader)
            id = r("oreID")
            tiaid = r("tiaID")
            saleprice = r("tiaSalePrice")
            price = r("tiaBuyCost")
            drops = r("tidSum")
        End Sub
    End Class
    Private c_car As AutoRecord = Nothing

    ''' <summary>
    ''' Returns the saved discount only when the dialog ends with OK; an empty grid or a cancelled
    ''' wizard both give Nothing.
    ''' </summary>
    Function CreateDiscount(ByVal o As soldaro.shop.Order) As soldaro.shop.OrderDiscounts
        c_order = o
        LoadCars()
        If grdItems.DataRows.Count = 0 Then
            lordetra.ui.UI.Error("Нет автомобилей к которым можно применить скидку. Если необходимо изменить ранее сформированную скидку, сначала удалите ее.", Nothing)
            Return Nothing
        End If
        If ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then Return c_res
        Return Nothing
    End Function
    Private Sub LoadCars()
        program.Session.ExecuteReader("exec dbo.tradein_GetOrderCars " & c_order.ID, _
            Sub(e)
                ' On a failed query no rows are added, so the grid stays empty.
                If e.IsOk = False Then Return
                Dim dr As Xceed.Grid.DataRow
                Do While e.Reader.Read
                    dr = grdItems.DataRows.AddNew
                    dr.Tag = New AutoRecord(e.Reader)
                    dr.Cells("itmID").Value = CInt(e.Reader("tiaID"))
                    dr.Cells("itmTitle").Value = CStr(e.Reader("oreName"))
                    dr.Cells("itmPrice").Value = CDbl(e.Reader("tiaSalePrice"))
                    dr.EndEdit()
                Loop
            End Sub, 60)
    End Sub
    ''' <summary>
    ''' Double-clicking a cell moves to the next page, which runs wipCar_PageValidating just like
    ''' the Next button.
    ''' </summary>
    Private Sub SelectCar(sender As Object, e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        wizPrimary.SetNextPage()
    End Sub
    Private Sub wipCar_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipCar.PageValidating
        If e.Direction <> DevExpress.XtraWizard.Direction.Forward Then Return
        If grdItems.SelectedRows.Count = 0 Then
            e.Valid = False
            e.ErrorText = "Не выбран автомобиль"
            e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
        Else
            ' Holds the selected car for the price page and for the label update in
            ' numPrice_ValueChanged.
            c_car = grdItems.SelectedRows(0).Tag
            With c_car
                lblPrice.Text = FormatNumber(.saleprice)
                lblMinPrice.Text = FormatNumber(.drops)
                ' The limits are widened first so that assigning Value is not clamped by a range
                ' left from a previously chosen car; only then is the new range set.
                numPrice.Minimum = Decimal.MinValue
                numPrice.Maximum = Decimal.MaxValue
                numPrice.Value = .saleprice
                numPrice.Maximum = .saleprice
                ' Example: sale price 1000, buy cost 700 and tidSum 50 give an allowed price of
                ' 750 to 1000, starting at 1000.
                numPrice.Minimum = .price + .drops
            End With
        End If
    End Sub

    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs) Handles Label2.Click, Label4.Click, Label5.Click
    End Sub

    Private Sub numPrice_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numPrice.ValueChanged
        ' Shows the discount as sale price minus the entered price; c_car is Nothing until a car
        ' is chosen.
        If c_car IsNot Nothing Then lblDisc.Text = FormatNumber(c_car.saleprice - numPrice.Value)
    End Sub

    Private Sub wipPrice_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipPrice.PageValidating
        If e.Direction <> DevExpress.XtraWizard.Direction.Forward Then Return
        numPrice.Validate()
        ' The editor's maximum is the sale price, so an equal value means no discount was entered.
        If c_car.saleprice = numPrice.Value Then
            e.Valid = False
            e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
            e.ErrorText = "Укажите цену ниже текущей розничной"
            Return
        End If
        If txtComment.TextLength = 0 Then
            e.Valid = False
            e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
            e.ErrorText = "Укажите причину предоставления скидки в поле комментарий"
            Return
        End If
        Dim itm As soldaro.shop.OrderEntry = Nothing
        For Each i As soldaro.shop.OrderEntry In c_order.Items
            ' Takes the first order entry with code 500030 whose "autoid" extra value equals the
            ' car's tiaid.
            If i.Code = 500030 And i.GetEx("autoid", "") = CStr(c_car.tiaid) Then
                itm = i
                Exit For
            End If
        Next
        If itm IsNot Nothing Then
            c_res = New soldaro.shop.OrderDiscounts(0, Nothing)
            With c_res
                .Type = 300
                .Date = Today
                .Description = txtComment.Text
                .Devision = soldaro.shop.DevisionServices.CurrentDevision.ID
                .Locked = Not c_order.ID = 0
                ' Example: sale price 1000 and entered price 874.50 save a sum of 125.50.
                .Sum = Math.Round(c_car.saleprice - numPrice.Value, 2, MidpointRounding.AwayFromZero)
                .Entry = itm.ID
                .Order = c_order.ID
                If .Save(Nothing) Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Close()
                Else
                    lordetra.ui.UI.Error(program.Session.LastException, Nothing)
                    e.Valid = False
                End If
            End With
        Else
            e.Valid = False
            e.ErrorText = "Не удалось найти запись в реализации"
            e.ErrorIconType = Windows.Forms.MessageBoxIcon.Error
        End If
    End Sub
End Class
