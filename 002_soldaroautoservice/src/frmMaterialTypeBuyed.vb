''' <summary>
''' Adds a material bought in for the work from an outside supplier (material type 2, goods type
''' 2010), priced by the order's contract.
''' </summary>
Public Class frmMaterialTypeBuyed
    Private c_nar As WorkNaryad
    Private c_work As WorkNaryadEntry

    ''' <summary>
    ''' The order and the work are kept for btnOK_Click. The result is True only when the dialog
    ''' closes with OK, which btnOK_Click sets after the material is added.
    ''' </summary>
    Public Function BrowseMaterials(n As WorkNaryad, work As WorkNaryadEntry) As Boolean
        c_nar = n
        c_work = work
        ' The unit list is filled through a callback over the reader; the unit with ID 796 is
        ' preselected when it is present.
        PublicData.Session.ExecuteReader("select * from Edinica", Sub(r As soldaro.services.Session.ReaderArgs)
                                                                    Do While r.Read
                                                                        Dim ed As New Edinica(r)
                                                                        cmbEd.Items.Add(ed)
                                                                        If ed.ID = 796 Then cmbEd.SelectedItem = ed
                                                                    Loop
                                                                End Sub, 60)
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' A blank name, a zero price, a zero count or no unit keeps the dialog open.
        If txtName.Text.Trim = "" OrElse numPrice.Value = 0D OrElse numCount.Value = 0D OrElse cmbEd.SelectedItem Is Nothing Then
            taa.ui.UI.Warning("Укажите наименование, закупочную стоимость, количество и единицу измерения", Nothing)
            Return
        End If
        Dim m As New WorkNaryadMaterials
        With m
            .Type = 2 : .Code = 500025 : .Name = txtName.Text.Trim : .Art = txtArt.Text.Trim
            ' Left at 0, the sale price falls back to the purchase price.
            .Price = numPrice.Value : .SalePrice = If(numSale.Value > 0D, numSale.Value, numPrice.Value)
            ' The count is rounded to two decimals with midpoints away from zero, so 1.005 becomes
            ' 1.01 and 2.345 becomes 2.35.
            .Ed = cmbEd.SelectedItem.ID : .Count = Math.Round(numCount.Value, 2, MidpointRounding.AwayFromZero)
            ' The contract of the order turns the purchase and sale prices into the discounted
            ' price for goods type 2010, and the client pays that price.
            .DiscountedPrice = New Contract(c_nar.Contract).GetPrice(.Price, .SalePrice, 2010)
            .PayPrice = .DiscountedPrice
            .Devision = DevisionServices.CurrentDevision.ID
        End With
        ' On failure the dialog stays open and shows the session's last error, so the user can
        ' correct the fields and retry.
        If c_work.AddMaterial(m) Then
            DialogResult = DialogResult.OK
        Else
            taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
        End If
    End Sub
End Class
