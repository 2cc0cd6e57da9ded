<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLogon
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.ctrlUsers1 = New soldaro.pos.ctrlUsers()
        Me.ctlPassword1 = New soldaro.pos.ctlPassword()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.ctrlUsers1.Location = New System.Drawing.Point(0, 20)
        Me.ctrlUsers1.Name = "ctrlUsers1"
        Me.ctrlUsers1.Size = New System.Drawing.Size(627, 163)
        Me.ctlPassword1.Location = New System.Drawing.Point(112, 32)
        Me.ctlPassword1.Name = "ctlPassword1"
        Me.ctlPassword1.Size = New System.Drawing.Size(402, 138)
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(12, 190)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(603, 40)
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(54, 111, 181)
        Me.ClientSize = New System.Drawing.Size(627, 240)
        Me.Controls.Add(Me.ctrlUsers1)
        Me.Controls.Add(Me.ctlPassword1)
        Me.Controls.Add(Me.lblStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmLogon"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Вход в систему"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents ctrlUsers1 As soldaro.pos.ctrlUsers
    Friend WithEvents ctlPassword1 As soldaro.pos.ctlPassword
    Friend WithEvents lblStatus As System.Windows.Forms.Label
End Class
