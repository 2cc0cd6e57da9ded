<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlRights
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlRights))
        Me.treeOptions = New System.Windows.Forms.TreeView()
        Me.ctxValues = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.btnFindSetted = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTools = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnResetRights = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCopyRights = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnReplace = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTest = New System.Windows.Forms.ToolStripButton()
        Me.toolPrimary.SuspendLayout()
        Me.SuspendLayout()
        '
        'treeOptions
        '
        Me.treeOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeOptions.DrawMode = System.Windows.Forms.TreeViewDrawMode.OwnerDrawText
        Me.treeOptions.Location = New System.Drawing.Point(0, 25)
        Me.treeOptions.Name = "treeOptions"
        Me.treeOptions.Size = New System.Drawing.Size(407, 374)
        Me.treeOptions.TabIndex = 5
        '
        'ctxValues
        '
        Me.ctxValues.Name = "ctxValues"
        Me.ctxValues.Size = New System.Drawing.Size(61, 4)
        '
        'toolPrimary
        '
        Me.toolPrimary.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtSearch, Me.btnSearch, Me.btnFindSetted, Me.ToolStripSeparator1, Me.mnuTools, Me.btnTest})
        Me.toolPrimary.Location = New System.Drawing.Point(0, 0)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(407, 25)
        Me.toolPrimary.TabIndex = 6
        Me.toolPrimary.Text = "ToolStrip1"
        '
        'txtSearch
        '
        Me.txtSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSearch.MaxLength = 100
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(200, 25)
        '
        'btnSearch
        '
        Me.btnSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(23, 22)
        Me.btnSearch.Text = "Поиск"
        '
        'btnFindSetted
        '
        Me.btnFindSetted.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFindSetted.Image = CType(resources.GetObject("btnFindSetted.Image"), System.Drawing.Image)
        Me.btnFindSetted.Name = "btnFindSetted"
        Me.btnFindSetted.Size = New System.Drawing.Size(23, 22)
        Me.btnFindSetted.Text = "Показать установленные права"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnResetRights, Me.ToolStripSeparator2, Me.btnCopyRights, Me.btnPaste, Me.btnReplace})
        Me.mnuTools.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(96, 22)
        Me.mnuTools.Text = "Инструменты"
        '
        'btnResetRights
        '
        Me.btnResetRights.Name = "btnResetRights"
        Me.btnResetRights.Size = New System.Drawing.Size(181, 22)
        Me.btnResetRights.Text = "Сброс набора прав"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(178, 6)
        '
        'btnCopyRights
        '
        Me.btnCopyRights.Image = CType(resources.GetObject("btnCopyRights.Image"), System.Drawing.Image)
        Me.btnCopyRights.Name = "btnCopyRights"
        Me.btnCopyRights.Size = New System.Drawing.Size(181, 22)
        Me.btnCopyRights.Text = "Копировать"
        '
        'btnPaste
        '
        Me.btnPaste.Image = CType(resources.GetObject("btnPaste.Image"), System.Drawing.Image)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(181, 22)
        Me.btnPaste.Text = "Вставить"
        '
        'btnReplace
        '
        Me.btnReplace.Name = "btnReplace"
        Me.btnReplace.Size = New System.Drawing.Size(181, 22)
        Me.btnReplace.Text = "Заменить..."
        '
        'btnTest
        '
        Me.btnTest.Image = CType(resources.GetObject("btnTest.Image"), System.Drawing.Image)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(94, 20)
        Me.btnTest.Text = "Тестировать"
        Me.btnTest.ToolTipText = "Запустить POS от имени пользователя"
        Me.btnTest.Visible = False
        '
        'ctrlRights
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.treeOptions)
        Me.Controls.Add(Me.toolPrimary)
        Me.Name = "ctrlRights"
        Me.Size = New System.Drawing.Size(407, 399)
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents treeOptions As TreeView
    Friend WithEvents ctxValues As ContextMenuStrip
    Friend WithEvents toolPrimary As ToolStrip
    Friend WithEvents txtSearch As ToolStripTextBox
    Friend WithEvents btnSearch As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents mnuTools As ToolStripDropDownButton
    Friend WithEvents btnResetRights As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btnCopyRights As ToolStripMenuItem
    Friend WithEvents btnPaste As ToolStripMenuItem
    Friend WithEvents btnReplace As ToolStripMenuItem
    Friend WithEvents btnTest As ToolStripButton
    Friend WithEvents btnFindSetted As ToolStripButton
End Class
