' Keeps this workstation's device record and its division in module-level state, resolved lazily
' the first time CurrentDevice is read. Detection finds the device by the lowercased computer
' name, loads its division, registers mail senders, sets the main window caption, and raises an
' initialised or unsupported event. SwitchDevision lets the user pick another division, saves it
' on the device and reruns the same refresh.
Imports System.Data.SqlClient
Imports soldaro.services
Public Module DevisionServices
  Private devdevice As DevisionDevice
  Private dev As Devision

  Public ReadOnly Property CurrentDevision() As Devision
    Get
      Return dev
    End Get
  End Property

  Public ReadOnly Property CurrentDevice() As DevisionDevice
    Get
      ' Detection runs only while no device is held, so a failed detection is retried, and the
      ' unsupported event raised again, on each read.
      If devdevice Is Nothing Then
        devdevice = DetectDevision()
        If Not devdevice Is Nothing Then
          GlobalEvents.OnCurrentDeviceInitialised()
        Else
          GlobalEvents.OnCurrentDeviceUnsupported()
        End If
      End If
      Return devdevice
    End Get
  End Property
  Public Sub SwitchDevision()
    Dim dvs As New frmDevisionSelect
    Dim ndev = dvs.SelectDevision(Nothing)
    If ndev Is Nothing Then Return
    dev = ndev
    CurrentDevice.Devision = dev.ID
    If CurrentDevice.Save(Nothing) Then
      RefreshDevisionInfo()
    End If
  End Sub
  Private Sub RefreshDevisionInfo()
    Dim wh As New Warehouse(dev.Warehouse, Nothing)
    ' A sender is added only when data/mail/address has non-empty text and no default sender has
    ' the same login, so repeated refreshes add no duplicates.
    If Not dev.Ex("data")("mail") Is Nothing AndAlso Not dev.Ex("data")("mail")("address") Is Nothing AndAlso dev.Ex("data")("mail")("address").InnerText <> "" Then
      Dim ms As New MailSettings(dev.Ex("data")("mail"))
      If Not MailSettings.DefaultSenderExists(ms.Login) Then
        MailSettings.DefaultSenders.Add(ms)
      End If
    End If
    If Not wh.Ex("data")("mail") Is Nothing AndAlso Not wh.Ex("data")("mail")("address") Is Nothing AndAlso wh.Ex("data")("mail")("address").InnerText <> "" Then
      Dim ms As New MailSettings(wh.Ex("data")("mail"))
      If Not MailSettings.DefaultSenderExists(ms.Login) Then
        MailSettings.DefaultSenders.Add(ms)
      End If
    End If
    ' The caption reads "<b>manager</b> / warehouse short name / division name".
    soldaro.pos.Program.PrimaryWindow.lblUserName.Caption = "<b>" + soldaro.pos.ManagersService.CurrentManager.Name + "</b> / " + wh.ShotName + " / " + dev.Name
    wh = Nothing
  End Sub
  Private Function DetectDevision() As DevisionDevice
    Dim cname = soldaro.pos.GlobalAutentification.CompName()
    If cname = "" Then
      lordetra.ui.UI.Warning(cname + " не найден", Nothing)
      Return Nothing
    End If
    Dim r As DevisionDevice = Nothing
    cname = cname.ToLower
    Try
      r = New DevisionDevice(cname)
    Catch ex As Exception
      If Program.Session.CurrentLogin.Login = "sa" Then
        r = New DevisionDevice("itsme")
      End If
    End Try
    Try
      dev = New Devision(r.Devision)
      RefreshDevisionInfo()
    Catch ex As Exception
      Return Nothing
    End Try
    Return r
  End Function
  Public Function GetEquaringTerminal() As String
    Dim r = CurrentDevice.Equaring
    ' An empty device value falls back to the division's terminal.
    If r = "" Then r = CurrentDevision.EquaringTerminal
    Return r
  End Function
  Public Function GetEquaringContract() As Integer
    Dim r = CurrentDevice.EquaringCont
    ' Zero on the device counts as unset and takes the division's value.
    If r = 0 Then r = CurrentDevision.Equaring
    Return r
  End Function
End Module
