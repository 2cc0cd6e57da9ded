<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlaces
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlaces))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.treeItems = New System.Windows.Forms.TreeView()
        Me.ctxItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAddVit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPrintDev = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxPolka = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnAddPolka = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPrintPlace = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolPrimary.SuspendLayout()
        Me.ctxItem.SuspendLayout()
        Me.ctxPolka.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(554, 25)
        Me.toolPrimary.TabIndex = 0
        Me.toolPrimary.Text = "ToolStrip1"
        '
        'btnClose
        '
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
        'treeItems
        '
        Me.treeItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeItems.Location = New System.Drawing.Point(3, 28)
        Me.treeItems.Name = "treeItems"
        Me.treeItems.Size = New System.Drawing.Size(554, 566)
        Me.treeItems.TabIndex = 1
        '
        'ctxItem
        '
        Me.ctxItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdd, Me.btnAddVit, Me.ToolStripSeparator3, Me.btnPrintDev})
        Me.ctxItem.Name = "ctxItem"
        Me.ctxItem.Size = New System.Drawing.Size(236, 76)
        '
        'btnAdd
        '
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(235, 22)
        Me.btnAdd.Tag = "1"
        Me.btnAdd.Text = "Добавить складской стеллаж"
        '
        'btnAddVit
        '
        Me.btnAddVit.Name = "btnAddVit"
        Me.btnAddVit.Size = New System.Drawing.Size(235, 22)
        Me.btnAddVit.Tag = "0"
        Me.btnAddVit.Text = "Добавить витрину"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(232, 6)
        '
        'btnPrintDev
        '
        Me.btnPrintDev.Image = CType(resources.GetObject("btnPrintDev.Image"), System.Drawing.Image)
        Me.btnPrintDev.Name = "btnPrintDev"
        Me.btnPrintDev.Size = New System.Drawing.Size(235, 22)
        Me.btnPrintDev.Text = "Печать..."
        '
        'ctxPolka
        '
        Me.ctxPolka.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddPolka, Me.ToolStripSeparator2, Me.btnPrintPlace})
        Me.ctxPolka.Name = "ctxPolka"
        Me.ctxPolka.Size = New System.Drawing.Size(163, 54)
        '
        'btnAddPolka
        '
        Me.btnAddPolka.Image = CType(resources.GetObject("btnAddPolka.Image"), System.Drawing.Image)
        Me.btnAddPolka.Name = "btnAddPolka"
        Me.btnAddPolka.Size = New System.Drawing.Size(162, 22)
        Me.btnAddPolka.Text = "Добавить полку"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(159, 6)
        '
        'btnPrintPlace
        '
        Me.btnPrintPlace.Image = CType(resources.GetObject("btnPrintPlace.Image"), System.Drawing.Image)
        Me.btnPrintPlace.Name = "btnPrintPlace"
        Me.btnPrintPlace.Size = New System.Drawing.Size(162, 22)
        Me.btnPrintPlace.Text = "Печать..."
        '
        'frmPlaces
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 597)
        Me.ControlBox = False
        Me.Controls.Add(Me.treeItems)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPlaces"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Места хранения"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        Me.ctxItem.ResumeLayout(False)
        Me.ctxPolka.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents treeItems As System.Windows.Forms.TreeView
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ctxItem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAddVit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxPolka As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnAddPolka As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPrintPlace As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPrintDev As System.Windows.Forms.ToolStripMenuItem
End Class
