<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoleGroups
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRoleGroups))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.grdGroups = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmSystem = New Xceed.Grid.Column()
        Me.itmTitle = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.grdRoles = New Xceed.Grid.GridControl()
        Me.rolID = New Xceed.Grid.Column()
        Me.rolCheck = New Xceed.Grid.Column()
        Me.rolTitle = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAdd = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.grdGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.btnAdd})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1229, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.grdGroups)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdRoles)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1229, 571)
        Me.SplitContainerControl1.SplitterPosition = 318
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'grdGroups
        '
        Me.grdGroups.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdGroups.Columns.Add(Me.itmID)
        Me.grdGroups.Columns.Add(Me.itmSystem)
        Me.grdGroups.Columns.Add(Me.itmTitle)
        Me.grdGroups.DataRowTemplate = Me.dataRowTemplate1
        Me.grdGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdGroups.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdGroups.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdGroups.GridLineColor = System.Drawing.Color.LightGray
        Me.grdGroups.Location = New System.Drawing.Point(0, 0)
        Me.grdGroups.Name = "grdGroups"
        Me.grdGroups.ReadOnly = True
        Me.grdGroups.RowSelectorPane.Visible = False
        Me.grdGroups.Size = New System.Drawing.Size(318, 571)
        Me.grdGroups.TabIndex = 0
        Me.grdGroups.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 43
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmSystem
        '
        Me.itmSystem.Title = "Системный"
        Me.itmSystem.VisibleIndex = 1
        Me.itmSystem.Width = 21
        Me.itmSystem.Initialize("itmSystem", GetType(System.Drawing.Image))
        '
        'itmTitle
        '
        Me.itmTitle.Title = "Наименование"
        Me.itmTitle.VisibleIndex = 2
        Me.itmTitle.Width = 227
        Me.itmTitle.Initialize("itmTitle", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmSystem")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmTitle")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmSystem")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmTitle")
        '
        'grdRoles
        '
        Me.grdRoles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdRoles.Columns.Add(Me.rolID)
        Me.grdRoles.Columns.Add(Me.rolCheck)
        Me.grdRoles.Columns.Add(Me.rolTitle)
        Me.grdRoles.DataRowTemplate = Me.dataRowTemplate2
        Me.grdRoles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdRoles.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.grdRoles.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdRoles.GridLineColor = System.Drawing.Color.LightGray
        Me.grdRoles.Location = New System.Drawing.Point(0, 0)
        Me.grdRoles.Name = "grdRoles"
        Me.grdRoles.ReadOnly = True
        Me.grdRoles.RowSelectorPane.Visible = False
        Me.grdRoles.Size = New System.Drawing.Size(899, 571)
        Me.grdRoles.TabIndex = 0
        Me.grdRoles.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'rolID
        '
        Me.rolID.Title = "Рег. №"
        Me.rolID.VisibleIndex = 0
        Me.rolID.Width = 49
        Me.rolID.Initialize("rolID", GetType(Integer))
        '
        'rolCheck
        '
        Me.rolCheck.Title = "Выбрано"
        Me.rolCheck.VisibleIndex = 1
        Me.rolCheck.Width = 21
        Me.rolCheck.Initialize("rolCheck", GetType(Boolean))
        '
        'rolTitle
        '
        Me.rolTitle.Title = "Роль"
        Me.rolTitle.VisibleIndex = 2
        Me.rolTitle.Width = 537
        Me.rolTitle.Initialize("rolTitle", GetType(String))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("rolID")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("rolCheck")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("rolTitle")
        '
        'GroupByRow2
        '
        Me.GroupByRow2.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column12)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("rolID")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("rolCheck")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("rolTitle")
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
        'btnAdd
        '
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(70, 22)
        Me.btnAdd.Text = "Создать"
        '
        'frmRoleGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1235, 602)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmRoleGroups"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Группы ролей"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.grdGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents grdGroups As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmSystem As Xceed.Grid.Column
    Friend WithEvents itmTitle As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents grdRoles As Xceed.Grid.GridControl
    Friend WithEvents rolID As Xceed.Grid.Column
    Friend WithEvents rolCheck As Xceed.Grid.Column
    Friend WithEvents rolTitle As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Private WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripButton
End Class
