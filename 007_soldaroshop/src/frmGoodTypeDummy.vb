' Edits one order entry in a modal dialog. Edit stores the entry, and LoadInfo fills the controls
' from it and from the unit table before the form is shown. OK validates the input, writes it back
' to the entry, then adds the entry to its parent or asks the parent to accept the change. The
' dialog closes only when that succeeds. c_loading and c_fulledit change how a type change
' behaves, and LoadInfo sets both.
Imports soldaro.device.client.Printer
Imports lordetra.ui

Public Class frmGoodTypeDummy

    Private c_oe As OrderEntry
    ''' <summary>
    ''' Stays True until LoadInfo ends, so setting cmbType during loading does not clear the article
    ''' and name just loaded.
    ''' </summary>
    Private c_loading As Boolean = True
    Private c_fulledit As Boolean = False

    Public Function Edit(ByVal oe As OrderEntry) As Boolean
        c_oe = oe

        LoadInfo()

        Return ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub BuildEds()
        ' Adds every unit row to cmbEd and selects the one whose ID equals the entry's Ed. If none
        ' matches, nothing is selected and OK refuses to save.
        soldaro.shop.Program.Session.ExecuteReader("select * from Edinica", _
                                           Sub(ByVal sqlRead As soldaro.services.Session.ReaderArgs)
                                               While sqlRead.Read()
                                                   Dim ed As New soldaro.shop.Edinica(sqlRead)

                                                   cmbEd.Items.Add(ed)
                                                   If ed.ID = c_oe.Ed Then
                                                       cmbEd.SelectedItem = ed
                                                   End If
                                               End While
                                           End Sub, 60)
    End Sub

    Private Sub LoadInfo()
        Dim cont As New Contract(c_oe.Parent.Contract, Nothing)
        ' Only contract type 1 gives full editing. With any other type, entry type index 0 makes
        ' article, name, browse and unit read-only.
        c_fulledit = {1}.Contains(cont.Type)

        services.TextServices.AddTextServices(txtArt)
        services.TextServices.AddTextServices(txtName)

        With c_oe
            txtArt.Text = .Art
            txtName.Text = .Name
            numPrice.Value = CDec(.DiscountedPrice)

            cmbType.SelectedIndex = .EntryType

            ' Rate to list index is 0 to 0, 10 to 1, 20 to 3, and any other rate to 2. Saving maps
            ' index 2 to 18, so a stored rate of 5 is saved as 18.
            Select Case .Nalog
                Case 0
                    cmbNDS.SelectedIndex = 0
                Case 10
                    cmbNDS.SelectedIndex = 1
                Case 20
                    cmbNDS.SelectedIndex = 3
                Case Else
                    cmbNDS.SelectedIndex = 2
            End Select
        End With

        BuildEds()

        ' A protected, locked or completed parent disables every input and OK, so the dialog can
        ' only be cancelled.
        If c_oe.Parent.IsProtected Or _
              c_oe.Parent.Locked Or _
                c_oe.Parent.Completed Then

            btnOK.Enabled = False
            txtArt.ReadOnly = True
            txtName.ReadOnly = True
            numPrice.Enabled = False
            cmbEd.Enabled = False
            cmbNDS.Enabled = False
            cmbType.Enabled = False
        End If

        c_loading = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If numPrice.Value = 0 Then
            UI.Error("Не указана цена", Nothing)
            Return
        End If

        ' TextLength counts the untrimmed text, so surrounding spaces help a name pass the
        ' five-character minimum.
        If txtName.TextLength < 5 Then
            UI.Error("Укажите корректное наименование", Nothing)
            Return
        End If

        If cmbEd.SelectedItem Is Nothing Then
            UI.Error("Не указана единица измерения", Nothing)
            Return
        End If

        With c_oe
            .Art = txtArt.Text.Trim()
            .Name = txtName.Text.Trim()
            .DiscountedPrice = CDbl(numPrice.Value)
            .SalePrice = .DiscountedPrice
            .EntryType = cmbType.SelectedIndex
            .Ed = CInt(cmbEd.SelectedItem.ID)

            ' For goods, Price is one below the discounted price, floored at zero. For example,
            ' 100.50 gives 99.50 and 0.40 gives 0. Every other type gets 0.
            If .EntryType = OrderEntry.EntryTypes.etGood Then
                .Price = .DiscountedPrice - 1

                If .Price < 0 Then
                    .Price = 0
                End If
            Else
                .Price = 0
            End If

            Select Case cmbNDS.SelectedIndex
                Case 0
                    .Nalog = 0
                Case 1
                    .Nalog = 10
                Case 3
                    .Nalog = 20
                Case Else
                    .Nalog = 18
            End Select

            ' A new entry is always added and the dialog closes. An existing entry closes the
            ' dialog only when ChangeItem returns True, otherwise the dialog stays open.
            If c_oe.IsNew Then
                c_oe.Parent.AddItem(c_oe)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                If c_oe.Parent.ChangeItem(c_oe) Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            End If
        End With
    End Sub

    Private Sub cmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType.SelectedIndexChanged
        If Not c_fulledit Then
            txtArt.ReadOnly = cmbType.SelectedIndex = 0
            txtName.ReadOnly = cmbType.SelectedIndex = 0
            btnBrowse.Enabled = cmbType.SelectedIndex = 0

            cmbEd.Enabled = cmbType.SelectedIndex = 0
        Else
            txtArt.ReadOnly = False
            txtName.ReadOnly = False
            btnBrowse.Enabled = True
            cmbEd.Enabled = True
        End If

        ' After loading, choosing index 0 clears article and name. Any other index resets the unit
        ' to the first item and clears only the article.
        If c_loading Then
            Return
        End If


        If cmbType.SelectedIndex = 0 Then
            txtArt.Text = ""
            txtName.Text = ""
        Else
            cmbEd.SelectedIndex = 0
            txtArt.Text = ""
        End If
    End Sub

    Private Function NumToStr(ByVal num As Double) As String
        ' CStr follows the current culture, so a comma decimal separator is replaced with a dot
        ' for the filter text.
        Return CStr(num).Replace(",", ".")
    End Function

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        If numPrice.Value = 0 Then
            UI.Warning("Перед подбором позиции необходимо указать цену (наименование должно соответствовать цене)", Nothing)
            Return
        End If

        Dim browse As New frmBrowser
        ' Offers goods whose sale price is within 5% of the entered price. For example, 200 gives
        ' between 190 and 210.
        Dim gd As GoodData = browse.SelectGood(String.Format("[tvSalePrice] between {0} and {1}", NumToStr(CDbl(numPrice.Value) * 0.95), NumToStr(CDbl(numPrice.Value) * 1.05)))

        If Not gd Is Nothing Then
            Dim frm As New frmGoodTypeDummyDrop

            ' FixArtName may return an adjusted article and name. Otherwise the chosen good's own
            ' values are used.
            If frm.FixArtName(gd.Art, gd.Name) Then
                txtArt.Text = frm.FixedArt
                txtName.Text = frm.FixedName
            Else
                txtArt.Text = gd.Art
                txtName.Text = gd.Name
            End If

            For Each ed As Edinica In cmbEd.Items
                If ed.ID = gd.Ed Then
                    cmbEd.SelectedItem = ed
                    Exit For
                End If
            Next


            ' An override of -1 keeps the current rate and 0 selects the first item. Any other
            ' value selects the item with that text, e.g. 10 gives "10%".
            If gd.NalogOverride <> -1 Then
                If gd.NalogOverride = 0 Then
                    cmbNDS.SelectedIndex = 0
                Else
                    cmbNDS.SelectedItem = CStr(gd.NalogOverride) & "%"
                End If
            End If
        End If
    End Sub
End Class
