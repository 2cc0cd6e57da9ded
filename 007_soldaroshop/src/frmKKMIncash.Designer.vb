<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmKKMIncash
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKKMIncash))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFresresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPrint = New System.Windows.Forms.ToolStripButton()
        Me.btnReturn = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmSumm = New Xceed.Grid.Column()
        Me.itmAccepted = New Xceed.Grid.Column()
        Me.itmAcceptor = New Xceed.Grid.Column()
        Me.itmAcceptDate = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmRealAccepted = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.detailGridTemplate1 = New Xceed.Grid.DetailGrid()
        Me.outID = New Xceed.Grid.Column()
        Me.outType = New Xceed.Grid.Column()
        Me.outDate = New Xceed.Grid.Column()
        Me.outSumm = New Xceed.Grid.Column()
        Me.outComment = New Xceed.Grid.Column()
        Me.outAuthor = New Xceed.Grid.Column()
        Me.outCount = New Xceed.Grid.Column()
        Me.outContTitle = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column17 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column11 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column12 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column13 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column14 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column15 = New Xceed.Grid.SummaryCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.pnlPrimary = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.pnlNav = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlNavContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.chkOnlyMy = New System.Windows.Forms.CheckBox()
        Me.chkUnChecked = New System.Windows.Forms.CheckBox()
        Me.itmTown = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.cellSummaryRow1Column16 = New Xceed.Grid.SummaryCell()
        Me.itmWh = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell()
        Me.cellSummaryRow1Column17 = New Xceed.Grid.SummaryCell()
        Me.itmDev = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column110 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column110 = New Xceed.Grid.DataCell()
        Me.cellSummaryRow1Column18 = New Xceed.Grid.SummaryCell()
        Me.itmSafe = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column111 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column111 = New Xceed.Grid.DataCell()
        Me.cellSummaryRow1Column19 = New Xceed.Grid.SummaryCell()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlNav, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNav.SuspendLayout()
        Me.pnlNavContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnFresresh, Me.ToolStripSeparator2, Me.btnPrint, Me.btnReturn})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1693, 25)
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
        'btnFresresh
        '
        Me.btnFresresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFresresh.Image = CType(resources.GetObject("btnFresresh.Image"), System.Drawing.Image)
        Me.btnFresresh.Name = "btnFresresh"
        Me.btnFresresh.Size = New System.Drawing.Size(23, 22)
        Me.btnFresresh.Text = "Обновить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnPrint
        '
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(66, 22)
        Me.btnPrint.Text = "Печать"
        '
        'btnReturn
        '
        Me.btnReturn.Image = CType(resources.GetObject("btnReturn.Image"), System.Drawing.Image)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(152, 22)
        Me.btnReturn.Text = "Отменить инкассацию"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmSumm)
        Me.grdItems.Columns.Add(Me.itmAccepted)
        Me.grdItems.Columns.Add(Me.itmAcceptor)
        Me.grdItems.Columns.Add(Me.itmAcceptDate)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmRealAccepted)
        Me.grdItems.Columns.Add(Me.itmTown)
        Me.grdItems.Columns.Add(Me.itmWh)
        Me.grdItems.Columns.Add(Me.itmDev)
        Me.grdItems.Columns.Add(Me.itmSafe)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.DetailGridTemplates.Add(Me.detailGridTemplate1)
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedFooterRows.Add(Me.SummaryRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(255, 31)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1438, 643)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Пакет"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 49
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmDate
        '
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 1
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmSumm
        '
        Me.itmSumm.FormatSpecifier = "n"
        Me.itmSumm.Title = "Инкассировано"
        Me.itmSumm.VisibleIndex = 7
        Me.itmSumm.Width = 95
        Me.itmSumm.Initialize("itmSumm", GetType(Double))
        '
        'itmAccepted
        '
        Me.itmAccepted.FormatSpecifier = "n"
        Me.itmAccepted.NullText = "Нет"
        Me.itmAccepted.Title = "Принято"
        Me.itmAccepted.VisibleIndex = 9
        Me.itmAccepted.Initialize("itmAccepted", GetType(Double))
        '
        'itmAcceptor
        '
        Me.itmAcceptor.NullText = "Нет"
        Me.itmAcceptor.Title = "Кем"
        Me.itmAcceptor.VisibleIndex = 10
        Me.itmAcceptor.Width = 129
        Me.itmAcceptor.Initialize("itmAcceptor", GetType(String))
        '
        'itmAcceptDate
        '
        Me.itmAcceptDate.NullText = "Нет"
        Me.itmAcceptDate.Title = "Когда"
        Me.itmAcceptDate.VisibleIndex = 11
        Me.itmAcceptDate.Width = 140
        Me.itmAcceptDate.Initialize("itmAcceptDate", GetType(Date))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 3
        Me.itmAuthor.Width = 135
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmRealAccepted
        '
        Me.itmRealAccepted.FormatSpecifier = "n"
        Me.itmRealAccepted.Title = "Прикреплено"
        Me.itmRealAccepted.VisibleIndex = 8
        Me.itmRealAccepted.Width = 83
        Me.itmRealAccepted.Initialize("itmRealAccepted", GetType(Double))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column18)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column19)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column110)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column111)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmDate")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmSumm")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmAccepted")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmAcceptor")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmAcceptDate")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.ForeColor = System.Drawing.Color.OrangeRed
        Me.celldataRowTemplate1Column12.Initialize("itmRealAccepted")
        '
        'detailGridTemplate1
        '
        Me.detailGridTemplate1.Collapsed = True
        Me.detailGridTemplate1.Columns.Add(Me.outID)
        Me.detailGridTemplate1.Columns.Add(Me.outType)
        Me.detailGridTemplate1.Columns.Add(Me.outDate)
        Me.detailGridTemplate1.Columns.Add(Me.outSumm)
        Me.detailGridTemplate1.Columns.Add(Me.outComment)
        Me.detailGridTemplate1.Columns.Add(Me.outAuthor)
        Me.detailGridTemplate1.Columns.Add(Me.outCount)
        Me.detailGridTemplate1.Columns.Add(Me.outContTitle)
        Me.detailGridTemplate1.DataRowTemplate = Me.dataRowTemplate2
        Me.detailGridTemplate1.HeaderRows.Add(Me.ColumnManagerRow2)
        '
        'outID
        '
        Me.outID.Title = "Рег. №"
        Me.outID.VisibleIndex = 0
        Me.outID.Width = 69
        Me.outID.Initialize("outID", GetType(Integer))
        '
        'outType
        '
        Me.outType.Title = "Тип"
        Me.outType.VisibleIndex = 5
        Me.outType.Width = 204
        Me.outType.Initialize("outType", GetType(String))
        '
        'outDate
        '
        Me.outDate.Title = "Дата"
        Me.outDate.VisibleIndex = 1
        Me.outDate.Width = 79
        Me.outDate.Initialize("outDate", GetType(Date))
        '
        'outSumm
        '
        Me.outSumm.Title = "Сумма"
        Me.outSumm.VisibleIndex = 6
        Me.outSumm.Initialize("outSumm", GetType(Double))
        '
        'outComment
        '
        Me.outComment.Title = "Комментарий"
        Me.outComment.VisibleIndex = 7
        Me.outComment.Width = 219
        Me.outComment.Initialize("outComment", GetType(String))
        '
        'outAuthor
        '
        Me.outAuthor.Title = "Автор"
        Me.outAuthor.VisibleIndex = 4
        Me.outAuthor.Width = 120
        Me.outAuthor.Initialize("outAuthor", GetType(String))
        '
        'outCount
        '
        Me.outCount.Title = "Договор"
        Me.outCount.VisibleIndex = 2
        Me.outCount.Width = 63
        Me.outCount.Initialize("outCount", GetType(Integer))
        '
        'outContTitle
        '
        Me.outContTitle.Title = "Наименование договора"
        Me.outContTitle.VisibleIndex = 3
        Me.outContTitle.Initialize("outContTitle", GetType(String))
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
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("outID")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("outType")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("outDate")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("outSumm")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("outComment")
        '
        'celldataRowTemplate2Column15
        '
        Me.celldataRowTemplate2Column15.Initialize("outAuthor")
        '
        'celldataRowTemplate2Column16
        '
        Me.celldataRowTemplate2Column16.Initialize("outCount")
        '
        'celldataRowTemplate2Column17
        '
        Me.celldataRowTemplate2Column17.Initialize("outContTitle")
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
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("outID")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("outType")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("outDate")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("outSumm")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("outComment")
        '
        'cellColumnManagerRow2Column15
        '
        Me.cellColumnManagerRow2Column15.Initialize("outAuthor")
        '
        'cellColumnManagerRow2Column16
        '
        Me.cellColumnManagerRow2Column16.Initialize("outCount")
        '
        'cellColumnManagerRow2Column17
        '
        Me.cellColumnManagerRow2Column17.Initialize("outContTitle")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmID)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDate)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column11)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column12)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column13)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column14)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column15)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column16)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column17)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column18)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column19)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmID
        '
        Me.cellSummaryRow1itmID.Initialize("itmID")
        '
        'cellSummaryRow1itmDate
        '
        Me.cellSummaryRow1itmDate.Initialize("itmDate")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column1.Initialize("itmSumm")
        '
        'cellSummaryRow1Column11
        '
        Me.cellSummaryRow1Column11.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column11.Initialize("itmAccepted")
        '
        'cellSummaryRow1Column12
        '
        Me.cellSummaryRow1Column12.Initialize("itmAcceptor")
        '
        'cellSummaryRow1Column13
        '
        Me.cellSummaryRow1Column13.Initialize("itmAcceptDate")
        '
        'cellSummaryRow1Column14
        '
        Me.cellSummaryRow1Column14.Initialize("itmAuthor")
        '
        'cellSummaryRow1Column15
        '
        Me.cellSummaryRow1Column15.Initialize("itmRealAccepted")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column110)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column111)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmSumm")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmAccepted")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmAcceptor")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmAcceptDate")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmRealAccepted")
        '
        'pnlPrimary
        '
        Me.pnlPrimary.ContainerControl = Me
        Me.pnlPrimary.OfficeColorScheme = Janus.Windows.UI.OfficeColorScheme.Black
        Me.pnlPrimary.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        Me.pnlNav.Id = New System.Guid("adff4ae1-ebea-4336-ae8b-601c38bfc6ee")
        Me.pnlPrimary.Panels.Add(Me.pnlNav)
        Me.pnlPrimary.BeginPanelInfo()
        Me.pnlPrimary.AddDockPanelInfo(New System.Guid("adff4ae1-ebea-4336-ae8b-601c38bfc6ee"), Janus.Windows.UI.Dock.PanelDockStyle.Left, New System.Drawing.Size(249, 643), True)
        Me.pnlPrimary.AddFloatingPanelInfo(New System.Guid("adff4ae1-ebea-4336-ae8b-601c38bfc6ee"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.pnlPrimary.EndPanelInfo()
        '
        'pnlNav
        '
        Me.pnlNav.InnerContainer = Me.pnlNavContainer
        Me.pnlNav.Location = New System.Drawing.Point(6, 31)
        Me.pnlNav.Name = "pnlNav"
        Me.pnlNav.Size = New System.Drawing.Size(249, 643)
        Me.pnlNav.TabIndex = 4
        Me.pnlNav.Text = "Навигатор"
        '
        'pnlNavContainer
        '
        Me.pnlNavContainer.Controls.Add(Me.chkOnlyMy)
        Me.pnlNavContainer.Controls.Add(Me.chkUnChecked)
        Me.pnlNavContainer.Location = New System.Drawing.Point(1, 23)
        Me.pnlNavContainer.Name = "pnlNavContainer"
        Me.pnlNavContainer.Size = New System.Drawing.Size(243, 619)
        Me.pnlNavContainer.TabIndex = 0
        '
        'chkOnlyMy
        '
        Me.chkOnlyMy.AutoSize = True
        Me.chkOnlyMy.Checked = True
        Me.chkOnlyMy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOnlyMy.Location = New System.Drawing.Point(16, 37)
        Me.chkOnlyMy.Name = "chkOnlyMy"
        Me.chkOnlyMy.Size = New System.Drawing.Size(83, 17)
        Me.chkOnlyMy.TabIndex = 0
        Me.chkOnlyMy.Text = "Только мои"
        Me.chkOnlyMy.UseVisualStyleBackColor = True
        '
        'chkUnChecked
        '
        Me.chkUnChecked.AutoSize = True
        Me.chkUnChecked.Checked = True
        Me.chkUnChecked.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUnChecked.Location = New System.Drawing.Point(16, 14)
        Me.chkUnChecked.Name = "chkUnChecked"
        Me.chkUnChecked.Size = New System.Drawing.Size(118, 17)
        Me.chkUnChecked.TabIndex = 0
        Me.chkUnChecked.Text = "Скрыть принятые"
        Me.chkUnChecked.UseVisualStyleBackColor = True
        '
        'itmTown
        '
        Me.itmTown.Title = "Город"
        Me.itmTown.VisibleIndex = 4
        Me.itmTown.Initialize("itmTown", GetType(String))
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmTown")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmTown")
        '
        'cellSummaryRow1Column16
        '
        Me.cellSummaryRow1Column16.Initialize("itmTown")
        '
        'itmWh
        '
        Me.itmWh.Title = "Подразделение"
        Me.itmWh.VisibleIndex = 5
        Me.itmWh.Initialize("itmWh", GetType(String))
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmWh")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmWh")
        '
        'cellSummaryRow1Column17
        '
        Me.cellSummaryRow1Column17.Initialize("itmWh")
        '
        'itmDev
        '
        Me.itmDev.Title = "Отдел"
        Me.itmDev.VisibleIndex = 6
        Me.itmDev.Initialize("itmDev", GetType(String))
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmDev")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmDev")
        '
        'cellSummaryRow1Column18
        '
        Me.cellSummaryRow1Column18.Initialize("itmDev")
        '
        'itmSafe
        '
        Me.itmSafe.Title = "Сейф-пакет"
        Me.itmSafe.VisibleIndex = 2
        Me.itmSafe.Initialize("itmSafe", GetType(String))
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmSafe")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmSafe")
        '
        'cellSummaryRow1Column19
        '
        Me.cellSummaryRow1Column19.Initialize("itmSafe")
        '
        'frmKKMIncash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1699, 680)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pnlNav)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmKKMIncash"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Журнал инкассации"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlNav, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNav.ResumeLayout(False)
        Me.pnlNavContainer.ResumeLayout(False)
        Me.pnlNavContainer.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmSumm As Xceed.Grid.Column
    Friend WithEvents itmAccepted As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDate As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1Column1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1Column11 As Xceed.Grid.SummaryCell
    Friend WithEvents itmAcceptor As Xceed.Grid.Column
    Friend WithEvents itmAcceptDate As Xceed.Grid.Column
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellSummaryRow1Column12 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1Column13 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1Column14 As Xceed.Grid.SummaryCell
    Friend WithEvents btnFresresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pnlPrimary As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents pnlNav As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlNavContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents itmRealAccepted As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column15 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnReturn As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkUnChecked As System.Windows.Forms.CheckBox
    Friend WithEvents chkOnlyMy As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents detailGridTemplate1 As Xceed.Grid.DetailGrid
    Friend WithEvents outID As Xceed.Grid.Column
    Friend WithEvents outType As Xceed.Grid.Column
    Friend WithEvents outDate As Xceed.Grid.Column
    Friend WithEvents outSumm As Xceed.Grid.Column
    Friend WithEvents outComment As Xceed.Grid.Column
    Friend WithEvents outAuthor As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column15 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents outCount As Xceed.Grid.Column
    Friend WithEvents outContTitle As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column16 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmTown As Xceed.Grid.Column
    Friend WithEvents itmWh As Xceed.Grid.Column
    Friend WithEvents itmDev As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column16 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1Column17 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1Column18 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmSafe As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column19 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
End Class
