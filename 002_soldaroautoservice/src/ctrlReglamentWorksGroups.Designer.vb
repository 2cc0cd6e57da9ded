<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlReglamentWorksGroups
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlReglamentWorksGroups))
        Me.treeCats = New System.Windows.Forms.TreeView()
        Me.ctxGroups = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnGroupAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnGroupDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnChangeGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxGroups.SuspendLayout()
        Me.SuspendLayout()
        '
        'treeCats
        '
        Me.treeCats.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treeCats.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeCats.Location = New System.Drawing.Point(0, 0)
        Me.treeCats.Name = "treeCats"
        Me.treeCats.Size = New System.Drawing.Size(517, 632)
        Me.treeCats.TabIndex = 0
        '
        'ctxGroups
        '
        Me.ctxGroups.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnGroupAdd, Me.btnGroupDelete, Me.btnChangeGroup})
        Me.ctxGroups.Name = "ctxGroups"
        Me.ctxGroups.Size = New System.Drawing.Size(168, 92)
        '
        'btnGroupAdd
        '
        Me.btnGroupAdd.Image = CType(resources.GetObject("btnGroupAdd.Image"), System.Drawing.Image)
        Me.btnGroupAdd.Name = "btnGroupAdd"
        Me.btnGroupAdd.Size = New System.Drawing.Size(167, 22)
        Me.btnGroupAdd.Text = "Добавить группу"
        '
        'btnGroupDelete
        '
        Me.btnGroupDelete.Image = CType(resources.GetObject("btnGroupDelete.Image"), System.Drawing.Image)
        Me.btnGroupDelete.Name = "btnGroupDelete"
        Me.btnGroupDelete.Size = New System.Drawing.Size(167, 22)
        Me.btnGroupDelete.Text = "Удалить группу"
        '
        'btnChangeGroup
        '
        Me.btnChangeGroup.Name = "btnChangeGroup"
        Me.btnChangeGroup.Size = New System.Drawing.Size(167, 22)
        Me.btnChangeGroup.Text = "Изменить"
        '
        'ctrlReglamentWorksGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.treeCats)
        Me.Name = "ctrlReglamentWorksGroups"
        Me.Size = New System.Drawing.Size(517, 632)
        Me.ctxGroups.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents treeCats As System.Windows.Forms.TreeView
    Friend WithEvents ctxGroups As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnGroupAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGroupDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnChangeGroup As System.Windows.Forms.ToolStripMenuItem
End Class
