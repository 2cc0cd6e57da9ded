<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmConnectionRecovery
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblAttempt = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMessage.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblMessage.Size = New System.Drawing.Size(380, 50)
        Me.lblMessage.Text = "Соединение с сервером потеряно"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAttempt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAttempt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ClientSize = New System.Drawing.Size(380, 90)
        Me.Controls.Add(Me.lblAttempt)
        Me.Controls.Add(Me.lblMessage)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmConnectionRecovery"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Восстановление соединения"
        Me.TopMost = True
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblAttempt As System.Windows.Forms.Label
End Class
