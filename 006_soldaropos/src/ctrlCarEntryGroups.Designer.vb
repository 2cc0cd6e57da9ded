<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlCarEntryGroups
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
        Me.treeGroups = New System.Windows.Forms.TreeView()
        Me.SuspendLayout()
        '
        'treeGroups
        '
        Me.treeGroups.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treeGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeGroups.Location = New System.Drawing.Point(0, 0)
        Me.treeGroups.Name = "treeGroups"
        Me.treeGroups.Size = New System.Drawing.Size(461, 634)
        Me.treeGroups.TabIndex = 0
        '
        'ctrlCarEntryGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.treeGroups)
        Me.Name = "ctrlCarEntryGroups"
        Me.Size = New System.Drawing.Size(461, 634)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents treeGroups As System.Windows.Forms.TreeView

End Class
