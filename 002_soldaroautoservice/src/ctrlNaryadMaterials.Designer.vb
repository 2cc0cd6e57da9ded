<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctrlNaryadMaterials
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponent()
        Me.grdItems = New System.Windows.Forms.DataGridView()
        Me.grdItems.SetBounds(0, 0, 600, 300)
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.ReadOnly = True
        Me.grdItems.AllowUserToAddRows = False
        Me.grdItems.RowHeadersVisible = False
        Me.grdItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems})
        Me.ClientSize = New System.Drawing.Size(600, 300)
    End Sub
    Friend WithEvents grdItems As System.Windows.Forms.DataGridView
End Class
