<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlQuickImageSnap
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlQuickImageSnap))
        Me.chkItem = New System.Windows.Forms.CheckBox()
        Me.picImage = New System.Windows.Forms.PictureBox()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.ctxPrimary = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnSave = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxPrimary.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkItem
        '
        Me.chkItem.AutoSize = True
        Me.chkItem.BackColor = System.Drawing.Color.Transparent
        Me.chkItem.Location = New System.Drawing.Point(6, 6)
        Me.chkItem.Name = "chkItem"
        Me.chkItem.Size = New System.Drawing.Size(15, 14)
        Me.chkItem.TabIndex = 1
        Me.chkItem.UseVisualStyleBackColor = False
        '
        'picImage
        '
        Me.picImage.ContextMenuStrip = Me.ctxPrimary
        Me.picImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picImage.Location = New System.Drawing.Point(0, 0)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(200, 164)
        Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImage.TabIndex = 0
        Me.picImage.TabStop = False
        '
        'dlgSave
        '
        Me.dlgSave.Filter = "jpg|*.jpg"
        '
        'ctxPrimary
        '
        Me.ctxPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave})
        Me.ctxPrimary.Name = "ctxPrimary"
        Me.ctxPrimary.Size = New System.Drawing.Size(163, 48)
        '
        'btnSave
        '
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(162, 22)
        Me.btnSave.Text = "Сохранить как..."
        '
        'ctrlQuickImageSnap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.chkItem)
        Me.Controls.Add(Me.picImage)
        Me.Name = "ctrlQuickImageSnap"
        Me.Size = New System.Drawing.Size(200, 164)
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxPrimary.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents chkItem As System.Windows.Forms.CheckBox
    Friend WithEvents ctxPrimary As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog

End Class
