<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQueuePack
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQueuePack))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.grdBoxes = New Xceed.Grid.GridControl()
        Me.boxID = New Xceed.Grid.Column()
        Me.boxDest = New Xceed.Grid.Column()
        Me.boxItems = New Xceed.Grid.Column()
        Me.boxWeight = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.toolBox = New System.Windows.Forms.ToolStrip()
        Me.btnAddBox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuNoBox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnPrintBox = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmCode = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmCount = New Xceed.Grid.Column()
        Me.itmBoxed = New Xceed.Grid.Column()
        Me.itmLeast = New Xceed.Grid.Column()
        Me.itmOver = New Xceed.Grid.Column()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmDest = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column18 = New Xceed.Grid.DataCell()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.toolEntry = New System.Windows.Forms.ToolStrip()
        Me.btnLabel = New System.Windows.Forms.ToolStripButton()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.toolPrimary.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.grdBoxes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolBox.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolEntry.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1480, 25)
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
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.grdBoxes)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.toolBox)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.toolEntry)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1480, 650)
        Me.SplitContainerControl1.SplitterPosition = 339
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'grdBoxes
        '
        Me.grdBoxes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdBoxes.Columns.Add(Me.boxID)
        Me.grdBoxes.Columns.Add(Me.boxDest)
        Me.grdBoxes.Columns.Add(Me.boxItems)
        Me.grdBoxes.Columns.Add(Me.boxWeight)
        Me.grdBoxes.DataRowTemplate = Me.dataRowTemplate1
        Me.grdBoxes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdBoxes.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdBoxes.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdBoxes.GridLineColor = System.Drawing.Color.LightGray
        Me.grdBoxes.Location = New System.Drawing.Point(0, 25)
        Me.grdBoxes.Name = "grdBoxes"
        Me.grdBoxes.ReadOnly = True
        Me.grdBoxes.RowSelectorPane.Visible = False
        Me.grdBoxes.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.grdBoxes.Size = New System.Drawing.Size(339, 625)
        Me.grdBoxes.TabIndex = 1
        '
        'boxID
        '
        Me.boxID.Title = "Рег. №"
        Me.boxID.VisibleIndex = 0
        Me.boxID.Width = 58
        Me.boxID.Initialize("boxID", GetType(Integer))
        '
        'boxDest
        '
        Me.boxDest.Title = "Куда"
        Me.boxDest.VisibleIndex = 3
        Me.boxDest.Width = 133
        Me.boxDest.Initialize("boxDest", GetType(String))
        '
        'boxItems
        '
        Me.boxItems.Title = "Товаров"
        Me.boxItems.VisibleIndex = 1
        Me.boxItems.Width = 54
        Me.boxItems.Initialize("boxItems", GetType(Integer))
        '
        'boxWeight
        '
        Me.boxWeight.Title = "Вес"
        Me.boxWeight.VisibleIndex = 2
        Me.boxWeight.Width = 55
        Me.boxWeight.Initialize("boxWeight", GetType(Double))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("boxID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("boxDest")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("boxItems")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("boxWeight")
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
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("boxID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("boxDest")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("boxItems")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("boxWeight")
        '
        'toolBox
        '
        Me.toolBox.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddBox, Me.mnuNoBox, Me.btnPrintBox})
        Me.toolBox.Location = New System.Drawing.Point(0, 0)
        Me.toolBox.Name = "toolBox"
        Me.toolBox.Size = New System.Drawing.Size(339, 25)
        Me.toolBox.TabIndex = 0
        Me.toolBox.Text = "ToolStrip1"
        '
        'btnAddBox
        '
        Me.btnAddBox.Image = CType(resources.GetObject("btnAddBox.Image"), System.Drawing.Image)
        Me.btnAddBox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAddBox.Name = "btnAddBox"
        Me.btnAddBox.Size = New System.Drawing.Size(137, 22)
        Me.btnAddBox.Text = "Добавить коробку"
        '
        'mnuNoBox
        '
        Me.mnuNoBox.Name = "mnuNoBox"
        Me.mnuNoBox.Size = New System.Drawing.Size(92, 22)
        Me.mnuNoBox.Text = "Без упаковки"
        '
        'btnPrintBox
        '
        Me.btnPrintBox.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrintBox.Enabled = False
        Me.btnPrintBox.Image = CType(resources.GetObject("btnPrintBox.Image"), System.Drawing.Image)
        Me.btnPrintBox.Name = "btnPrintBox"
        Me.btnPrintBox.Size = New System.Drawing.Size(23, 22)
        Me.btnPrintBox.Text = "Печать описи коробки"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmBoxed)
        Me.grdItems.Columns.Add(Me.itmLeast)
        Me.grdItems.Columns.Add(Me.itmOver)
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmDest)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate2
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(0, 25)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1136, 495)
        Me.grdItems.TabIndex = 0
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmCode
        '
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 0
        Me.itmCode.Width = 64
        Me.itmCode.Initialize("itmCode", GetType(Integer))
        '
        'itmType
        '
        Me.itmType.Title = "Тип"
        Me.itmType.VisibleIndex = 6
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 1
        Me.itmName.Width = 351
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmCount
        '
        Me.itmCount.Title = "Кол-во"
        Me.itmCount.VisibleIndex = 2
        Me.itmCount.Width = 50
        Me.itmCount.Initialize("itmCount", GetType(Integer))
        '
        'itmBoxed
        '
        Me.itmBoxed.Title = "Собрано"
        Me.itmBoxed.VisibleIndex = 3
        Me.itmBoxed.Width = 50
        Me.itmBoxed.Initialize("itmBoxed", GetType(Integer))
        '
        'itmLeast
        '
        Me.itmLeast.Title = "Нехватка"
        Me.itmLeast.VisibleIndex = 4
        Me.itmLeast.Width = 50
        Me.itmLeast.Initialize("itmLeast", GetType(Integer))
        '
        'itmOver
        '
        Me.itmOver.Title = "Излишки"
        Me.itmOver.VisibleIndex = 5
        Me.itmOver.Width = 50
        Me.itmOver.Initialize("itmOver", GetType(Integer))
        '
        'itmID
        '
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 8
        Me.itmID.Width = 71
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmDest
        '
        Me.itmDest.Title = "Направление"
        Me.itmDest.VisibleIndex = 7
        Me.itmDest.Width = 125
        Me.itmDest.Initialize("itmDest", GetType(String))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column13)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column14)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column15)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column16)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column17)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column18)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("itmCode")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("itmType")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("itmName")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("itmCount")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("itmBoxed")
        '
        'celldataRowTemplate2Column15
        '
        Me.celldataRowTemplate2Column15.Initialize("itmLeast")
        '
        'celldataRowTemplate2Column16
        '
        Me.celldataRowTemplate2Column16.Initialize("itmOver")
        '
        'celldataRowTemplate2Column17
        '
        Me.celldataRowTemplate2Column17.ForeColor = System.Drawing.Color.Gray
        Me.celldataRowTemplate2Column17.Initialize("itmID")
        '
        'celldataRowTemplate2Column18
        '
        Me.celldataRowTemplate2Column18.Initialize("itmDest")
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
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column13)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column14)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column15)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column16)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column17)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column18)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("itmCode")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("itmType")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("itmName")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("itmCount")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("itmBoxed")
        '
        'cellColumnManagerRow2Column15
        '
        Me.cellColumnManagerRow2Column15.Initialize("itmLeast")
        '
        'cellColumnManagerRow2Column16
        '
        Me.cellColumnManagerRow2Column16.Initialize("itmOver")
        '
        'cellColumnManagerRow2Column17
        '
        Me.cellColumnManagerRow2Column17.Initialize("itmID")
        '
        'cellColumnManagerRow2Column18
        '
        Me.cellColumnManagerRow2Column18.Initialize("itmDest")
        '
        'toolEntry
        '
        Me.toolEntry.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnLabel, Me.btnRefresh})
        Me.toolEntry.Location = New System.Drawing.Point(0, 0)
        Me.toolEntry.Name = "toolEntry"
        Me.toolEntry.Size = New System.Drawing.Size(1136, 25)
        Me.toolEntry.TabIndex = 1
        Me.toolEntry.Text = "ToolStrip1"
        '
        'btnLabel
        '
        Me.btnLabel.Image = CType(resources.GetObject("btnLabel.Image"), System.Drawing.Image)
        Me.btnLabel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLabel.Name = "btnLabel"
        Me.btnLabel.Size = New System.Drawing.Size(135, 22)
        Me.btnLabel.Text = "Этикетка логистики"
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 520)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1136, 130)
        Me.Panel1.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Open Sans Extrabold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 28)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Н/д"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Open Sans Extrabold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(166, 28)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Без упаковки"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Наименование:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Коробка:"
        '
        'frmQueuePack
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1486, 681)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Name = "frmQueuePack"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Пакет отправления"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.grdBoxes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolBox.ResumeLayout(False)
        Me.toolBox.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolEntry.ResumeLayout(False)
        Me.toolEntry.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents toolBox As System.Windows.Forms.ToolStrip
    Friend WithEvents grdBoxes As Xceed.Grid.GridControl
    Friend WithEvents boxID As Xceed.Grid.Column
    Friend WithEvents boxDest As Xceed.Grid.Column
    Friend WithEvents boxItems As Xceed.Grid.Column
    Friend WithEvents boxWeight As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnPrintBox As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmCode As Xceed.Grid.Column
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmCount As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents toolEntry As System.Windows.Forms.ToolStrip
    Friend WithEvents btnLabel As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmBoxed As Xceed.Grid.Column
    Friend WithEvents itmLeast As Xceed.Grid.Column
    Friend WithEvents itmOver As Xceed.Grid.Column
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmDest As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column16 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column17 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAddBox As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuNoBox As System.Windows.Forms.ToolStripDropDownButton
End Class
