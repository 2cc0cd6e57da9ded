<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmNormoChasi
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lblWarehouse = New System.Windows.Forms.Label()
        Me.cmbWarehouse = New System.Windows.Forms.ComboBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.grdCosts = New System.Windows.Forms.DataGridView()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblWarehouse.SetBounds(12, 12, 60, 16)
        Me.lblWarehouse.Text = "Склад:"
        Me.cmbWarehouse.SetBounds(76, 9, 220, 22)
        Me.cmbWarehouse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblType.SetBounds(306, 12, 90, 16)
        Me.lblType.Text = "Вид наряда:"
        Me.cmbType.SetBounds(400, 9, 228, 22)
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grdCosts.SetBounds(12, 40, 616, 340)
        Me.grdCosts.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdCosts.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btnSave.SetBounds(528, 388, 100, 25)
        Me.btnSave.Text = "Сохранить"
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.ClientSize = New System.Drawing.Size(640, 420)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblWarehouse, Me.cmbWarehouse, Me.lblType, Me.cmbType, Me.grdCosts, Me.btnSave})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Стоимость нормо-часа"
    End Sub
    Friend WithEvents lblWarehouse As System.Windows.Forms.Label
    Friend WithEvents cmbWarehouse As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents grdCosts As System.Windows.Forms.DataGridView
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
