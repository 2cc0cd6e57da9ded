''' <summary>
''' Editor control that shows one MailSettings in text boxes, number fields and check boxes, and
''' writes each change straight back into it. SetSettings or SetRoot supplies the settings and calls
''' LoadData to fill the controls. Each change handler copies one control's value into the matching
''' property, so the XML changes on every keystroke. The c_loading flag keeps LoadData's own
''' assignments from being written back.
''' </summary>
Public Class ctrlMailSettings

  Private c_settings As MailSettings
  ''' <summary>
  ''' Starts True, so change events raised before any settings are loaded are ignored.
  ''' </summary>
  Private c_loading As Boolean = True
  Public Sub SetSettings(ByVal ms As MailSettings)
    c_settings = ms
    LoadData()
  End Sub
  ''' <summary>
  ''' Wraps the element in a fresh MailSettings, so edits go directly into that XML element.
  ''' </summary>
  Public Sub SetRoot(ByVal el As Xml.XmlElement)
    c_settings = New MailSettings(el)
    LoadData()
  End Sub

  Private Sub LoadData()
    ' With no settings, the controls keep whatever they showed before.
    If (c_settings Is Nothing) Then
      Return
    End If
    ' Set before the controls are filled, because each assignment raises a change event whose
    ' handler must skip writing. If an assignment throws, the flag stays True and later edits are
    ' ignored.
    c_loading = True
    With c_settings
      txtMail.Text = .Address
      txtMailName.Text = .Name
      txtPassword.Text = .Password
      txtSMTP.Text = .SMTP
      ' SMTPPort converts the stored text, for example "465" becomes 465.
      numSMTP.Value = .SMTPPort
      chkSSL.Checked = .SMTPSSL
      txtIMAP.Text = .IMAP
      numIMAP.Value = .IMAPPort
      chkIMAPSSL.Checked = .IMAPSSL
      txtSign.Text = .Sign
    End With
    c_loading = False
  End Sub

  Private Sub txtMail_TextChanged(sender As Object, e As EventArgs) Handles txtMail.TextChanged
    ' Skips the write while LoadData is filling the controls.
    If c_loading Then Return
    c_settings.Address = txtMail.Text
  End Sub

  Private Sub txtMailName_TextChanged(sender As Object, e As EventArgs) Handles txtMailName.TextChanged
    If c_loading Then Return
    c_settings.Name = txtMailName.Text
  End Sub

  Private Sub txtPassword_TextChanged(sender As Object, e As EventArgs) Handles txtPassword.TextChanged
    If c_loading Then Return
    c_settings.Password = txtPassword.Text
  End Sub

  Private Sub txtSMTP_TextChanged(sender As Object, e As EventArgs) Handles txtSMTP.TextChanged
    If c_loading Then Return
    c_settings.SMTP = txtSMTP.Text
  End Sub

  Private Sub numSMTP_ValueChanged(sender As Object, e As EventArgs) Handles numSMTP.ValueChanged
    If c_loading Then Return
    c_settings.SMTPPort = numSMTP.Value
  End Sub

  Private Sub chkSSL_CheckedChanged(sender As Object, e As EventArgs) Handles chkSSL.CheckedChanged
    If c_loading Then Return
    c_settings.SMTPSSL = chkSSL.Checked
  End Sub

  Private Sub txtIMAP_TextChanged(sender As Object, e As EventArgs) Handles txtIMAP.TextChanged
    If c_loading Then Return
    c_settings.IMAP = txtIMAP.Text
  End Sub

  Private Sub numIMAP_ValueChanged(sender As Object, e As EventArgs) Handles numIMAP.ValueChanged
    If c_loading Then Return
    c_settings.IMAPPort = numIMAP.Value
  End Sub

  Private Sub chkIMAPSSL_CheckedChanged(sender As Object, e As EventArgs) Handles chkIMAPSSL.CheckedChanged
    If c_loading Then Return
    c_settings.IMAPSSL = chkIMAPSSL.Checked
  End Sub

  Private Sub txtSign_TextChanged(sender As Object, e As EventArgs) Handles txtSign.TextChanged
    If c_loading Then Return
    c_settings.Sign = txtSign.Text
  End Sub
End Class
