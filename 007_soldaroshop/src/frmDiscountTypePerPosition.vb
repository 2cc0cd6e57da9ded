' A wizard dialog for picking one line of an order, entering a per-unit amount for it, and saving
' the result as a discount record of the requested type. CreateDiscount stores the order,
' division, type and allowed item codes in fields, fills the grid through LoadItems, and shows the
' dialog modally. Moving forward from the selection page stores the chosen line in c_entry and
' sets the amount limits. Finishing then validates the input, fills c_res and saves it. The amount
' box and the resulting-price box mirror each other through two handlers that share the c_skip
' flag.
Imports DevExpress.XtraWizard
Imports System.ComponentModel
Imports lordetra.ui

Public Class frmDiscountTypePerPosition
    Dim c_order As Order, c_res As OrderDiscounts, c_dev As Devision
    Dim c_items As List(Of Integer)

    Dim c_type As Integer = OrderDiscounts.Types.PerPosition
    Dim c_entry As OrderEntry
    Public Sub New()
        ' Этот вызов является обязательным для конструктора форм Windows Forms
        InitializeComponent()
        ' Добавьте все инициализирующие действия после вызова InitializeComponent().

    End Sub

    Private c_skip As Boolean = False

    ''' <summary>
    ''' Reads back whether numSum.Minimum is below zero. The type 7 branch of page validation sets
    ''' Minimum to -1000, so after that this reads True whatever was assigned here.
    ''' </summary>
    Public Property AllowLessZero As Boolean
        Get
            Return numSum.Minimum < 0
        End Get
        Set(ByVal value As Boolean)
            If value Then
                numSum.Minimum = -1000000
            Else
                numSum.Minimum = 0
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing if no line qualifies (after showing an error) or if the dialog ends without
    ''' OK. Otherwise it returns c_res, which FinishClick has already saved. A Nothing item list is
    ''' replaced by an empty one, which switches LoadItems to filtering by goods type.
    ''' </summary>
    Friend Function CreateDiscount(ByVal order As Order, ByVal typeid As Integer, ByVal items As List(Of Integer)) As OrderDiscounts
        c_order = order
        c_dev = DevisionModule.Devisions(c_order.Devision)
        c_type = typeid
        c_res = New OrderDiscounts(0, Nothing) With {.Type = typeid}
        c_items = items
        If c_items Is Nothing Then c_items = New List(Of Integer)

        Text = DiscountType.Types(CStr(c_type)).Name
        wizPrimary.Text = Text

        LoadItems()
        If grdItems.DataRows.Count = 0 Then
            UI.Error("В реализации нет позиций, к которым могла бы применяться данная скидка", Nothing)
            Return Nothing
        Else
            If ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
                Return c_res
            Else
                Return Nothing
            End If
        End If
    End Function
    Private Sub LoadItems()
        For Each item As OrderEntry In c_order.Items
            'если есть автоскидка то пропускаем
            If item.HasDiscount(c_type) Then Continue For

            ' With an empty code list, lines whose GoodData.Type is 0 or 24 are listed. With a
            ' list such as {5}, only the line with Code 5 is listed, whatever its type.
            If (DirectCast({0, 24}, IEnumerable(Of Integer)).Contains(item.GoodData.Type) And c_items.Count = 0) OrElse c_items.Contains(item.Code) Then
                With grdItems.DataRows.AddNew
                    .Tag = item
                    .Cells("itmCode").Value = item.Code
                    .Cells("itmArt").Value = item.Art
                    .Cells("itmName").Value = item.Name
                    .Cells("itmPrice").Value = item.DiscountedPrice
                    .EndEdit()
                End With
            End If
        Next
    End Sub
    Private Sub wipEntry_PageValidating(ByVal sender As Object, ByVal e As WizardPageValidatingEventArgs) Handles wipEntry.PageValidating
        If e.Direction = Direction.Forward Then
            If grdItems.SelectedRows.Count = 0 Then
                e.Valid = False
                e.ErrorText = "Не выбрано ниодной позиции"
                e.ErrorIconType = System.Windows.Forms.MessageBoxIcon.Exclamation
            Else
                ' Only the first selected row is used, even when several are selected.
                c_entry = grdItems.SelectedRows(0).Tag
                lblPrice.Text = FormatNumber(c_entry.DiscountedPrice, 2)
                lblPriceDisc.Text = FormatNumber(c_entry.PayPrice, 2)
                Select Case c_type
                    Case 7 'Индивидуальная надбавка
                        ' The amount may go up to DiscountedPrice minus Price. For example, 120
                        ' and 100 allow at most 20.
                        numSum.Maximum = CDec(c_entry.DiscountedPrice - c_entry.Price)
                        numSum.Value = 0
                        numSum.Minimum = -1000
                    Case Else
                        numSum.Maximum = CDec(c_entry.DiscountedPrice)
                        numSum.Value = 0
                End Select
                lblRes.Value = c_entry.DiscountedPrice
            End If
        End If
    End Sub

    Private Sub wizPrimary_FinishClick(ByVal sender As Object, ByVal e As CancelEventArgs) Handles wizPrimary.FinishClick
        ' A zero amount is rejected, so every saved record changes the price.
        If numSum.Value = 0 Then
            e.Cancel = True
            UI.Warning("Не верная цена", Nothing)
            Exit Sub
        End If
        ' Types 11 and 7 may be saved without a reason. Every other type needs a comment of at
        ' least five characters.
        If Not DirectCast({11, 7}, IEnumerable(Of Integer)).Contains(c_type) And txtComment.TextLength < 5 Then
            e.Cancel = True
            UI.Warning("Не указана причина предоставления скидки", Nothing)
            Exit Sub
        End If

        With c_res
            .Date = c_order.Date
            .Description = txtComment.Text & " / " & FormatNumber(numSum.Value, 2) & "р. за ед. " & c_entry.Name
            .Devision = c_order.Devision
            .Entry = c_entry.ID

            .Order = c_order.ID
            ' Sum is the unit price after the entered amount, rounded to two places. For example,
            ' 150 minus 12.5 gives 137.5. The raw amount is also kept under the "discount" key.
            .Sum = Math.Round(c_entry.DiscountedPrice - CDbl(numSum.Value), 2, MidpointRounding.AwayFromZero)
            .SetEx("discount", CStr(numSum.Value))

            ' On a failed save the dialog stays open and shows the session's last exception.
            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub
    Private Sub frmDiscountTypePerPosition_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' The flag stops lblRes_ValueChanged from writing back into numSum. For example, a price of
    ''' 200 and an amount of 30 show 170.
    ''' </summary>
    Private Sub NumSum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSum.ValueChanged
        If c_skip Then Exit Sub
        c_skip = True
        lblRes.Value = CDec(c_entry.DiscountedPrice - CDbl(numSum.Value))
        c_skip = False
    End Sub

    ''' <summary>
    ''' A double-click on any of these four cells advances the wizard, which runs the same selection
    ''' check as the Next button.
    ''' </summary>
    Private Sub SelectIt(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column1.DoubleClick
        wizPrimary.SetNextPage()
    End Sub

    Private Sub lblRes_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRes.ValueChanged
        If c_skip Then Exit Sub
        c_skip = True
        ' This is the inverse of NumSum_ValueChanged. For example, typing 150 against a price of
        ' 200 sets the amount to 50.
        numSum.Value = CDec(c_entry.DiscountedPrice - CDbl(lblRes.Value))
        c_skip = False
    End Sub

    Private Sub wizPrimary_Click(sender As Object, e As EventArgs) Handles wizPrimary.Click

    End Sub
End Class
