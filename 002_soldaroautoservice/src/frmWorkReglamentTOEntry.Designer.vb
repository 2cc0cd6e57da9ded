<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWorkReglamentTOEntry
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lblCode = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.numTime = New System.Windows.Forms.NumericUpDown()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.numCount = New System.Windows.Forms.NumericUpDown()
        Me.lblMonths = New System.Windows.Forms.Label()
        Me.numMonths = New System.Windows.Forms.NumericUpDown()
        Me.chkOptional = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblCode.SetBounds(12, 12, 110, 16)
        Me.lblCode.Text = "Код:"
        Me.txtCode.SetBounds(130, 9, 262, 22)
        Me.txtCode.MaxLength = 50
        Me.lblTitle.SetBounds(12, 40, 110, 16)
        Me.lblTitle.Text = "Наименование:"
        Me.txtTitle.SetBounds(130, 37, 262, 22)
        Me.txtTitle.MaxLength = 250
        Me.lblTime.SetBounds(12, 68, 110, 16)
        Me.lblTime.Text = "Трудоемкость:"
        Me.numTime.SetBounds(130, 65, 80, 22)
        Me.numTime.DecimalPlaces = 2
        Me.numTime.Maximum = 1000
        Me.lblCount.SetBounds(220, 68, 90, 16)
        Me.lblCount.Text = "Количество:"
        Me.numCount.SetBounds(312, 65, 80, 22)
        Me.numCount.DecimalPlaces = 2
        Me.numCount.Maximum = 1000
        Me.lblMonths.SetBounds(12, 96, 110, 16)
        Me.lblMonths.Text = "Интервал, мес.:"
        Me.numMonths.SetBounds(130, 93, 80, 22)
        Me.numMonths.Maximum = 240
        Me.chkOptional.SetBounds(130, 122, 262, 20)
        Me.chkOptional.Text = "Необязательная работа"
        Me.btnOK.SetBounds(236, 162, 75, 25)
        Me.btnOK.Text = "OK"
        Me.btnCancel.SetBounds(317, 162, 75, 25)
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCode, Me.txtCode, Me.lblTitle, Me.txtTitle, Me.lblTime, Me.numTime, Me.lblCount, Me.numCount, Me.lblMonths, Me.numMonths, Me.chkOptional, Me.btnOK, Me.btnCancel})
        Me.ClientSize = New System.Drawing.Size(404, 200)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Работа регламента"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
    End Sub
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents numTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents numCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMonths As System.Windows.Forms.Label
    Friend WithEvents numMonths As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkOptional As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
