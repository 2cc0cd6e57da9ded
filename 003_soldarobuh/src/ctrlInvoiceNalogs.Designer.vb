<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctrlInvoiceNalogs
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponent()
        Me.toolEditor = New System.Windows.Forms.ToolStrip()
        Me.btnAdd = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.grdNalogs = New System.Windows.Forms.DataGridView()
        Me.colStavka = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSumm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNalog = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.grdNalogs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.toolEditor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdd, Me.btnDelete})
        Me.toolEditor.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.btnAdd.Text = "Добавить"
        Me.btnDelete.Text = "Удалить"
        Me.colStavka.HeaderText = "Ставка, %"
        Me.colSumm.HeaderText = "Сумма с НДС"
        Me.colNalog.HeaderText = "НДС"
        Me.grdNalogs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colStavka, Me.colSumm, Me.colNalog})
        Me.grdNalogs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdNalogs.AllowUserToAddRows = False
        Me.grdNalogs.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdNalogs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNalogs.RowHeadersVisible = False
        Me.Controls.Add(Me.grdNalogs)
        Me.Controls.Add(Me.toolEditor)
        Me.Size = New System.Drawing.Size(491, 149)
        CType(Me.grdNalogs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents toolEditor As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdNalogs As System.Windows.Forms.DataGridView
    Friend WithEvents colStavka As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSumm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNalog As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
