<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCards
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.CardSelect1 = New soldaro.pos.CardSelect()
        Me.pnlSearch = New System.Windows.Forms.FlowLayoutPanel()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.CardSelect1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CardSelect1.Name = "CardSelect1"
        Me.pnlSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSearch.Height = 30
        Me.pnlSearch.Name = "pnlSearch"
        Me.txtSearch.Width = 300
        Me.txtSearch.Name = "txtSearch"
        Me.btnSearch.Text = "Найти"
        Me.btnSearch.Name = "btnSearch"
        Me.pnlSearch.Controls.Add(Me.btnSearch)
        Me.pnlSearch.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.CardSelect1)
        Me.Controls.Add(Me.pnlSearch)
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Бонусные карты клиентов"
        Me.Name = "frmCards"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents CardSelect1 As soldaro.pos.CardSelect
    Friend WithEvents pnlSearch As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
End Class
