<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrder
    Inherits System.Windows.Forms.Form

    'Форма переопределяет метод Dispose для очистки списка компонентов.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrder))
        Me.splPrimary = New System.Windows.Forms.SplitContainer()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnkContract = New System.Windows.Forms.LinkLabel()
        Me.lblSumm = New System.Windows.Forms.Label()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmArt = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmCount = New Xceed.Grid.Column()
        Me.itmPrice = New Xceed.Grid.Column()
        Me.itmSumm = New Xceed.Grid.Column()
        Me.itmSource = New Xceed.Grid.Column()
        Me.itmShip = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.Group1 = New Xceed.Grid.Group()
        Me.GroupManagerRow1 = New Xceed.Grid.GroupManagerRow()
        Me.toolSearch = New System.Windows.Forms.ToolStrip()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnToWork = New System.Windows.Forms.ToolStripButton()
        Me.ctxContract = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnEditContract = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSetSaleContract = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSetBank = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.splPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splPrimary.Panel1.SuspendLayout()
        Me.splPrimary.Panel2.SuspendLayout()
        Me.splPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolSearch.SuspendLayout()
        Me.toolPrimary.SuspendLayout()
        Me.ctxContract.SuspendLayout()
        Me.SuspendLayout()
        '
        'splPrimary
        '
        Me.splPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splPrimary.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splPrimary.Location = New System.Drawing.Point(3, 28)
        Me.splPrimary.Name = "splPrimary"
        '
        'splPrimary.Panel1
        '
        Me.splPrimary.Panel1.Controls.Add(Me.Label1)
        Me.splPrimary.Panel1.Controls.Add(Me.lnkContract)
        Me.splPrimary.Panel1.Controls.Add(Me.lblSumm)
        Me.splPrimary.Panel1.Controls.Add(Me.grdItems)
        '
        'splPrimary.Panel2
        '
        Me.splPrimary.Panel2.BackColor = System.Drawing.Color.White
        Me.splPrimary.Panel2.Controls.Add(Me.toolSearch)
        Me.splPrimary.Panel2.Controls.Add(Me.lblSearch)
        Me.splPrimary.Size = New System.Drawing.Size(1082, 595)
        Me.splPrimary.SplitterDistance = 643
        Me.splPrimary.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "На договор:"
        '
        'lnkContract
        '
        Me.lnkContract.Location = New System.Drawing.Point(82, 13)
        Me.lnkContract.Name = "lnkContract"
        Me.lnkContract.Size = New System.Drawing.Size(354, 46)
        Me.lnkContract.TabIndex = 3
        Me.lnkContract.TabStop = True
        Me.lnkContract.Text = "LinkLabel1"
        '
        'lblSumm
        '
        Me.lblSumm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSumm.Font = New System.Drawing.Font("Segoe UI Light", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblSumm.Location = New System.Drawing.Point(442, 13)
        Me.lblSumm.Name = "lblSumm"
        Me.lblSumm.Size = New System.Drawing.Size(198, 42)
        Me.lblSumm.TabIndex = 2
        Me.lblSumm.Text = "0,00"
        Me.lblSumm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmArt)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmPrice)
        Me.grdItems.Columns.Add(Me.itmSumm)
        Me.grdItems.Columns.Add(Me.itmSource)
        Me.grdItems.Columns.Add(Me.itmShip)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.GroupTemplates.Add(Me.Group1)
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(3, 67)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(637, 525)
        Me.grdItems.TabIndex = 0
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmArt
        '
        Me.itmArt.Title = "Артикул"
        Me.itmArt.VisibleIndex = 0
        Me.itmArt.Width = 58
        Me.itmArt.Initialize("itmArt", GetType(String))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 2
        Me.itmName.Width = 238
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmCount
        '
        Me.itmCount.FormatSpecifier = "n"
        Me.itmCount.Title = "Кол-во"
        Me.itmCount.VisibleIndex = 3
        Me.itmCount.Width = 61
        Me.itmCount.Initialize("itmCount", GetType(Double))
        '
        'itmPrice
        '
        Me.itmPrice.FormatSpecifier = "n"
        Me.itmPrice.Title = "Цена"
        Me.itmPrice.VisibleIndex = 4
        Me.itmPrice.Width = 78
        Me.itmPrice.Initialize("itmPrice", GetType(Double))
        '
        'itmSumm
        '
        Me.itmSumm.FormatSpecifier = "n"
        Me.itmSumm.Title = "Сумма"
        Me.itmSumm.VisibleIndex = 5
        Me.itmSumm.Width = 87
        Me.itmSumm.Initialize("itmSumm", GetType(Double))
        '
        'itmSource
        '
        Me.itmSource.Title = "Каталог"
        Me.itmSource.Visible = False
        Me.itmSource.VisibleIndex = 1
        Me.itmSource.Width = 3
        Me.itmSource.WordWrap = False
        Me.itmSource.Initialize("itmSource", GetType(String))
        '
        'itmShip
        '
        Me.itmShip.Title = "Срок"
        Me.itmShip.VisibleIndex = 6
        Me.itmShip.Width = 37
        Me.itmShip.Initialize("itmShip", GetType(Integer))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.AutoHeightMode = Xceed.Grid.AutoHeightMode.Grow
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmArt")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmName")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.ReadOnly = False
        Me.celldataRowTemplate1Column12.Initialize("itmCount")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmPrice")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmSumm")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmSource")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmShip")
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
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmArt")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmName")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmCount")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmPrice")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmSumm")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmSource")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmShip")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.Visible = False
        '
        'Group1
        '
        Me.Group1.GroupBy = "itmSource"
        Me.Group1.HeaderRows.Add(Me.GroupManagerRow1)
        Me.Group1.SideMargin.Visible = False
        '
        'GroupManagerRow1
        '
        Me.GroupManagerRow1.BackColor = System.Drawing.Color.White
        Me.GroupManagerRow1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupManagerRow1.TitleFormat = "%ColumnTitle% : %GroupTitle% - %DataRowCount% зап."
        '
        'toolSearch
        '
        Me.toolSearch.BackColor = System.Drawing.SystemColors.Control
        Me.toolSearch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtSearch})
        Me.toolSearch.Location = New System.Drawing.Point(0, 0)
        Me.toolSearch.Name = "toolSearch"
        Me.toolSearch.Padding = New System.Windows.Forms.Padding(0, 1, 1, 2)
        Me.toolSearch.Size = New System.Drawing.Size(435, 26)
        Me.toolSearch.TabIndex = 0
        Me.toolSearch.Text = "ToolStrip1"
        '
        'txtSearch
        '
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(200, 23)
        '
        'lblSearch
        '
        Me.lblSearch.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSearch.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblSearch.Location = New System.Drawing.Point(15, 276)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(407, 41)
        Me.lblSearch.TabIndex = 1
        Me.lblSearch.Text = "Введите строку для поиска и нажмите кнопку каталога, в котором необходимо осущест" & _
    "вить поиск"
        Me.lblSearch.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnToWork})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1082, 25)
        Me.toolPrimary.TabIndex = 1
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
        'btnToWork
        '
        Me.btnToWork.Image = CType(resources.GetObject("btnToWork.Image"), System.Drawing.Image)
        Me.btnToWork.Name = "btnToWork"
        Me.btnToWork.Size = New System.Drawing.Size(75, 22)
        Me.btnToWork.Text = "В работу"
        '
        'ctxContract
        '
        Me.ctxContract.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnEditContract, Me.ToolStripSeparator2, Me.btnSetSaleContract, Me.btnSetBank})
        Me.ctxContract.Name = "ctxContract"
        Me.ctxContract.Size = New System.Drawing.Size(251, 76)
        '
        'btnEditContract
        '
        Me.btnEditContract.Name = "btnEditContract"
        Me.btnEditContract.Size = New System.Drawing.Size(250, 22)
        Me.btnEditContract.Text = "Открыть"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(247, 6)
        '
        'btnSetSaleContract
        '
        Me.btnSetSaleContract.Name = "btnSetSaleContract"
        Me.btnSetSaleContract.Size = New System.Drawing.Size(250, 22)
        Me.btnSetSaleContract.Text = "Установить розничный договор"
        '
        'btnSetBank
        '
        Me.btnSetBank.Name = "btnSetBank"
        Me.btnSetBank.Size = New System.Drawing.Size(250, 22)
        Me.btnSetBank.Text = "Оплата банковской картой"
        Me.btnSetBank.Visible = False
        '
        'frmOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1088, 626)
        Me.Controls.Add(Me.splPrimary)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmOrder"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Новый заказ"
        Me.splPrimary.Panel1.ResumeLayout(False)
        Me.splPrimary.Panel1.PerformLayout()
        Me.splPrimary.Panel2.ResumeLayout(False)
        Me.splPrimary.Panel2.PerformLayout()
        CType(Me.splPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splPrimary.ResumeLayout(False)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolSearch.ResumeLayout(False)
        Me.toolSearch.PerformLayout()
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        Me.ctxContract.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents splPrimary As System.Windows.Forms.SplitContainer
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolSearch As System.Windows.Forms.ToolStrip
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmArt As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmCount As Xceed.Grid.Column
    Friend WithEvents itmPrice As Xceed.Grid.Column
    Friend WithEvents itmSumm As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents lblSumm As System.Windows.Forms.Label
    Friend WithEvents lnkContract As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnToWork As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents itmSource As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents Group1 As Xceed.Grid.Group
    Friend WithEvents GroupManagerRow1 As Xceed.Grid.GroupManagerRow
    Friend WithEvents itmShip As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ctxContract As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnEditContract As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSetSaleContract As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSetBank As System.Windows.Forms.ToolStripMenuItem
End Class
