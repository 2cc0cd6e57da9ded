<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlExternalAttachments
    Inherits DevExpress.XtraEditors.XtraUserControl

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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnkIncludes = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Вложения:"
        '
        'lnkIncludes
        '
        Me.lnkIncludes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkIncludes.Enabled = False
        Me.lnkIncludes.Location = New System.Drawing.Point(72, 5)
        Me.lnkIncludes.Name = "lnkIncludes"
        Me.lnkIncludes.Size = New System.Drawing.Size(70, 13)
        Me.lnkIncludes.TabIndex = 1
        Me.lnkIncludes.Text = "без вложений"
        '
        'ctrlExternalAttachments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.Controls.Add(Me.lnkIncludes)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ctrlExternalAttachments"
        Me.Size = New System.Drawing.Size(216, 23)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lnkIncludes As DevExpress.XtraEditors.HyperlinkLabelControl

End Class
