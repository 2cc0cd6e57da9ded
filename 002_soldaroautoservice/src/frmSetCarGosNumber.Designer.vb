<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSetCarGosNumber
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lblCar = New System.Windows.Forms.Label()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblCar.SetBounds(12, 12, 300, 16)
        Me.lblCar.Text = ""
        Me.lblNumber.SetBounds(12, 42, 100, 16)
        Me.lblNumber.Text = "Гос. номер:"
        Me.txtNumber.SetBounds(120, 39, 192, 22)
        Me.txtNumber.MaxLength = 20
        Me.txtNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.btnOK.SetBounds(156, 74, 75, 25)
        Me.btnOK.Text = "OK"
        Me.btnCancel.SetBounds(237, 74, 75, 25)
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCar, Me.lblNumber, Me.txtNumber, Me.btnOK, Me.btnCancel})
        Me.ClientSize = New System.Drawing.Size(324, 110)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Гос. номер автомобиля"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
    End Sub
    Friend WithEvents lblCar As System.Windows.Forms.Label
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
