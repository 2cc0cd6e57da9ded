<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPrinter = New System.Windows.Forms.Label()
        Me.lnkPrinter = New System.Windows.Forms.LinkLabel()
        Me.lnkClose = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Text = "Принтер этикеток:"
        Me.lblPrinter.Location = New System.Drawing.Point(130, 15)
        Me.lblPrinter.Size = New System.Drawing.Size(240, 15)
        Me.lnkPrinter.AutoSize = True
        Me.lnkPrinter.Location = New System.Drawing.Point(130, 40)
        Me.lnkPrinter.Text = "Выбрать..."
        Me.lnkClose.AutoSize = True
        Me.lnkClose.Location = New System.Drawing.Point(310, 75)
        Me.lnkClose.Text = "Закрыть"
        Me.ClientSize = New System.Drawing.Size(384, 100)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.lblPrinter, Me.lnkPrinter, Me.lnkClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Настройка"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPrinter As System.Windows.Forms.Label
    Friend WithEvents lnkPrinter As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkClose As System.Windows.Forms.LinkLabel
End Class
