<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWorkNaryadRecomend
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lblMemo = New System.Windows.Forms.Label()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.lblLevel = New System.Windows.Forms.Label()
        Me.cmbLevel = New System.Windows.Forms.ComboBox()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.numPrice = New System.Windows.Forms.NumericUpDown()
        Me.lblAnswer = New System.Windows.Forms.Label()
        Me.cmbAnswer = New System.Windows.Forms.ComboBox()
        Me.lblNotify = New System.Windows.Forms.Label()
        Me.dtNotify = New System.Windows.Forms.DateTimePicker()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblMemo.SetBounds(12, 12, 110, 16)
        Me.lblMemo.Text = "Рекомендация:"
        Me.txtMemo.SetBounds(130, 9, 282, 80)
        Me.txtMemo.Multiline = True
        Me.txtMemo.MaxLength = 1000
        Me.lblLevel.SetBounds(12, 100, 110, 16)
        Me.lblLevel.Text = "Важность:"
        Me.cmbLevel.SetBounds(130, 97, 180, 22)
        Me.cmbLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblPrice.SetBounds(12, 128, 110, 16)
        Me.lblPrice.Text = "Стоимость:"
        Me.numPrice.SetBounds(130, 125, 120, 22)
        Me.numPrice.DecimalPlaces = 2
        Me.numPrice.Maximum = 10000000
        Me.lblAnswer.SetBounds(12, 156, 110, 16)
        Me.lblAnswer.Text = "Ответ клиента:"
        Me.cmbAnswer.SetBounds(130, 153, 180, 22)
        Me.cmbAnswer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblNotify.SetBounds(12, 184, 110, 16)
        Me.lblNotify.Text = "Напомнить:"
        Me.dtNotify.SetBounds(130, 181, 180, 22)
        Me.dtNotify.ShowCheckBox = True
        Me.btnOK.SetBounds(256, 222, 75, 25)
        Me.btnOK.Text = "OK"
        Me.btnCancel.SetBounds(337, 222, 75, 25)
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblMemo, Me.txtMemo, Me.lblLevel, Me.cmbLevel, Me.lblPrice, Me.numPrice, Me.lblAnswer, Me.cmbAnswer, Me.lblNotify, Me.dtNotify, Me.btnOK, Me.btnCancel})
        Me.ClientSize = New System.Drawing.Size(424, 260)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Рекомендация"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
    End Sub
    Friend WithEvents lblMemo As System.Windows.Forms.Label
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents lblLevel As System.Windows.Forms.Label
    Friend WithEvents cmbLevel As System.Windows.Forms.ComboBox
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents numPrice As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAnswer As System.Windows.Forms.Label
    Friend WithEvents cmbAnswer As System.Windows.Forms.ComboBox
    Friend WithEvents lblNotify As System.Windows.Forms.Label
    Friend WithEvents dtNotify As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
