<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmQueueIncoming
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQueueIncoming))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.treeObjects = New System.Windows.Forms.TreeView()
        Me.lblLoadOrder = New DevExpress.XtraEditors.LabelControl()
        Me.rbtReturn = New System.Windows.Forms.RadioButton()
        Me.rbtComplete = New System.Windows.Forms.RadioButton()
        Me.rbtTransfer = New System.Windows.Forms.RadioButton()
        Me.rbtAll = New System.Windows.Forms.RadioButton()
        Me.ctrlQueue = New soldaro.wms.ctrlQueueEntry()
        Me.toolPrimary.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1437, 25)
        Me.toolPrimary.TabIndex = 0
        Me.toolPrimary.Text = "ToolStrip1"
        '
        'btnClose
        '
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(57, 22)
        Me.btnClose.Text = "Закрыть"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(81, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.treeObjects)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lblLoadOrder)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtReturn)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtComplete)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtTransfer)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtAll)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.ctrlQueue)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1437, 683)
        Me.SplitContainerControl1.SplitterPosition = 136
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'treeObjects
        '
        Me.treeObjects.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.treeObjects.Location = New System.Drawing.Point(17, 403)
        Me.treeObjects.Name = "treeObjects"
        Me.treeObjects.Size = New System.Drawing.Size(111, 227)
        Me.treeObjects.TabIndex = 8
        Me.treeObjects.Visible = False
        '
        'lblLoadOrder
        '
        Me.lblLoadOrder.Location = New System.Drawing.Point(17, 384)
        Me.lblLoadOrder.Name = "lblLoadOrder"
        Me.lblLoadOrder.Size = New System.Drawing.Size(71, 13)
        Me.lblLoadOrder.TabIndex = 9
        Me.lblLoadOrder.Text = "Направления:"
        Me.lblLoadOrder.Visible = False
        '
        'rbtReturn
        '
        Me.rbtReturn.AutoSize = True
        Me.rbtReturn.Location = New System.Drawing.Point(17, 99)
        Me.rbtReturn.Name = "rbtReturn"
        Me.rbtReturn.Size = New System.Drawing.Size(74, 17)
        Me.rbtReturn.TabIndex = 3
        Me.rbtReturn.Tag = "7"
        Me.rbtReturn.Text = "Возвраты"
        Me.rbtReturn.UseVisualStyleBackColor = True
        '
        'rbtComplete
        '
        Me.rbtComplete.AutoSize = True
        Me.rbtComplete.Location = New System.Drawing.Point(17, 76)
        Me.rbtComplete.Name = "rbtComplete"
        Me.rbtComplete.Size = New System.Drawing.Size(86, 17)
        Me.rbtComplete.TabIndex = 3
        Me.rbtComplete.Tag = "5"
        Me.rbtComplete.Text = "Доставлено"
        Me.rbtComplete.UseVisualStyleBackColor = True
        '
        'rbtTransfer
        '
        Me.rbtTransfer.AutoSize = True
        Me.rbtTransfer.Checked = True
        Me.rbtTransfer.Location = New System.Drawing.Point(17, 42)
        Me.rbtTransfer.Name = "rbtTransfer"
        Me.rbtTransfer.Size = New System.Drawing.Size(97, 17)
        Me.rbtTransfer.TabIndex = 3
        Me.rbtTransfer.TabStop = True
        Me.rbtTransfer.Tag = "4"
        Me.rbtTransfer.Text = "Доставляется"
        Me.rbtTransfer.UseVisualStyleBackColor = True
        '
        'rbtAll
        '
        Me.rbtAll.AutoSize = True
        Me.rbtAll.Location = New System.Drawing.Point(17, 12)
        Me.rbtAll.Name = "rbtAll"
        Me.rbtAll.Size = New System.Drawing.Size(77, 17)
        Me.rbtAll.TabIndex = 7
        Me.rbtAll.Tag = "-1"
        Me.rbtAll.Text = "В очереди"
        Me.rbtAll.UseVisualStyleBackColor = True
        '
        'ctrlQueue
        '
        Me.ctrlQueue.c_collectedmode = soldaro.wms.ctrlQueueEntry.CollectedMode.cmBoth
        Me.ctrlQueue.CollectedFilter = soldaro.wms.ctrlQueueEntry.CollectedMode.cmBoth
        Me.ctrlQueue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlQueue.HighLightByStatusDuring = 0
        Me.ctrlQueue.Location = New System.Drawing.Point(0, 0)
        Me.ctrlQueue.Name = "ctrlQueue"
        Me.ctrlQueue.Size = New System.Drawing.Size(1289, 683)
        Me.ctrlQueue.TabIndex = 0
        '
        'frmQueueIncoming
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1443, 714)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Name = "frmQueueIncoming"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Входящая очередь"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents toolPrimary As ToolStrip
    Friend WithEvents btnClose As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents ctrlQueue As ctrlQueueEntry
    Friend WithEvents btnRefresh As ToolStripButton
    Friend WithEvents rbtTransfer As RadioButton
    Friend WithEvents rbtAll As RadioButton
    Friend WithEvents treeObjects As TreeView
    Friend WithEvents lblLoadOrder As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rbtComplete As RadioButton
    Friend WithEvents rbtReturn As RadioButton
End Class
