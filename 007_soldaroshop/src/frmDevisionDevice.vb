' Edits one workstation record in a modal dialog. EditDevice keeps the record, fills the
' cash-register and monitor lists from the database, draws the camera, scales, department, printer
' and acquiring labels from the record, then shows the form. Link clicks open pickers that write
' straight into the record and redraw their label. Typed text and combo choices reach the record
' only through SetData when OK is pressed. The record is saved only after validation passes, and
' EditDevice returns True only when that save succeeded.
Imports soldaro.device.client
Imports soldaro.images.client
Imports soldaro.pos

Public Class frmDevisionDevice


    ''' <summary>
    ''' Declared WithEvents so the record's Created event can lock the network-name box once a new
    ''' record has been stored.
    ''' </summary>
    Private WithEvents c_devisiondevice As DevisionDevice
    ''' <summary>
    ''' The combo lists are built before LoadInfo, and the whole form is filled before ShowDialog.
    ''' The result is True only when btnOK sets DialogResult.OK, which happens after a successful
    ''' Save.
    ''' </summary>
    Public Overloads Function EditDevice(ByVal d As DevisionDevice) As Boolean
        c_devisiondevice = d
        BuildKKMs()
        BuildMonitors()
        RefreshCamera()
        LoadInfo()
        Return ShowDialog(taa.ui.UI.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub BuildKKMs()
        ' Only active registers are listed. The one whose ID equals the record's KKM becomes
        ' selected. If none matches, SelectedIndex stays -1, and SetData then refuses to save.
        Program.Session.ExecuteReader("select * from [dbo].[Cash] where [kkmIsActive] = 1", _
            New soldaro.services.Session.ReaderCallback(Sub(reader As soldaro.services.Session.ReaderArgs)
                                                          While reader.Read
                                                              Dim kkm As New Cash(reader)
                                                              Me.cmbKKM.Items.Add(kkm)
                                                              If kkm.ID = c_devisiondevice.KKM Then
                                                                  Me.cmbKKM.SelectedItem = kkm
                                                              End If
                                                          End While
                                                      End Sub), 60)
    End Sub
    Private Sub RefreshCamera()
        ' A camera value of 0 or below means no camera is assigned.
        If c_devisiondevice.Camera > 0 Then
            Dim dc As New DevisionCams(c_devisiondevice.Camera, Nothing)
            ' A camera whose Devision is 0 belongs to no department, so the label shows a "free
            ' camera" prefix instead of the department name.
            If dc.Devision > 0 Then
                Dim dd As Devision = DevisionModule.Devisions.Item(dc.Devision)
                lnkCamera.Text = String.Format("{0} / {1} / {2} ({3})", _
                   dd.Name, dc.Group, dc.Title, dc.ID)
            Else
                lnkCamera.Text = String.Format("Свободная камера / {0} / {1} ({2})", _
                   dc.Group, dc.Title, dc.ID)
            End If
        Else
            lnkCamera.Text = "Не указана"
        End If
    End Sub
    Private Sub BuildMonitors()
        ' The query lists monitors that no device uses, plus this device's current monitor. A
        ' monitor held by another workstation is therefore never offered.
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from [dbo].[Monitors] where [monID] not in (select [devMonitor] from [dbo].[DevisionDevices]) or monID = " & c_devisiondevice.Monitor & " order by [monTitle]", False, Nothing)
        Dim m As Monitors
        While reader.Read
            m = New Monitors(reader)
            Me.cmbMonitor.Items.Add(m)
            If m.ID = c_devisiondevice.Monitor Then
                Me.cmbMonitor.SelectedItem = m
            End If
        End While

        ' This ExecuteReader overload returns the reader to the caller, so it is closed here once
        ' the combo is filled.
        reader.Close()
        ' If the current monitor was not found, the first entry is selected. SetData stores index
        ' 0 as monitor 0.
        If Me.cmbMonitor.SelectedIndex = -1 Then
            Me.cmbMonitor.SelectedIndex = 0
        End If
    End Sub
    Private Sub RefreshScales()
        If c_devisiondevice.Scales <> "" Then
            Me.lnkScales.Text = c_devisiondevice.Scales
        Else
            Me.lnkScales.Text = "Не используются"
        End If
    End Sub
    Private Sub LoadInfo()
        With c_devisiondevice
            Me.txtClient.Text = .ID
            Me.txtName.Text = .Name
            Me.RefreshScales()
            ' For a record that already exists, the network name is locked because it is the
            ' record's ID.
            If Not (.IsNew) Then Me.txtClient.ReadOnly = True
            Me.RefreshDevision()
            Me.RefreshPrinter()
            RefreshEquaringContract()
            RefreshEquaringTerminal()

        End With
    End Sub
    Private Sub RefreshDevision()
        If c_devisiondevice.Devision > 0 Then
            Dim d As New Devision(c_devisiondevice.Devision)
            Dim wh As New Warehouse(d.Warehouse, Nothing)
            Me.lnkDevision.Text = wh.Name & " / " & d.Name
        Else
            Me.lnkDevision.Text = "Не указан..."
        End If
    End Sub
    Private Sub RefreshEquaringContract()
        ' With no contract (0), the label keeps whatever text it already has.
        If c_devisiondevice.EquaringCont > 0 Then
            Dim eqcont As Contract = New Contract(c_devisiondevice.EquaringCont, Nothing)
            Dim eqclient As Client = New Client(eqcont.Client, Nothing)
            Me.lnkEq.Text = eqcont.Title & " от " & eqcont.Date.ToShortDateString & " / " & eqclient.Name
            ' A Date compared with Nothing is compared with Date.MinValue, so an unset end date
            ' never counts as expired. An expired contract is marked on the label, and otherwise
            ' any earlier mark is cleared.
            If eqcont.EndDate <> Nothing AndAlso eqcont.EndDate < Now Then
                Me.errprov.SetError(Me.lnkEq, "Просроченный договор эквайринга")
            Else
                Me.errprov.SetError(Me.lnkEq, "")
            End If
        End If
    End Sub
    Private Sub lnkEq_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEq.LinkClicked
        Dim frmSelCont As New frmEquaringContracts
        Dim eq As Contract = frmSelCont.SelectContract
        If Not (eq Is Nothing) Then
            c_devisiondevice.EquaringCont = eq.ID
            RefreshEquaringContract()
        End If
    End Sub
    Private Sub RefreshEquaringTerminal()
        ' An empty Equaring path means no terminal is chosen. Otherwise the label shows the stored
        ' display name with the path in brackets.
        If c_devisiondevice.Equaring = "" Then
            lnkTerminal.Text = "Не указан"
        Else
            lnkTerminal.Text = c_devisiondevice.EquaringName & " (" & c_devisiondevice.Equaring & ")"
        End If
    End Sub
    Private Sub lnkTerminal_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTerminal.LinkClicked

        ' The picker offers Agent entry points. The entry's Path is stored as the terminal key.
        ' The display name joins the parent and entry names, for example "Server1 / Term2".
        Dim dt As soldaro.device.client.Servers.Server.EntryPoint = (New soldaro.device.client.DeviceSelect).SelectDevice(soldaro.device.client.Servers.Server.EntryPoint.PointMode.Agent)
        If Not (dt Is Nothing) Then
            c_devisiondevice.Equaring = dt.Path
            c_devisiondevice.EquaringName = dt.Parent.Name & " / " & dt.Name
            RefreshEquaringTerminal()
        End If
    End Sub
    ''' <summary>
    ''' Copies the form into the record only after all checks pass. On failure the record is left
    ''' untouched and False is returned.
    ''' </summary>
    Private Function SetData() As Boolean
        ' All checks run, so every missing field is flagged at once.
        Dim hasError As Boolean = False
        Me.errprov.Clear()
        ' Both text fields need at least 3 characters, so a 2-character name such as "PC" is
        ' rejected.
        If Me.txtClient.TextLength < 3 Then
            errprov.SetError(Me.txtClient, "Укажите сетевое имя компьютера")
            hasError = True
        End If
        If Me.txtName.TextLength < 3 Then
            errprov.SetError(Me.txtName, "Укажите наименование рабочего места")
            hasError = True
        End If

        If Me.cmbKKM.SelectedIndex < 0 Then
            errprov.SetError(Me.cmbKKM, "Укажите ККМ, которая используется для расчетов в отделе")
            hasError = True
        End If

        If hasError Then
            Return False
        Else
            With c_devisiondevice
                .ID = txtClient.Text
                .Name = txtName.Text
                ' The ticket printer is cleared on every save.
                .TicketPrinter = ""
                If Me.cmbMonitor.SelectedIndex = 0 Then
                    .Monitor = 0
                Else
                    .Monitor = cmbMonitor.SelectedItem.ID
                End If
                ' The cast is safe here because the check above guarantees an item is selected.
                Dim c As Cash = CType(cmbKKM.SelectedItem, Cash)
                .KKM = c.ID
            End With
            Return True
        End If
    End Function
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If SetData() Then
            ' If Save fails, the dialog stays open with the user's input intact.
            If c_devisiondevice.Save(Nothing) Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Raised by the record after a new one is created, so the name box ends up locked just as it
    ''' is for an existing record.
    ''' </summary>
    Private Sub c_devisiondevice_Created(ByVal sender As Object) Handles c_devisiondevice.Created
        Me.txtClient.ReadOnly = True
    End Sub
    Private Sub lnkDevision_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDevision.LinkClicked
        Dim frmDev As New frmDevisionSelect
        ' Only active departments are offered. Cancelling leaves the current department unchanged.
        Dim d As Devision = frmDev.SelectDevision("otdActive = 1")
        If Not (d Is Nothing) Then
            Me.c_devisiondevice.Devision = d.ID
            RefreshDevision()
        End If
    End Sub
    Private Sub lnkScales_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkScales.LinkClicked

        Dim pth As String = (New soldaro.device.client.DeviceSelect).SelectPath(soldaro.device.client.Servers.Server.EntryPoint.PointMode.Scale)
        ' Unlike the camera, department and terminal pickers, cancelling here (Nothing) clears the
        ' scales path.
        If pth Is Nothing Then
            c_devisiondevice.Scales = ""
        Else
            c_devisiondevice.Scales = pth
        End If
        Me.RefreshScales()
    End Sub
    Private Sub RefreshPrinter()
        If c_devisiondevice.Printer = "" Then
            Me.lblPrinter.Text = "Не используется"
        Else
            Me.lblPrinter.Text = c_devisiondevice.Printer
        End If
    End Sub
    Private Sub lblPrinter_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblPrinter.LinkClicked
        Dim pth As String = (New soldaro.device.client.DeviceSelect).SelectPath(soldaro.device.client.Servers.Server.EntryPoint.PointMode.Printer)
        ' As with scales, a cancelled printer pick clears the stored path rather than keeping it.
        If pth Is Nothing Then
            c_devisiondevice.Printer = ""
        Else
            c_devisiondevice.Printer = pth
        End If
        Me.RefreshPrinter()
    End Sub

    Private Sub lnkCamera_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCamera.LinkClicked
        ' A cancelled camera pick returns Nothing and leaves the current camera unchanged.
        Dim new_c As DevisionCams = (New frmCamSelect).SelectCam("")
        If Not (new_c Is Nothing) Then
            With c_devisiondevice
                .Camera = new_c.ID
                RefreshCamera()
            End With
        End If
    End Sub

End Class
