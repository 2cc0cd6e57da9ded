<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNaryadInvoiceDamages
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.picImage = New System.Windows.Forms.PictureBox()
        Me.components = New System.ComponentModel.Container()
        Me.ctxPoint = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btn1X = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn2X = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn3x = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn4x = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn5x = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolPrimary.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxPoint.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(883, 25)
        Me.toolPrimary.TabIndex = 0
        Me.toolPrimary.Text = "ToolStrip1"
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(57, 22)
        Me.btnClose.Text = "Закрыть"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'picImage
        '
        Me.picImage.BackColor = System.Drawing.Color.White
        Me.picImage.Location = New System.Drawing.Point(6, 31)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(877, 465)
        Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImage.TabIndex = 1
        Me.picImage.TabStop = False
        '
        'ctxPoint
        '
        Me.ctxPoint.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn1X, Me.btn2X, Me.btn3x, Me.btn4x, Me.btn5x})
        Me.ctxPoint.Name = "ctxPoint"
        Me.ctxPoint.Size = New System.Drawing.Size(153, 136)
        '
        'btn1X
        '
        Me.btn1X.Name = "btn1X"
        Me.btn1X.Size = New System.Drawing.Size(152, 22)
        Me.btn1X.Tag = "1"
        Me.btn1X.Text = "1x"
        '
        'btn2X
        '
        Me.btn2X.Name = "btn2X"
        Me.btn2X.Size = New System.Drawing.Size(152, 22)
        Me.btn2X.Tag = "2"
        Me.btn2X.Text = "2x"
        '
        'btn3x
        '
        Me.btn3x.Name = "btn3x"
        Me.btn3x.Size = New System.Drawing.Size(152, 22)
        Me.btn3x.Tag = "3"
        Me.btn3x.Text = "3x"
        '
        'btn4x
        '
        Me.btn4x.Name = "btn4x"
        Me.btn4x.Size = New System.Drawing.Size(152, 22)
        Me.btn4x.Tag = "4"
        Me.btn4x.Text = "4x"
        '
        'btn5x
        '
        Me.btn5x.Name = "btn5x"
        Me.btn5x.Size = New System.Drawing.Size(152, 22)
        Me.btn5x.Tag = "5"
        Me.btn5x.Text = "5x"
        '
        'frmNaryadInvoiceDamages
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(889, 501)
        Me.ControlBox = False
        Me.Controls.Add(Me.picImage)
        Me.Controls.Add(Me.toolPrimary)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmNaryadInvoiceDamages"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Повреждения внешних элементов"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxPoint.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents toolPrimary As ToolStrip
    Friend WithEvents btnClose As ToolStripButton
    Friend WithEvents picImage As PictureBox
    Friend WithEvents ctxPoint As ContextMenuStrip
    Friend WithEvents btn1X As ToolStripMenuItem
    Friend WithEvents btn2X As ToolStripMenuItem
    Friend WithEvents btn3x As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btn4x As ToolStripMenuItem
    Friend WithEvents btn5x As ToolStripMenuItem
End Class
