<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMonitorsUpload
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        Me.Label1.Text = "Загрузка файла на сервер..."
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.ProgressBar1.Location = New System.Drawing.Point(10, 34)
        Me.ProgressBar1.Width = 360
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label1)
        Me.ClientSize = New System.Drawing.Size(380, 70)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Загрузка контента"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ControlBox = False
        Me.Name = "frmMonitorsUpload"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
