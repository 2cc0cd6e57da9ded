<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmTradeInDrops
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.grdItems = New System.Windows.Forms.DataGridView()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.numSum = New System.Windows.Forms.NumericUpDown()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grdItems.AllowUserToAddRows = False
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowHeadersVisible = False
        Me.grdItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdItems.Columns.Add("itmDate", "Дата")
        Me.grdItems.Columns.Add("itmDescription", "Описание")
        Me.grdItems.Columns.Add("itmSum", "Сумма")
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Location = New System.Drawing.Point(8, 8)
        Me.grdItems.Size = New System.Drawing.Size(560, 260)
        Me.grdItems.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Location = New System.Drawing.Point(8, 280)
        Me.txtDescription.Size = New System.Drawing.Size(300, 20)
        Me.txtDescription.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.numSum.Name = "numSum"
        Me.numSum.Location = New System.Drawing.Point(316, 280)
        Me.numSum.Size = New System.Drawing.Size(100, 20)
        Me.numSum.DecimalPlaces = 2
        Me.numSum.Maximum = 100000000
        Me.numSum.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Location = New System.Drawing.Point(424, 278)
        Me.btnAdd.Size = New System.Drawing.Size(70, 24)
        Me.btnAdd.Text = "Добавить"
        Me.btnAdd.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Location = New System.Drawing.Point(498, 278)
        Me.btnClose.Size = New System.Drawing.Size(70, 24)
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.ClientSize = New System.Drawing.Size(576, 310)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grdItems, Me.txtDescription, Me.numSum, Me.btnAdd, Me.btnClose})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    End Sub

    Friend WithEvents grdItems As System.Windows.Forms.DataGridView
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents numSum As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
