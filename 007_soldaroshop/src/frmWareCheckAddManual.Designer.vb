<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWareCheckAddManual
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
        Me.goodBrowse = New soldaro.shop.ctrlBrowserGoods()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.tapGoods = New System.Windows.Forms.TabPage()
        Me.tabPrimary.SuspendLayout
        Me.tapGoods.SuspendLayout
        Me.SuspendLayout
        '
        'goodBrowse
        '
        Me.goodBrowse.Contract = Nothing
        Me.goodBrowse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.goodBrowse.Location = New System.Drawing.Point(3, 3)
        Me.goodBrowse.Manager = Nothing
        Me.goodBrowse.Name = "goodBrowse"
        Me.goodBrowse.Size = New System.Drawing.Size(741, 417)
        Me.goodBrowse.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(683, 463)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = true
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.tapGoods)
        Me.tabPrimary.Location = New System.Drawing.Point(10, 8)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(755, 449)
        Me.tabPrimary.TabIndex = 0
        '
        'tapGoods
        '
        Me.tapGoods.Controls.Add(Me.goodBrowse)
        Me.tapGoods.Location = New System.Drawing.Point(4, 22)
        Me.tapGoods.Name = "tapGoods"
        Me.tapGoods.Padding = New System.Windows.Forms.Padding(3)
        Me.tapGoods.Size = New System.Drawing.Size(747, 423)
        Me.tapGoods.TabIndex = 0
        Me.tapGoods.Text = "Номенклатура"
        Me.tapGoods.UseVisualStyleBackColor = true
        '
        'frmWareCheckAddManual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(777, 498)
        Me.ControlBox = false
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmWareCheckAddManual"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Добавить новый элемент"
        Me.tabPrimary.ResumeLayout(false)
        Me.tapGoods.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents goodBrowse As soldaro.shop.ctrlBrowserGoods
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tabPrimary As System.Windows.Forms.TabControl
    Friend WithEvents tapGoods As System.Windows.Forms.TabPage
End Class
