<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BonusCardControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnkSwitch = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lblBalances = New DevExpress.XtraEditors.LabelControl()
        Me.ctxCard = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnDropCard = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxCard.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Карта:"
        '
        'lnkSwitch
        '
        Me.lnkSwitch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkSwitch.Location = New System.Drawing.Point(49, 4)
        Me.lnkSwitch.Name = "lnkSwitch"
        Me.lnkSwitch.Size = New System.Drawing.Size(102, 13)
        Me.lnkSwitch.TabIndex = 1
        Me.lnkSwitch.Text = "без бонусной карты"
        '
        'lblBalances
        '
        Me.lblBalances.AllowHtmlString = True
        Me.lblBalances.Location = New System.Drawing.Point(159, 4)
        Me.lblBalances.Name = "lblBalances"
        Me.lblBalances.Size = New System.Drawing.Size(53, 13)
        Me.lblBalances.TabIndex = 2
        Me.lblBalances.Text = "нет карты"
        '
        'ctxCard
        '
        Me.ctxCard.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDropCard})
        Me.ctxCard.Name = "ctxCard"
        Me.ctxCard.Size = New System.Drawing.Size(215, 26)
        '
        'btnDropCard
        '
        Me.btnDropCard.Name = "btnDropCard"
        Me.btnDropCard.Size = New System.Drawing.Size(214, 22)
        Me.btnDropCard.Text = "Отвязать бонусную карту"
        '
        'BonusCardControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.lblBalances)
        Me.Controls.Add(Me.lnkSwitch)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "BonusCardControl"
        Me.Size = New System.Drawing.Size(215, 20)
        Me.ctxCard.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lnkSwitch As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lblBalances As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ctxCard As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnDropCard As System.Windows.Forms.ToolStripMenuItem


End Class
