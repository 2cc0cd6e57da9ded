' A modal dialog for editing one car record. Edit stores the car, fills the controls from it and
' from the records it links to, then shows the form and reports whether the changes were saved.
' Loading looks up trims of the car's model, colours of its make, and the receipt and sale
' documents. For a sold car, the identity fields are locked unless the user has a right that
' allows editing. OK validates the input, copies the control values into the stored car and saves
' it. Picking the trailing text item in the trim list opens the new-trim dialog and then reloads
' the list.
#Region " Imports "
Imports soldaro.pos
Imports soldaro.services
Imports lordetra.ui
#End Region

Public Class frmGoodAutomobile
    ''' <summary>
    ''' Every handler reads this car. It is set only in Edit, and btnOK_Click writes the edited
    ''' values into it before saving.
    ''' </summary>
    Private c_auto As Autos

#Region " Public methods "
    ''' <summary>
    ''' Returns True only when btnOK_Click saved the car and set DialogResult to OK. Cancelling, or
    ''' leaving through one of the document links, gives False.
    ''' </summary>
    Public Function Edit(ByVal auto As Autos) As Boolean
        c_auto = auto
        LoadInfo()
        Return ShowDialog(UI.PrimaryWindow) = DialogResult.OK
    End Function
#End Region

#Region " Load info "
    Private Sub LoadComplects()
        ' The current trim is loaded only to get its model. The list then holds that model's
        ' active trims plus the current one even if it is inactive. Items are rebuilt from the
        ' reader, so the selection is matched by ID.
        Dim cComp As New AutoComplects(c_auto.Complect, Nothing)
        Dim sr As SessionReader = Session.ExecuteReader("select * from [dbo].[AutoComplects] where [aclModel] = " & cComp.Model & _
            " and (aclActive = 1 or aclID = " & cComp.ID & ") order by aclTitle", False, Nothing)
        cmbComplect.Items.Clear()
        While sr.Read
            Dim ns As New AutoComplects(sr)
            cmbComplect.Items.Add(ns)
            If ns.ID = cComp.ID Then
                cmbComplect.SelectedItem = ns
            End If
        End While
        sr.Close()
        ' This string is a sentinel item. cmbComplect_SelectedIndexChanged recognises it by its
        ' String type.
        cmbComplect.Items.Add("Новая комплектация...")
        ' A right counts as granted only when its value is the text "True". When the combo is
        ' disabled, btnOK_Click leaves Complect unchanged.
        cmbComplect.Enabled = Rights.GetRight("auto_changecompl") = "True"
    End Sub
    Private Sub LoadInfo()
        With c_auto
            LoadComplects()
            txtVIN.Text = .VIN
            numYear.Value = .Year
            txtEngine.Text = .Engine
            txtCode.Text = .Code
            chkTestDrive.Checked = .IsTestDrive
            chkLock.Checked = .LockSales
            ' The PTS date is shown only when a PTS number exists; otherwise calPTS keeps its
            ' default value.
            If .PTS <> Nothing Then
                txtPTS.Text = .PTS
                calPTS.Value = .PTSDate
            End If
            ' Colours belong to the make, which is reached through the trim and then the model.
            Dim cComp As New AutoComplects(.Complect, Nothing)
            Dim cModel As New AutoModels(cComp.Model, Nothing)
            LoadColors(cModel.Mark, .Color)
            ' The price and the receipt link are shown only for a car that has been received. The
            ' link text comes from the document, its contract and that contract's client.
            If .AcceptLink <> Nothing Then
                Dim doc As New WareDocument(.AcceptLink, Nothing)
                Dim cnt As New Contract(doc.Contract, Nothing)
                Dim cln As New Client(cnt.Client, Nothing)
                numPrice.Value = .Price
                numPrice.Enabled = Rights.GetRight("auto_changelowprice") = "True"
                lnkIncoice.Text = doc.ExternalNumber & " от " & doc.Date.ToShortDateString & ", " & cln.Name
                lnkIncoice.Tag = doc
            Else
                lnkIncoice.Enabled = False
                lnkIncoice.Text = "не оприходован"
                numPrice.Hide()
                Label5.Hide()
            End If
            ' Only cmbColor and the identity text fields are locked here. The trim and the flags
            ' stay editable.
            If .SaleLink <> Nothing Then
                If Rights.GetRight("auto_catalogeditlocked") <> "True" Then
                    txtVIN.ReadOnly = True
                    numYear.ReadOnly = True
                    txtEngine.ReadOnly = True
                    cmbColor.Enabled = False
                    If .PTS <> Nothing Then
                        txtPTS.ReadOnly = True
                        calPTS.Enabled = False
                    End If
                End If
                Dim oe As New OrderEntry(.SaleLink)
                Dim ord As New Order(oe.Order, Nothing)
                Dim cln As New Client(ord.Client, Nothing)
                With lnkSale
                    .Text = ord.Num & " от " & ord.Date.ToShortDateString & ", " & cln.Name
                    .Tag = ord
                End With
                ' btnOK_Click never writes numSalePrice back.
                numSalePrice.Value = .PayPrice
            Else
                lnkSale.Text = "не продан"
                lnkSale.Enabled = False
            End If
        End With
    End Sub
    Private Sub LoadColors(ByVal mark As Integer, ByVal colorid As Integer)
        Dim sr As SessionReader = Session.ExecuteReader("select * from [dbo].[AutoColors] where [acrMark] = " & mark, False, Nothing)
        While sr.Read
            Dim nc As New AutoColors(sr)
            cmbColor.Items.Add(nc)
            ' If no colour matches, SelectedIndex stays -1 and CheckData blocks saving.
            If nc.ID = colorid Then
                cmbColor.SelectedItem = nc
            End If
        End While
        sr.Close()
    End Sub
#End Region

#Region " Events "
    Private Sub txtPTS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPTS.TextChanged
        ' For example, "12A" leaves the date disabled, while "12AB" enables it.
        calPTS.Enabled = txtPTS.TextLength > 3
    End Sub
    Private Sub frmGoodAutomobile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AutomobileServices.VinTextbox(txtVIN)
    End Sub
    Private Function CheckData() As Boolean
        Dim ex As Boolean = False
        ' Both checks always run, so both error marks can appear at once. Clearing first removes
        ' marks left from an earlier attempt.
        errProv.Clear()
        If txtVIN.TextLength <> 17 Then
            ex = True
            errProv.SetError(txtVIN, "Не верный VIN")
        End If
        If cmbColor.SelectedIndex < 0 Then
            ex = True
            errProv.SetError(cmbColor, "Укажите цвет")
        End If
        Return Not ex
    End Function
    Private Function ClearPTS(ByVal src As String) As String
        ' Hyphens are removed only for the length test; the raw text is what gets stored. For
        ' example, "12-AB-3" becomes "12AB3", which has length 5, so the PTS and its date are
        ' cleared.
        Return src.Replace("-", "").Trim
    End Function
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not CheckData() Then Return

        With c_auto
            .VIN = txtVIN.Text
            .Year = numYear.Value
            .Engine = txtEngine.Text
            If cmbComplect.Enabled Then
                ' ID is read late-bound from the selected trim object.
                .Complect = cmbComplect.SelectedItem.ID
            End If
            ' The price is written back only with this right and only for a received car. Otherwise
            ' the field is disabled or hidden.
            If Rights.GetRight("auto_changelowprice") = "True" AndAlso .AcceptLink <> Nothing Then
                .Price = CDbl(numPrice.Value)
            End If

            If ClearPTS(txtPTS.Text).Length > 5 Then
                .PTS = txtPTS.Text
                .PTSDate = calPTS.Value
            Else
                .PTS = Nothing
                .PTSDate = Nothing
            End If
            ' Safe to read here because CheckData has already ensured a colour is selected.
            .Color = cmbColor.SelectedItem.ID
            .IsTestDrive = chkTestDrive.Checked
            .LockSales = chkLock.Checked

            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                ' The form stays open, so the entered values remain for another try.
                UI.Warning("Не удалось сохранить изменения", Nothing)
            End If
        End With

    End Sub
    Private Sub lnkSale_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSale.LinkClicked
        Dim ord As Order = CType(lnkSale.Tag, Order)
        ' Opening the linked document closes this dialog without OK, so Edit returns False.
        ord.OpenMe()
        Me.Close()
    End Sub
    Private Sub lnkIncoice_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkIncoice.LinkClicked
        Dim doc As WareDocument = CType(lnkIncoice.Tag, WareDocument)
        doc.OpenMe()
        Me.Close()
    End Sub
    Private Sub cmbComplect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbComplect.SelectedIndexChanged
        If cmbComplect.SelectedItem Is Nothing Then Return
        ' Only the sentinel is a String. A newly created trim is assigned to the car in memory
        ' right away, and the reload then selects it. If creation is cancelled, the reload moves
        ' the selection back to the car's current trim.
        If TypeOf cmbComplect.SelectedItem Is String Then
            Dim af As New frmAddComplectation
            Dim cComp As New AutoComplects(c_auto.Complect, Nothing)
            Dim cModel As New AutoModels(cComp.Model, Nothing)
            Dim nc As AutoComplects = af.CreateComplectation(cModel)
            If Not nc Is Nothing Then
                c_auto.Complect = nc.ID
            End If
            LoadComplects()
        End If
    End Sub
#End Region

End Class
