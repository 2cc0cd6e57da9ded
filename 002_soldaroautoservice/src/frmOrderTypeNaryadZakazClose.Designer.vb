<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmOrderTypeNaryadZakazClose
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnNaryad = New System.Windows.Forms.Button()
        Me.grdItems = New System.Windows.Forms.DataGridView()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblInfo.SetBounds(12, 9, 520, 32)
        Me.btnNaryad.SetBounds(540, 9, 148, 25)
        Me.btnNaryad.Text = "Открыть заказ-наряд"
        Me.btnNaryad.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.grdItems.SetBounds(12, 48, 676, 336)
        Me.grdItems.ReadOnly = True
        Me.grdItems.AllowUserToAddRows = False
        Me.grdItems.RowHeadersVisible = False
        Me.grdItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdItems.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.lblTotal.SetBounds(12, 392, 676, 20)
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotal.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ClientSize = New System.Drawing.Size(700, 420)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblInfo, Me.btnNaryad, Me.grdItems, Me.lblTotal})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Реализация по заказ-наряду"
    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnNaryad As System.Windows.Forms.Button
    Friend WithEvents grdItems As System.Windows.Forms.DataGridView
    Friend WithEvents lblTotal As System.Windows.Forms.Label
End Class
