Imports System.Configuration
Imports soldaro.device.client

''' <summary>Chooses the label printer (appSettings LabelPrinter, which Printing's labels go to).</summary>
Public Class frmSettings

    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' When the setting is absent, "label" is shown as the printer.
        lblPrinter.Text = If(ConfigurationManager.AppSettings("LabelPrinter"), "label")
    End Sub

    Private Sub lnkPrinter_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPrinter.LinkClicked
        Dim path As String
        Using f As New DeviceSelect
            ' SelectPath gives Nothing on cancel, and the configuration is then left untouched.
            path = f.SelectPath(Servers.Server.EntryPoint.PointMode.Printer)
        End Using
        If path Is Nothing Then Exit Sub
        Dim cfg = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        ' Removing before adding replaces the key, so it cannot end up added twice.
        cfg.AppSettings.Settings.Remove("LabelPrinter")
        cfg.AppSettings.Settings.Add("LabelPrinter", path)
        cfg.Save(ConfigurationSaveMode.Modified)
        ' Refreshing the section makes later AppSettings reads in this process see the new path.
        ConfigurationManager.RefreshSection("appSettings")
        lblPrinter.Text = path
    End Sub

    Private Sub lnkClose_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkClose.LinkClicked
        Close()
    End Sub
End Class
