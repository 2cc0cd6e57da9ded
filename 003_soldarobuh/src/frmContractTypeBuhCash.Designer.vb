<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmContractTypeBuhCash
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lnkRS = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.btnSave})
        Me.btnClose.Text = "Закрыть"
        Me.btnSave.Text = "Сохранить"
        Me.Label1.Text = "Название:"
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.AutoSize = True
        Me.txtName.Location = New System.Drawing.Point(120, 37)
        Me.txtName.Size = New System.Drawing.Size(300, 20)
        Me.Label2.Text = "Счет фирмы:"
        Me.Label2.Location = New System.Drawing.Point(12, 70)
        Me.Label2.AutoSize = True
        Me.lnkRS.Location = New System.Drawing.Point(120, 70)
        Me.lnkRS.Size = New System.Drawing.Size(300, 20)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.toolPrimary, Me.Label1, Me.txtName, Me.Label2, Me.lnkRS})
        Me.ClientSize = New System.Drawing.Size(440, 105)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Договор"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lnkRS As System.Windows.Forms.LinkLabel
End Class
