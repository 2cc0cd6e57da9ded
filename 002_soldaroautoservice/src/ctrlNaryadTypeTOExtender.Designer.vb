<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctrlNaryadTypeTOExtender
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponent()
        Me.lblReglament = New System.Windows.Forms.Label()
        Me.lblTO = New System.Windows.Forms.Label()
        Me.cmbTO = New System.Windows.Forms.ComboBox()
        Me.lblReglament.SetBounds(4, 6, 552, 16)
        Me.lblTO.SetBounds(4, 32, 120, 16)
        Me.lblTO.Text = "Регламентное ТО:"
        Me.cmbTO.SetBounds(130, 29, 426, 22)
        Me.cmbTO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblReglament, Me.lblTO, Me.cmbTO})
        Me.ClientSize = New System.Drawing.Size(560, 80)
    End Sub
    Friend WithEvents lblReglament As System.Windows.Forms.Label
    Friend WithEvents lblTO As System.Windows.Forms.Label
    Friend WithEvents cmbTO As System.Windows.Forms.ComboBox
End Class
