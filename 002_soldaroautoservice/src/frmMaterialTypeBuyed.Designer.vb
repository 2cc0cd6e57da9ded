<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMaterialTypeBuyed
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblArt = New System.Windows.Forms.Label()
        Me.txtArt = New System.Windows.Forms.TextBox()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.numPrice = New System.Windows.Forms.NumericUpDown()
        Me.lblSale = New System.Windows.Forms.Label()
        Me.numSale = New System.Windows.Forms.NumericUpDown()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.numCount = New System.Windows.Forms.NumericUpDown()
        Me.lblEd = New System.Windows.Forms.Label()
        Me.cmbEd = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblName.SetBounds(12, 12, 110, 16)
        Me.lblName.Text = "Наименование:"
        Me.txtName.SetBounds(130, 9, 282, 22)
        Me.txtName.MaxLength = 100
        Me.lblArt.SetBounds(12, 40, 110, 16)
        Me.lblArt.Text = "Артикул:"
        Me.txtArt.SetBounds(130, 37, 160, 22)
        Me.txtArt.MaxLength = 50
        Me.lblPrice.SetBounds(12, 68, 110, 16)
        Me.lblPrice.Text = "Закупка:"
        Me.numPrice.SetBounds(130, 65, 100, 22)
        Me.numPrice.DecimalPlaces = 2
        Me.numPrice.Maximum = 10000000
        Me.lblSale.SetBounds(240, 68, 70, 16)
        Me.lblSale.Text = "Продажа:"
        Me.numSale.SetBounds(312, 65, 100, 22)
        Me.numSale.DecimalPlaces = 2
        Me.numSale.Maximum = 10000000
        Me.lblCount.SetBounds(12, 96, 110, 16)
        Me.lblCount.Text = "Количество:"
        Me.numCount.SetBounds(130, 93, 100, 22)
        Me.numCount.DecimalPlaces = 2
        Me.numCount.Maximum = 100000
        Me.lblEd.SetBounds(240, 96, 70, 16)
        Me.lblEd.Text = "Ед. изм.:"
        Me.cmbEd.SetBounds(312, 93, 100, 22)
        Me.cmbEd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.btnOK.SetBounds(256, 162, 75, 25)
        Me.btnOK.Text = "OK"
        Me.btnCancel.SetBounds(337, 162, 75, 25)
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblName, Me.txtName, Me.lblArt, Me.txtArt, Me.lblPrice, Me.numPrice, Me.lblSale, Me.numSale, Me.lblCount, Me.numCount, Me.lblEd, Me.cmbEd, Me.btnOK, Me.btnCancel})
        Me.ClientSize = New System.Drawing.Size(424, 200)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Покупные материалы"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblArt As System.Windows.Forms.Label
    Friend WithEvents txtArt As System.Windows.Forms.TextBox
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents numPrice As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSale As System.Windows.Forms.Label
    Friend WithEvents numSale As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents numCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblEd As System.Windows.Forms.Label
    Friend WithEvents cmbEd As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
