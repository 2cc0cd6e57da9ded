<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWorkNaryadOrdering
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.lblPosition = New System.Windows.Forms.Label()
        Me.numPosition = New System.Windows.Forms.NumericUpDown()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblTitle.SetBounds(12, 12, 100, 16)
        Me.lblTitle.Text = "Наименование:"
        Me.txtTitle.SetBounds(120, 9, 252, 22)
        Me.txtTitle.MaxLength = 200
        Me.lblPosition.SetBounds(12, 42, 100, 16)
        Me.lblPosition.Text = "Порядок:"
        Me.numPosition.SetBounds(120, 40, 80, 22)
        Me.numPosition.Maximum = 1000
        Me.btnOK.SetBounds(216, 74, 75, 25)
        Me.btnOK.Text = "OK"
        Me.btnCancel.SetBounds(297, 74, 75, 25)
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.txtTitle, Me.lblPosition, Me.numPosition, Me.btnOK, Me.btnCancel})
        Me.ClientSize = New System.Drawing.Size(384, 110)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Этап работ"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblPosition As System.Windows.Forms.Label
    Friend WithEvents numPosition As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
