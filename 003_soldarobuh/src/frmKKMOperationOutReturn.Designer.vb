<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmKKMOperationOutReturn
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.btnAccept = New System.Windows.Forms.ToolStripButton()
        Me.btnUnAccept = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnkOut = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numSum = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        CType(Me.numSum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.btnSave, Me.btnAccept, Me.btnUnAccept})
        Me.btnClose.Text = "Закрыть"
        Me.btnSave.Text = "Сохранить"
        Me.btnAccept.Text = "Провести"
        Me.btnUnAccept.Text = "Снять с проведения"
        Me.Label1.Text = "Расход:"
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.AutoSize = True
        Me.lnkOut.Location = New System.Drawing.Point(120, 40)
        Me.lnkOut.Size = New System.Drawing.Size(360, 20)
        Me.Label2.Text = "Дата:"
        Me.Label2.Location = New System.Drawing.Point(12, 70)
        Me.Label2.AutoSize = True
        Me.calDate.Location = New System.Drawing.Point(120, 67)
        Me.calDate.Size = New System.Drawing.Size(150, 20)
        Me.Label3.Text = "Сумма:"
        Me.Label3.Location = New System.Drawing.Point(12, 100)
        Me.Label3.AutoSize = True
        Me.numSum.Location = New System.Drawing.Point(120, 97)
        Me.numSum.Size = New System.Drawing.Size(150, 20)
        Me.numSum.DecimalPlaces = 2
        Me.numSum.Maximum = New Decimal(1000000000)
        Me.Label4.Text = "Описание:"
        Me.Label4.Location = New System.Drawing.Point(12, 130)
        Me.Label4.AutoSize = True
        Me.txtDescription.Location = New System.Drawing.Point(120, 127)
        Me.txtDescription.Size = New System.Drawing.Size(360, 60)
        Me.txtDescription.Multiline = True
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.toolPrimary, Me.Label1, Me.lnkOut, Me.Label2, Me.calDate, Me.Label3, Me.numSum, Me.Label4, Me.txtDescription})
        Me.ClientSize = New System.Drawing.Size(500, 200)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Возврат по расходам"
        CType(Me.numSum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUnAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lnkOut As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numSum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
End Class
