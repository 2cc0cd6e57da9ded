<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWareIODocumentMovingCreate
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
        treeDevs = New TreeView()
        btnCancel = New Button()
        SuspendLayout()
        ' 
        ' treeDevs
        ' 
        treeDevs.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        treeDevs.Location = New Point(8, 7)
        treeDevs.Name = "treeDevs"
        treeDevs.Size = New Size(354, 396)
        treeDevs.TabIndex = 0
        ' 
        ' btnCancel
        ' 
        btnCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnCancel.Location = New Point(287, 422)
        btnCancel.Name = "btnCancel"
        btnCancel.Size = New Size(75, 23)
        btnCancel.TabIndex = 1
        btnCancel.Text = "Отмена"
        btnCancel.UseVisualStyleBackColor = True
        ' 
        ' frmWareIODocumentMovingCreate
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        CancelButton = btnCancel
        ClientSize = New Size(370, 455)
        ControlBox = False
        Controls.Add(btnCancel)
        Controls.Add(treeDevs)
        Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(204))
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        Name = "frmWareIODocumentMovingCreate"
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "Укажите получателя перемещения"
        ResumeLayout(False)
    End Sub

    Friend WithEvents treeDevs As TreeView
    Friend WithEvents btnCancel As Button
End Class
