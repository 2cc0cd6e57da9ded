<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutput
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOutput))
        Me.tolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.rbtReturned = New System.Windows.Forms.RadioButton()
        Me.rbtDelivered = New System.Windows.Forms.RadioButton()
        Me.rbtTransfer = New System.Windows.Forms.RadioButton()
        Me.rbtLoaded = New System.Windows.Forms.RadioButton()
        Me.rbtCollecting = New System.Windows.Forms.RadioButton()
        Me.rbtCollected = New System.Windows.Forms.RadioButton()
        Me.rbtUnCollected = New System.Windows.Forms.RadioButton()
        Me.treeObjects = New System.Windows.Forms.TreeView()
        Me.lblLoadOrder = New DevExpress.XtraEditors.LabelControl()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctrlQueue = New soldaro.wms.ctrlQueueEntry()
        Me.tolPrimary.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tolPrimary
        '
        Me.tolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2})
        Me.tolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.tolPrimary.Name = "tolPrimary"
        Me.tolPrimary.Size = New System.Drawing.Size(1328, 25)
        Me.tolPrimary.TabIndex = 0
        Me.tolPrimary.Text = "ToolStrip1"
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
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtReturned)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtDelivered)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtTransfer)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtLoaded)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtCollecting)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtCollected)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtUnCollected)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.treeObjects)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lblLoadOrder)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.ctrlQueue)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1328, 658)
        Me.SplitContainerControl1.SplitterPosition = 246
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'rbtReturned
        '
        Me.rbtReturned.AutoSize = True
        Me.rbtReturned.Location = New System.Drawing.Point(15, 412)
        Me.rbtReturned.Name = "rbtReturned"
        Me.rbtReturned.Size = New System.Drawing.Size(74, 17)
        Me.rbtReturned.TabIndex = 11
        Me.rbtReturned.TabStop = True
        Me.rbtReturned.Tag = "7"
        Me.rbtReturned.Text = "Возвраты"
        Me.rbtReturned.UseVisualStyleBackColor = True
        '
        'rbtDelivered
        '
        Me.rbtDelivered.AutoSize = True
        Me.rbtDelivered.Location = New System.Drawing.Point(15, 389)
        Me.rbtDelivered.Name = "rbtDelivered"
        Me.rbtDelivered.Size = New System.Drawing.Size(86, 17)
        Me.rbtDelivered.TabIndex = 10
        Me.rbtDelivered.TabStop = True
        Me.rbtDelivered.Tag = "5"
        Me.rbtDelivered.Text = "Доставлено"
        Me.rbtDelivered.UseVisualStyleBackColor = True
        '
        'rbtTransfer
        '
        Me.rbtTransfer.AutoSize = True
        Me.rbtTransfer.Location = New System.Drawing.Point(15, 360)
        Me.rbtTransfer.Name = "rbtTransfer"
        Me.rbtTransfer.Size = New System.Drawing.Size(97, 17)
        Me.rbtTransfer.TabIndex = 7
        Me.rbtTransfer.Tag = "4"
        Me.rbtTransfer.Text = "Доставляется"
        Me.ToolTip1.SetToolTip(Me.rbtTransfer, "Товары погрузка которых завершена. Товар уже списан с отправителя" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "и оприходован у получателя (в виде тр" & _
        "анзита).")
        Me.rbtTransfer.UseVisualStyleBackColor = True
        '
        'rbtLoaded
        '
        Me.rbtLoaded.AutoSize = True
        Me.rbtLoaded.Location = New System.Drawing.Point(15, 332)
        Me.rbtLoaded.Name = "rbtLoaded"
        Me.rbtLoaded.Size = New System.Drawing.Size(81, 17)
        Me.rbtLoaded.TabIndex = 6
        Me.rbtLoaded.Tag = "3"
        Me.rbtLoaded.Text = "Погружено"
        Me.ToolTip1.SetToolTip(Me.rbtLoaded, "Товар помеченный как погруженный в автомобиль. Товар еще не списан." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Для списания необходимо " & Global.Microsoft.VisualBasic.ChrW(34) & "Завершить погрузку" & Global.Microsoft.VisualBasic.ChrW(34) & ".")
        Me.rbtLoaded.UseVisualStyleBackColor = True
        '
        'rbtCollecting
        '
        Me.rbtCollecting.AutoSize = True
        Me.rbtCollecting.Location = New System.Drawing.Point(15, 286)
        Me.rbtCollecting.Name = "rbtCollecting"
        Me.rbtCollecting.Size = New System.Drawing.Size(76, 17)
        Me.rbtCollecting.TabIndex = 4
        Me.rbtCollecting.Tag = "6"
        Me.rbtCollecting.Text = "На сборке"
        Me.ToolTip1.SetToolTip(Me.rbtCollecting, "Позиции, которые начали собирать для дальнейшей погрузки и отправки." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Статус устанавливается при формирова" & _
        "нии задачи на сборку или ручном" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "смене статуса кнопкой " & Global.Microsoft.VisualBasic.ChrW(34) & "На сборку" & Global.Microsoft.VisualBasic.ChrW(34) & " из статуса " & Global.Microsoft.VisualBasic.ChrW(34) & "Нужно собрать" & Global.Microsoft.VisualBasic.ChrW(34) & ".")
        Me.rbtCollecting.UseVisualStyleBackColor = True
        '
        'rbtCollected
        '
        Me.rbtCollected.AutoSize = True
        Me.rbtCollected.Location = New System.Drawing.Point(15, 309)
        Me.rbtCollected.Name = "rbtCollected"
        Me.rbtCollected.Size = New System.Drawing.Size(119, 17)
        Me.rbtCollected.TabIndex = 5
        Me.rbtCollected.Tag = "2"
        Me.rbtCollected.Text = "Готово к погрузке"
        Me.ToolTip1.SetToolTip(Me.rbtCollected, "Собранный товар, готовый к погрузке на транспорт.")
        Me.rbtCollected.UseVisualStyleBackColor = True
        '
        'rbtUnCollected
        '
        Me.rbtUnCollected.AutoSize = True
        Me.rbtUnCollected.Checked = True
        Me.rbtUnCollected.Location = New System.Drawing.Point(15, 263)
        Me.rbtUnCollected.Name = "rbtUnCollected"
        Me.rbtUnCollected.Size = New System.Drawing.Size(102, 17)
        Me.rbtUnCollected.TabIndex = 3
        Me.rbtUnCollected.TabStop = True
        Me.rbtUnCollected.Tag = "1"
        Me.rbtUnCollected.Text = "Нужно собрать"
        Me.ToolTip1.SetToolTip(Me.rbtUnCollected, resources.GetString("rbtUnCollected.ToolTip"))
        Me.rbtUnCollected.UseVisualStyleBackColor = True
        '
        'treeObjects
        '
        Me.treeObjects.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.treeObjects.Location = New System.Drawing.Point(12, 28)
        Me.treeObjects.Name = "treeObjects"
        Me.treeObjects.Size = New System.Drawing.Size(224, 227)
        Me.treeObjects.TabIndex = 1
        '
        'lblLoadOrder
        '
        Me.lblLoadOrder.Location = New System.Drawing.Point(12, 9)
        Me.lblLoadOrder.Name = "lblLoadOrder"
        Me.lblLoadOrder.Size = New System.Drawing.Size(71, 13)
        Me.lblLoadOrder.TabIndex = 0
        Me.lblLoadOrder.Text = "Направления:"
        '
        'ctrlQueue
        '
        Me.ctrlQueue.c_collectedmode = soldaro.wms.ctrlQueueEntry.CollectedMode.cmBoth
        Me.ctrlQueue.CollectedFilter = soldaro.wms.ctrlQueueEntry.CollectedMode.cmBoth
        Me.ctrlQueue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlQueue.HighLightByStatusDuring = 0
        Me.ctrlQueue.Location = New System.Drawing.Point(0, 0)
        Me.ctrlQueue.Name = "ctrlQueue"
        Me.ctrlQueue.Size = New System.Drawing.Size(1070, 658)
        Me.ctrlQueue.TabIndex = 0
        '
        'frmOutput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1334, 689)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.tolPrimary)
        Me.Name = "frmOutput"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Исходящая очередь"
        Me.tolPrimary.ResumeLayout(False)
        Me.tolPrimary.PerformLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents ctrlQueue As soldaro.wms.ctrlQueueEntry
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblLoadOrder As DevExpress.XtraEditors.LabelControl
    Friend WithEvents treeObjects As System.Windows.Forms.TreeView
    Friend WithEvents rbtCollected As System.Windows.Forms.RadioButton
    Friend WithEvents rbtUnCollected As System.Windows.Forms.RadioButton
    Friend WithEvents rbtTransfer As System.Windows.Forms.RadioButton
    Friend WithEvents rbtLoaded As System.Windows.Forms.RadioButton
    Friend WithEvents rbtCollecting As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rbtReturned As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDelivered As System.Windows.Forms.RadioButton
End Class
