<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompleteErrors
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
        Me.lstProblems = New DevExpress.XtraEditors.ListBoxControl()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lnkCopy = New DevExpress.XtraEditors.HyperlinkLabelControl()
        CType(Me.lstProblems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstProblems
        '
        Me.lstProblems.AllowHtmlDraw = DevExpress.Utils.DefaultBoolean.[True]
        Me.lstProblems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstProblems.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstProblems.ItemAutoHeight = True
        Me.lstProblems.Location = New System.Drawing.Point(12, 12)
        Me.lstProblems.Name = "lstProblems"
        Me.lstProblems.Padding = New System.Windows.Forms.Padding(3)
        Me.lstProblems.Size = New System.Drawing.Size(630, 342)
        Me.lstProblems.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Location = New System.Drawing.Point(567, 364)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lnkCopy
        '
        Me.lnkCopy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkCopy.Location = New System.Drawing.Point(13, 367)
        Me.lnkCopy.Name = "lnkCopy"
        Me.lnkCopy.Size = New System.Drawing.Size(61, 13)
        Me.lnkCopy.TabIndex = 3
        Me.lnkCopy.Text = "Копировать"
        '
        'frmCompleteErrors
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(654, 399)
        Me.ControlBox = False
        Me.Controls.Add(Me.lnkCopy)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lstProblems)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCompleteErrors"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Проблемы"
        CType(Me.lstProblems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstProblems As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lnkCopy As DevExpress.XtraEditors.HyperlinkLabelControl
End Class
