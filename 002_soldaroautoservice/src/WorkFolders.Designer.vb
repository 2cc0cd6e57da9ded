<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkFolders
    Inherits System.Windows.Forms.UserControl

    'Пользовательский элемент управления (UserControl) переопределяет метод Dispose для очистки списка компонентов.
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
        Me.treeFolders = New System.Windows.Forms.TreeView()
        Me.SuspendLayout()
        '
        'treeFolders
        '
        Me.treeFolders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treeFolders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeFolders.FullRowSelect = True
        Me.treeFolders.HideSelection = False
        Me.treeFolders.Location = New System.Drawing.Point(0, 0)
        Me.treeFolders.Name = "treeFolders"
        Me.treeFolders.Size = New System.Drawing.Size(762, 567)
        Me.treeFolders.TabIndex = 1
        '
        'WorkGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.treeFolders)
        Me.Name = "WorkGroups"
        Me.Size = New System.Drawing.Size(762, 567)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents treeFolders As System.Windows.Forms.TreeView

End Class
