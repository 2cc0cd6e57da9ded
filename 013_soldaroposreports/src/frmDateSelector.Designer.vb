<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDateSelector
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.calBegin = New System.Windows.Forms.DateTimePicker
        Me.calEnd = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(304, 69)
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.Text = "OK"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(223, 69)
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.Text = "Отмена"
        Me.calBegin.Location = New System.Drawing.Point(62, 26)
        Me.calBegin.Size = New System.Drawing.Size(146, 21)
        Me.calEnd.Location = New System.Drawing.Point(233, 26)
        Me.calEnd.Size = New System.Drawing.Size(146, 21)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 29)
        Me.Label1.Text = "Период:"
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(391, 104)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.calEnd, Me.calBegin, Me.btnCancel, Me.btnOK})
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Период"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
