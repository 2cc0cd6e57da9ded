<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmQuickImagePreview
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.picImage = New System.Windows.Forms.PictureBox()
        Me.picImage.SetBounds(0, 0, 800, 600)
        Me.picImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.picImage})
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Просмотр"
    End Sub
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
End Class
