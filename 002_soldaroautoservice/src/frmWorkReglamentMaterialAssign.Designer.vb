<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkReglamentMaterialAssign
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
        Me.ctrlGoods = New soldaro.shop.ctrlBrowserGoods()
        Me.SuspendLayout()
        '
        'ctrlGoods
        '
        Me.ctrlGoods.Contract = Nothing
        Me.ctrlGoods.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlGoods.Location = New System.Drawing.Point(3, 3)
        Me.ctrlGoods.Manager = Nothing
        Me.ctrlGoods.Name = "ctrlGoods"
        Me.ctrlGoods.OverrrideDevision = Nothing
        Me.ctrlGoods.ShowNullsInDevision = False
        Me.ctrlGoods.Size = New System.Drawing.Size(1114, 634)
        Me.ctrlGoods.TabIndex = 1
        '
        'frmWorkReglamentMaterialAssign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1120, 640)
        Me.Controls.Add(Me.ctrlGoods)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorkReglamentMaterialAssign"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Привязка материалов"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ctrlGoods As soldaro.shop.ctrlBrowserGoods
End Class
