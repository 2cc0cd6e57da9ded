' Edits one Devision record in a modal dialog. EditDevision stores the record in c_dev, fills the
' lists, grids and link labels from it and from the database, then shows the form. The link-label
' handlers open selector dialogs and write the chosen values onto c_dev at once, then redraw their
' own label. Plain text and check fields are copied back only by SetData, which runs when OK is
' pressed. Lookups that depend on an existing record are skipped for a new one, and the record's
' Created event later turns on the device and inventory-contract links.
Imports System.Data.SqlClient
Imports taa.services
Imports taa.ui
Imports soldaro.services
Imports soldaro.device.client
Imports soldaro.pos
Imports soldaro.images.client
Imports soldaro.robot.command

Public Class frmDevision
    ''' <summary>
    ''' Declared WithEvents so that c_dev_Created receives the record's Created event, whichever
    ''' method saves it.
    ''' </summary>
    Private WithEvents c_dev As Devision

    ''' <summary>
    ''' Returns True only when btnOK_Click has validated and saved the record and set DialogResult
    ''' to OK; closing the form any other way returns False. Selector changes already written to d
    ''' remain on it either way.
    ''' </summary>
    Public Function EditDevision(ByVal d As Devision) As Boolean

        c_dev = d
        TextServices.AddTextServices(txtTitle)

        LoadRS()
        LoadInfo()

        LoadTypes()

        RefreshBranding()

        CtrlDevisionManagers1.SetDevision(c_dev)

        ' A new record has no related contracts, managers, devices or firm yet, so these lookups
        ' run only for records that already exist.
        If Not c_dev.IsNew Then

            LoadSaleContract()
            RefreshManager()
            RefreshClientServiceManager()
            LoadDevices()
            LoadEquaring()
            RefreshDirector()
            RefreshFirm()

        End If
        ' Runs for new and existing records alike, so the web-form list is always filled before
        ' the dialog opens.
        LoadForms()
        Return ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadForms()
        ' Lists only active web forms, sorted by name, and preselects the one whose ID equals the
        ' record's RegForm.
        Program.Session.ExecuteReader("select * from [dbo].[WebForms] where [frmActive] = 1 order by [frmName]",
                                      Sub(e)
                                          If e.IsOk Then
                                              While e.Read()
                                                  Dim webForm As New pos.WebForms(e.Reader)
                                                  cmbWebForm.Items.Add(webForm)
                                                  If webForm.ID = c_dev.RegForm Then cmbWebForm.SelectedItem = webForm
                                              End While
                                          End If

                                      End Sub, 60)
        ' When nothing matched, the first item is selected, and SetData stores index 0 as RegForm
        ' = 0.
        If cmbWebForm.SelectedIndex = -1 Then cmbWebForm.SelectedIndex = 0
    End Sub

    Private Sub RefreshFirm()

        ' Only a positive Firm ID is looked up; zero or a negative value shows the "not specified"
        ' text.
        If c_dev.Firm > 0 Then
            Dim f As New Organisation(c_dev.Firm, Nothing)
            lnkFirm.Text = f.Name
        Else
            lnkFirm.Text = "Не указано"
        End If

    End Sub

    Private Sub RefreshBranding()

        If c_dev.Branding > 0 Then
            Dim b As New pos.Brandings(c_dev.Branding, Nothing)
            lnkBranding.Text = b.Title
            ' A branding with an empty title still gets a visible placeholder, so the link can
            ' still be clicked.
            If lnkBranding.Text = "" Then lnkBranding.Text = "(без имени)"
        Else
            lnkBranding.Text = "Не выбран"
        End If

    End Sub

    Private Sub RefreshInvent()

        ' The inventory contract ID is kept as text in the record's extended property
        ' "inventarisations", and an empty string means none. Tag keeps the loaded contract so
        ' that lnkInvent_LinkClicked opens it instead of creating a new one.
        If c_dev.GetEx("inventarisations", "") <> "" Then
            Dim con As New Contract(CType(c_dev.GetEx("inventarisations", ""), Integer), Nothing)
            With lnkInvent
                .Text = con.GetDefinition().Name & " №" & con.ID
                .Tag = con
            End With
        Else
            ' A new record cannot own a contract yet, so the link stays disabled until
            ' c_dev_Created enables it.
            If c_dev.IsNew Then lnkInvent.Enabled = False
            lnkInvent.Text = "Создать новый договор"
        End If

    End Sub

    Private Sub LoadInfo()

        With c_dev
            txtTitle.Text = .Name
            txtPrefix.Text = .Prefix
            txtSubdevision.Text = .SubDevision
            chkActive.Checked = .Active
            chkNoGoods.Checked = .NoGoods

            If .IsNew Then
                Label8.Text = "новый"
                btnAddDevice.Enabled = False
            Else
                Label8.Text = .ID
            End If

            ' When no IP is stored, the field starts with the "192.168." prefix for the user to
            ' finish.
            txtIP.Text = .GetEx("ip", "192.168.")
        End With
        RefreshInvent()
        RefreshTerminal()
    End Sub

    Private Sub LoadTypes()
        ' If no point type matches c_dev.Type, nothing is selected, and SetData refuses to save
        ' until the user picks one.
        For Each t As PointType In Program.PointTypes
            cmbType.Items.Add(t)
            If t.ID = c_dev.Type Then cmbType.SelectedItem = t
        Next
    End Sub

    Private Sub LoadDevices()

        ' The inner join on Cash means only devices whose devKKM matches a kkmID appear in the
        ' grid.
        Program.Session.ExecuteReader("select * from DevisionDevices inner join Cash on [devKKM] = [kkmID] where devDevision = " & c_dev.ID,
                               Sub(reader)
                                   If reader.IsOk Then

                                       ' Clearing happens inside the successful-reader branch, so
                                       ' a reload after an edit replaces the rows, while a failed
                                       ' query leaves the old rows in place.
                                       grdDevices.DataRows.Clear()
                                       While reader.Read()
                                           Dim dr = grdDevices.DataRows.AddNew()

                                           Dim dev As New DevisionDevice(reader)
                                           Dim kkm As New Cash(reader)

                                           dr.Cells("devID").Value = reader.Values("devID")
                                           dr.Cells("devKKM").Value = kkm.ToString
                                           ' Tag holds the DevisionDevice object, which EditDevice
                                           ' reads back on a double-click.
                                           dr.Tag = dev

                                           dr.EndEdit()
                                       End While

                                   End If

                               End Sub, 60)

    End Sub

    Private Sub LoadRS()
        ' This reader is synchronous and is closed explicitly after the loop. Every account row
        ' starts unchecked.
        Dim reader = Program.Session.ExecuteReader("select * from shop_interf_rsperorg order by orgName, rsName", False, Nothing)
        While (reader.Read())
            Dim row = grdRS.DataRows.AddNew()
            row.Cells("rsCheck").Value = False
            row.Cells("rsName").Value = CType(reader("rsName"), String)
            row.Cells("rsOrg").Value = CType(reader("orgName"), String)
            row.Cells("rsNumber").Value = CType(reader("rsNumber"), String)
            row.Cells("rsBank").Value = CType(reader("bnkName"), String)
            row.EndEdit()
        End While
        reader.Close()
    End Sub

    Private Sub frmDevision_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Checks title, then prefix, then type. The first failure marks its control, switches to the
    ''' primary tab and returns False before anything is copied to c_dev. Whitespace-only text
    ''' counts as empty. Title and prefix are stored untrimmed, while the IP is trimmed.
    ''' </summary>
    Private Function SetData() As Boolean

        If txtTitle.Text.Trim() = "" Then
            errProv.SetError(txtTitle, "Укажите наименование подразделения")
            tabPrimary.SelectedTab = tapPrimary
            Return False
        Else
            errProv.SetError(txtTitle, "")
        End If

        If txtPrefix.Text.Trim() = "" Then
            errProv.SetError(txtPrefix, "Укажите префикс подразделения, чтобы отделять документы в журналах")
            tabPrimary.SelectedTab = tapPrimary
            Return False
        Else
            errProv.SetError(txtPrefix, "")
        End If

        If cmbType.SelectedItem Is Nothing Then
            errProv.SetError(cmbType, "Не указан тип документа")
            tabPrimary.SelectedTab = tapPrimary
            Return False
        Else
            errProv.SetError(cmbType, "")
        End If

        With c_dev
            ' Index 0 is saved as "no form" (RegForm = 0). Any other selection stores the ID of
            ' that web form.
            If cmbWebForm.SelectedIndex = 0 Then
                .RegForm = 0
            Else
                .RegForm = cmbWebForm.SelectedItem.ID
            End If

            .SubDevision = txtSubdevision.Text
            .Name = txtTitle.Text
            .Prefix = txtPrefix.Text
            .Type = cmbType.SelectedItem.ID
            .Active = chkActive.Checked
            .NoGoods = chkNoGoods.Checked

            .SetEx("ip", txtIP.Text.Trim)
        End With

        Return True
    End Function

    ''' <summary>
    ''' On a validation or save failure the dialog stays open. Values copied by SetData remain on
    ''' c_dev.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click

        If Not SetData() Then Exit Sub

        If Not c_dev.Save(Nothing) Then
            taa.ui.UI.Error("Не удалось сохранить изменения", Nothing)
            Exit Sub
        End If

        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub LoadEquaring()

        ' With no acquiring contract (0), the label keeps its designer text. An unset EndDate
        ' equals Nothing and skips the expiry check. An EndDate of yesterday shows the overdue
        ' error icon.
        If c_dev.Equaring > 0 Then
            Dim c As New Contract(c_dev.Equaring, Nothing)
            Dim f As New Client(c.Client, Nothing)
            lnkEq.Text = c.Title & " от " & c.Date.ToShortDateString & " / " & f.Name
            If c.EndDate <> Nothing AndAlso c.EndDate < Now Then
                errProv.SetError(lnkEq, "Просроченный договор эквайринга")
            Else
                errProv.SetError(lnkEq, "")
            End If
        End If

    End Sub

    Private Sub LoadSaleContract()

        ' The organisation name is reached through the contract's RS: its OrganisationRS gives
        ' Firm, which is then loaded as an Organisation.
        If c_dev.SaleContract = 0 Then
            lnkSaleContract.Text = "Не выбран контракт розничных продаж."
        Else
            Dim contract As New Contract(c_dev.SaleContract, Nothing)
            Dim rs As New OrganisationRS(contract.RS, Nothing)
            Dim org As New Organisation(rs.Firm, Nothing)
            With lnkSaleContract
                .Text = contract.Title & " / " & org.Name
            End With
        End If

    End Sub

    Private Sub lnkSaleContract_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSaleContract.LinkClicked

        ' Only a left click opens the selector; the right-click branch does nothing.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim s As New frmDevisionContractSelect
            Dim con = s.SelectSalesContract
            If Not con Is Nothing Then
                c_dev.SaleContract = con.ID
                LoadSaleContract()
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

        End If

    End Sub

    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAddDevice.Click
        ' A device needs the record's ID, so a new record is validated and saved first. If either
        ' step fails, no device is created.
        If c_dev.IsNew Then
            If Not SetData() Then
                taa.ui.UI.Warning("Перед добавлением необходимо сохранить изменения в записи о подразделении. Это не возможно сделать, т.к. заполнены не все сведения", Nothing)
                Exit Sub
            End If
            If Not c_dev.Save(Nothing) Then
                taa.ui.UI.Error("Не удалось сохранить изменения из-за ошибки", Nothing)
                Exit Sub
            End If
        End If

        ' The blank device gets KKM = -1, camera 0 and empty ID and printer. The grid reloads only
        ' if the device editor returns True.
        Dim dev As New DevisionDevice("")
        With dev
            .Devision = c_dev.ID
            .Camera = 0
            .KKM = -1
            .ID = ""
            .TicketPrinter = ""

        End With
        Dim f As New frmDevisionDevice
        If f.EditDevice(dev) Then
            LoadDevices()
        End If
    End Sub

    ''' <summary>
    ''' Fires when the record is created, which lifts the restrictions LoadInfo and RefreshInvent
    ''' placed on a new record.
    ''' </summary>
    Private Sub c_dev_Created(sender As Object) Handles c_dev.Created
        btnAddDevice.Enabled = True
        lnkInvent.Enabled = True
    End Sub

    Private Sub EditDevice(sender As Object, e As System.EventArgs) Handles celldataRowTemplate2Column1.DoubleClick

        ' The sender is the double-clicked cell. Its parent row's Tag holds the DevisionDevice set
        ' by LoadDevices.
        Dim dev As DevisionDevice = CType(sender.ParentRow.Tag, DevisionDevice)
        Dim f As New frmDevisionDevice
        If f.EditDevice(dev) Then
            LoadDevices()
        End If
    End Sub

    Private Sub RefreshManager()

        ' MainWorker is a numeric manager ID, unlike the UID strings used for Director and
        ' ClientServiceManager.
        If c_dev.MainWorker > 0 Then
            Dim mgr = ManagersService.ManagerByID(c_dev.MainWorker)
            lnkMainWorker.Text = mgr.FullName
        Else
            lnkMainWorker.Text = "Не указан"
        End If

    End Sub

    Private Sub lnkEq_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEq.LinkClicked
        Dim f As New frmEquaringContracts
        Dim c = f.SelectContract
        If Not c Is Nothing Then
            c_dev.Equaring = c.ID
            LoadEquaring()
        End If

    End Sub

    Private Sub lnkInvent_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkInvent.LinkClicked
        If lnkInvent.Tag Is Nothing Then
            ' Builds an unsaved type-501 contract assigned to this record, taking its RS from the
            ' sale contract. Once the definition's Config confirms it, the contract is signed if
            ' needed. If signing fails, the record is not linked to it.
            Dim sales As New Contract(c_dev.SaleContract, Nothing)
            Dim con As New Contract(0, Nothing) With {.Type = 501,
                                                      .Assign = c_dev.ID,
                                                      .Client = 101131,
                                                      .Getter = 101131,
                                                      .Outputed = Today, .RS = sales.RS}
            If con.GetDefinition.Config(Nothing, con) Then
                If Not con.IsSigned Then
                    If Not con.SetSigned(False) Then Exit Sub
                End If
                c_dev.SetEx("inventarisations", con.ID)
                RefreshInvent()
            End If

        Else
            ' An existing contract is only reopened; the result is ignored and the label is not
            ' refreshed.
            Dim con As Contract = lnkInvent.Tag
            con.GetDefinition.Config(Nothing, con)
        End If
    End Sub

    Private Sub RefreshTerminal()

        ' "terminal" holds the device path and "terminalname" holds the display text. An empty
        ' path means no terminal.
        If c_dev.GetEx("terminal", "") = "" Then
            lnkTerminal.Text = "Не указан"
        Else
            lnkTerminal.Text = c_dev.GetEx("terminalname", "") & " (" & c_dev.GetEx("terminal", "") & ")"
        End If

    End Sub

    Private Sub lnkTerminal_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTerminal.LinkClicked

        Dim t = (New DeviceSelect).SelectDevice(Servers.Server.EntryPoint.PointMode.terminal)
        If Not t Is Nothing Then
            c_dev.SetEx("terminal", t.Path)
            ' The display text joins parent and device names, e.g. "Main hall / Terminal 2".
            c_dev.SetEx("terminalname", t.Parent.Name & " / " & t.Name)
            RefreshTerminal()
        End If
    End Sub

    Private Sub lnkBranding_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBranding.LinkClicked
        Dim b As pos.Brandings = Brandings.SelectBranding
        If Not b Is Nothing Then
            c_dev.Branding = b.ID
            RefreshBranding()
        End If

    End Sub

    Private Sub lnkSelectInvent_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSelectInvent.LinkClicked
        Dim f As New frmSelectContract()
        ' Restricts the choice to type-501 contracts, the same type lnkInvent_LinkClicked creates.
        f.SetCondition("contType = 501")
        Dim con As Contract = f.SelectContract
        If Not con Is Nothing Then
            c_dev.SetEx("inventarisations", con.ID)
            RefreshInvent()
        End If
    End Sub

    Private Sub RefreshClientServiceManager()

        ' ClientServiceManager is a manager UID looked up in the ManagersService.Managers
        ' collection; an empty string means none.
        If (c_dev.ClientServiceManager <> "") Then
            Dim man As Manager = CType(ManagersService.Managers(c_dev.ClientServiceManager), Manager)
            lnkClientService.Text = man.FullName
        Else
            lnkClientService.Text = "Не указан"
        End If

    End Sub
    Private Sub lnkClientService_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClientService.LinkClicked
        Dim f As New frmManagerSelect()
        Dim mgr = f.SelectManager()
        ' Cancelling the selector clears the assignment rather than keeping the old manager.
        If Not mgr Is Nothing Then
            c_dev.ClientServiceManager = mgr.UID
        Else
            c_dev.ClientServiceManager = ""
        End If
        RefreshClientServiceManager()

    End Sub
    Private Sub RefreshDirector()

        If (c_dev.Director <> "") Then
            Dim man As Manager = CType(ManagersService.Managers(c_dev.Director), Manager)
            lblDirector.Text = man.FullName
        Else
            lblDirector.Text = "Не указан"
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblDirector.LinkClicked

        Dim f As New frmManagerSelect()
        Dim mgr = f.SelectManager()
        ' As with the client-service manager, a cancelled selection clears the director.
        If Not mgr Is Nothing Then
            c_dev.Director = mgr.UID
        Else
            c_dev.Director = ""
        End If
        RefreshDirector()

    End Sub

    Private Sub lnkMainWorker_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMainWorker.LinkClicked
        Dim f As New frmManagerSelect()
        Dim mgr = f.SelectManager()
        ' Stores the numeric ID, matching RefreshManager's ManagerByID lookup; cancelling sets 0,
        ' which displays as "not specified".
        If Not mgr Is Nothing Then
            c_dev.MainWorker = mgr.ID
        Else
            c_dev.MainWorker = 0
        End If
        RefreshManager()
    End Sub

    Private Sub lnkFirm_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFirm.LinkClicked

        Dim f As New frmFirms
        Dim org As Organisation = f.SelectFirm
        ' Here a cancelled selection keeps the current firm, and the label is set directly from
        ' the chosen organisation instead of through RefreshFirm.
        If Not org Is Nothing Then
            c_dev.Firm = org.ID
            lnkFirm.Text = org.Name
        End If

    End Sub

End Class
