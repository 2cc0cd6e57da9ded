<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlZPSettings
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlZPSettings))
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmYear = New Xceed.Grid.Column()
        Me.itmMonth = New Xceed.Grid.Column()
        Me.itmFound = New Xceed.Grid.Column()
        Me.itmPercent = New Xceed.Grid.Column()
        Me.itmComment = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmCreated = New Xceed.Grid.Column()
        Me.itmDevision = New Xceed.Grid.Column()
        Me.itmBegin = New Xceed.Grid.Column()
        Me.itmEnd = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell()
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnAdd = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkOnlyCurrent = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkActiveOnly = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPreview = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ctxItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnToAny = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolPrimary.SuspendLayout()
        Me.ctxItem.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmYear)
        Me.grdItems.Columns.Add(Me.itmMonth)
        Me.grdItems.Columns.Add(Me.itmFound)
        Me.grdItems.Columns.Add(Me.itmPercent)
        Me.grdItems.Columns.Add(Me.itmComment)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmCreated)
        Me.grdItems.Columns.Add(Me.itmDevision)
        Me.grdItems.Columns.Add(Me.itmBegin)
        Me.grdItems.Columns.Add(Me.itmEnd)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 25)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1173, 627)
        Me.grdItems.SortedColumns.AddRange(New Xceed.Grid.Column() {Me.itmFound})
        Me.grdItems.TabIndex = 0
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmYear
        '
        Me.itmYear.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmYear.Title = "Год"
        Me.itmYear.VisibleIndex = 0
        Me.itmYear.Width = 52
        Me.itmYear.Initialize("itmYear", GetType(Integer))
        '
        'itmMonth
        '
        Me.itmMonth.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmMonth.Title = "Месяц"
        Me.itmMonth.VisibleIndex = 1
        Me.itmMonth.Width = 88
        Me.itmMonth.Initialize("itmMonth", GetType(String))
        '
        'itmFound
        '
        Me.itmFound.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmFound.Title = "Фонд"
        Me.itmFound.VisibleIndex = 2
        Me.itmFound.Width = 256
        Me.itmFound.Initialize("itmFound", GetType(String))
        '
        'itmPercent
        '
        Me.itmPercent.NullText = "..."
        Me.itmPercent.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmPercent.Title = "Значение"
        Me.itmPercent.VisibleIndex = 3
        Me.itmPercent.Width = 77
        Me.itmPercent.Initialize("itmPercent", GetType(Double))
        '
        'itmComment
        '
        Me.itmComment.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 7
        Me.itmComment.Width = 207
        Me.itmComment.Initialize("itmComment", GetType(String))
        '
        'itmAuthor
        '
        Me.itmAuthor.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 8
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmCreated
        '
        Me.itmCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCreated.Title = "Создано"
        Me.itmCreated.VisibleIndex = 9
        Me.itmCreated.Initialize("itmCreated", GetType(Date))
        '
        'itmDevision
        '
        Me.itmDevision.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmDevision.Title = "Подразделение"
        Me.itmDevision.VisibleIndex = 4
        Me.itmDevision.Width = 177
        Me.itmDevision.Initialize("itmDevision", GetType(String))
        '
        'itmBegin
        '
        Me.itmBegin.FormatSpecifier = "MMMM yyyy"
        Me.itmBegin.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmBegin.Title = "С"
        Me.itmBegin.VisibleIndex = 5
        Me.itmBegin.Width = 89
        Me.itmBegin.Initialize("itmBegin", GetType(Date))
        '
        'itmEnd
        '
        Me.itmEnd.FormatSpecifier = "MMMM yyyy"
        Me.itmEnd.NullText = "Бессрочно"
        Me.itmEnd.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmEnd.Title = "По"
        Me.itmEnd.VisibleIndex = 6
        Me.itmEnd.Width = 90
        Me.itmEnd.Initialize("itmEnd", GetType(Date))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column18)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column19)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmYear")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmMonth")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmFound")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmPercent")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmComment")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmCreated")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmDevision")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmBegin")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmEnd")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmYear")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmMonth")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmFound")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmPercent")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmComment")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmCreated")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmDevision")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmBegin")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmEnd")
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdd, Me.btnDelete, Me.ToolStripSeparator1, Me.chkOnlyCurrent, Me.ToolStripSeparator2, Me.chkActiveOnly, Me.ToolStripSeparator3, Me.btnPreview})
        Me.toolPrimary.Location = New System.Drawing.Point(0, 0)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1173, 25)
        Me.toolPrimary.TabIndex = 1
        Me.toolPrimary.Text = "ToolStrip1"
        '
        'btnAdd
        '
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(88, 22)
        Me.btnAdd.Text = "Добавить"
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(71, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'chkOnlyCurrent
        '
        Me.chkOnlyCurrent.CheckOnClick = True
        Me.chkOnlyCurrent.Name = "chkOnlyCurrent"
        Me.chkOnlyCurrent.Size = New System.Drawing.Size(94, 22)
        Me.chkOnlyCurrent.Text = "Текущий отдел"
        Me.chkOnlyCurrent.ToolTipText = "Отражение настроек оплаты только для текущего места работы"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'chkActiveOnly
        '
        Me.chkActiveOnly.Checked = True
        Me.chkActiveOnly.CheckOnClick = True
        Me.chkActiveOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActiveOnly.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.chkActiveOnly.Name = "chkActiveOnly"
        Me.chkActiveOnly.Size = New System.Drawing.Size(123, 22)
        Me.chkActiveOnly.Text = "Только действющие"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnPreview
        '
        Me.btnPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPreview.Image = CType(resources.GetObject("btnPreview.Image"), System.Drawing.Image)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(29, 22)
        Me.btnPreview.Text = "Просмотр результата"
        '
        'ctxItem
        '
        Me.ctxItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnToAny})
        Me.ctxItem.Name = "ctxItem"
        Me.ctxItem.Size = New System.Drawing.Size(148, 26)
        '
        'btnToAny
        '
        Me.btnToAny.Name = "btnToAny"
        Me.btnToAny.Size = New System.Drawing.Size(147, 22)
        Me.btnToAny.Text = "Любой отдел"
        '
        'ctrlZPSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "ctrlZPSettings"
        Me.Size = New System.Drawing.Size(1173, 652)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        Me.ctxItem.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents itmYear As Xceed.Grid.Column
    Friend WithEvents itmMonth As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmFound As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmPercent As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents itmCreated As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmDevision As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkOnlyCurrent As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmBegin As Xceed.Grid.Column
    Friend WithEvents itmEnd As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPreview As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents chkActiveOnly As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxItem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnToAny As System.Windows.Forms.ToolStripMenuItem
End Class
