<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashInfo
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
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdHistory = New Xceed.Grid.GridControl()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmSaldo = New Xceed.Grid.Column()
        Me.itmIn = New Xceed.Grid.Column()
        Me.itmOut = New Xceed.Grid.Column()
        Me.itmEndSaldo = New Xceed.Grid.Column()
        Me.itmSaldoDiff = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmDescIn = New Xceed.Grid.Column()
        Me.itmDescOut = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.detailGridTemplate1 = New Xceed.Grid.DetailGrid()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmClient = New Xceed.Grid.Column()
        Me.itmSumm = New Xceed.Grid.Column()
        Me.itmProvodka = New Xceed.Grid.Column()
        Me.itmCont = New Xceed.Grid.Column()
        Me.itmDes = New Xceed.Grid.Column()
        Me.itmAuthoe = New Xceed.Grid.Column()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column16 = New Xceed.Grid.DataCell()
        Me.SummaryRow2 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow2itmID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmClient = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmSumm = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmProvodka = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmCont = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmDes = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2Column1 = New Xceed.Grid.SummaryCell()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDescIn = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDescOut = New Xceed.Grid.SummaryCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSaldoBegin = New System.Windows.Forms.Label()
        Me.treeDevs = New System.Windows.Forms.TreeView()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(914, 25)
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
        'grdHistory
        '
        Me.grdHistory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdHistory.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdHistory.Columns.Add(Me.itmDate)
        Me.grdHistory.Columns.Add(Me.itmSaldo)
        Me.grdHistory.Columns.Add(Me.itmIn)
        Me.grdHistory.Columns.Add(Me.itmOut)
        Me.grdHistory.Columns.Add(Me.itmEndSaldo)
        Me.grdHistory.Columns.Add(Me.itmSaldoDiff)
        Me.grdHistory.DataRowTemplate = Me.dataRowTemplate1
        Me.grdHistory.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdHistory.GridLineColor = System.Drawing.Color.LightGray
        Me.grdHistory.HideSelection = True
        Me.grdHistory.Location = New System.Drawing.Point(245, 71)
        Me.grdHistory.Name = "grdHistory"
        Me.grdHistory.ReadOnly = True
        Me.grdHistory.RowSelectorPane.Visible = False
        Me.grdHistory.Size = New System.Drawing.Size(669, 204)
        Me.grdHistory.TabIndex = 5
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "d"
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 0
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmSaldo
        '
        Me.itmSaldo.FormatSpecifier = "n"
        Me.itmSaldo.Title = "Баланс на начало"
        Me.itmSaldo.VisibleIndex = 1
        Me.itmSaldo.Initialize("itmSaldo", GetType(Double))
        '
        'itmIn
        '
        Me.itmIn.FormatSpecifier = "n"
        Me.itmIn.Title = "Приход"
        Me.itmIn.VisibleIndex = 2
        Me.itmIn.Initialize("itmIn", GetType(Double))
        '
        'itmOut
        '
        Me.itmOut.FormatSpecifier = "n"
        Me.itmOut.Title = "Расход"
        Me.itmOut.VisibleIndex = 3
        Me.itmOut.Initialize("itmOut", GetType(Double))
        '
        'itmEndSaldo
        '
        Me.itmEndSaldo.FormatSpecifier = "n"
        Me.itmEndSaldo.Title = "Баланс на конец"
        Me.itmEndSaldo.VisibleIndex = 4
        Me.itmEndSaldo.Initialize("itmEndSaldo", GetType(Double))
        '
        'itmSaldoDiff
        '
        Me.itmSaldoDiff.FormatSpecifier = "n"
        Me.itmSaldoDiff.Title = "Изменение"
        Me.itmSaldoDiff.VisibleIndex = 5
        Me.itmSaldoDiff.Initialize("itmSaldoDiff", GetType(Double))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmDate")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmSaldo")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmIn")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmOut")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmEndSaldo")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmSaldoDiff")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmSaldo")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmIn")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmOut")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmEndSaldo")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmSaldoDiff")
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmDescIn)
        Me.grdItems.Columns.Add(Me.itmDescOut)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate2
        Me.grdItems.DetailGridTemplates.Add(Me.detailGridTemplate1)
        Me.grdItems.FixedFooterRows.Add(Me.SummaryRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(245, 341)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(669, 283)
        Me.grdItems.TabIndex = 7
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmType
        '
        Me.itmType.Title = "Описание"
        Me.itmType.VisibleIndex = 0
        Me.itmType.Width = 384
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmDescIn
        '
        Me.itmDescIn.FormatSpecifier = "n"
        Me.itmDescIn.Title = "Приход"
        Me.itmDescIn.VisibleIndex = 1
        Me.itmDescIn.Initialize("itmDescIn", GetType(Double))
        '
        'itmDescOut
        '
        Me.itmDescOut.FormatSpecifier = "n"
        Me.itmDescOut.Title = "Расход"
        Me.itmDescOut.VisibleIndex = 2
        Me.itmDescOut.Initialize("itmDescOut", GetType(Double))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.ReadOnly = True
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("itmType")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("itmDescIn")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("itmDescOut")
        '
        'detailGridTemplate1
        '
        Me.detailGridTemplate1.Collapsed = True
        Me.detailGridTemplate1.Columns.Add(Me.itmID)
        Me.detailGridTemplate1.Columns.Add(Me.itmClient)
        Me.detailGridTemplate1.Columns.Add(Me.itmSumm)
        Me.detailGridTemplate1.Columns.Add(Me.itmProvodka)
        Me.detailGridTemplate1.Columns.Add(Me.itmCont)
        Me.detailGridTemplate1.Columns.Add(Me.itmDes)
        Me.detailGridTemplate1.Columns.Add(Me.itmAuthoe)
        Me.detailGridTemplate1.DataRowTemplate = Me.dataRowTemplate3
        Me.detailGridTemplate1.FooterRows.Add(Me.SummaryRow2)
        Me.detailGridTemplate1.HeaderRows.Add(Me.ColumnManagerRow3)
        '
        'itmID
        '
        Me.itmID.Title = "Реализация"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 93
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmClient
        '
        Me.itmClient.Title = "Клиент"
        Me.itmClient.VisibleIndex = 2
        Me.itmClient.Width = 222
        Me.itmClient.Initialize("itmClient", GetType(String))
        '
        'itmSumm
        '
        Me.itmSumm.FormatSpecifier = "n"
        Me.itmSumm.Title = "Сумма"
        Me.itmSumm.VisibleIndex = 4
        Me.itmSumm.Initialize("itmSumm", GetType(Double))
        '
        'itmProvodka
        '
        Me.itmProvodka.FormatSpecifier = "n"
        Me.itmProvodka.Title = "Проводка"
        Me.itmProvodka.VisibleIndex = 3
        Me.itmProvodka.Initialize("itmProvodka", GetType(Double))
        '
        'itmCont
        '
        Me.itmCont.Title = "Договор"
        Me.itmCont.VisibleIndex = 1
        Me.itmCont.Initialize("itmCont", GetType(Integer))
        '
        'itmDes
        '
        Me.itmDes.Title = "Комментарий"
        Me.itmDes.VisibleIndex = 5
        Me.itmDes.Width = 339
        Me.itmDes.Initialize("itmDes", GetType(String))
        '
        'itmAuthoe
        '
        Me.itmAuthoe.Title = "Автор"
        Me.itmAuthoe.VisibleIndex = 6
        Me.itmAuthoe.Width = 131
        Me.itmAuthoe.Initialize("itmAuthoe", GetType(String))
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column1)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column12)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column13)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column14)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column11)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column15)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column16)
        Me.dataRowTemplate3.MinHeight = 21
        Me.dataRowTemplate3.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate3Column1
        '
        Me.celldataRowTemplate3Column1.Initialize("itmID")
        '
        'celldataRowTemplate3Column12
        '
        Me.celldataRowTemplate3Column12.Initialize("itmClient")
        '
        'celldataRowTemplate3Column13
        '
        Me.celldataRowTemplate3Column13.Initialize("itmSumm")
        '
        'celldataRowTemplate3Column14
        '
        Me.celldataRowTemplate3Column14.Initialize("itmProvodka")
        '
        'celldataRowTemplate3Column11
        '
        Me.celldataRowTemplate3Column11.Initialize("itmCont")
        '
        'celldataRowTemplate3Column15
        '
        Me.celldataRowTemplate3Column15.Initialize("itmDes")
        '
        'celldataRowTemplate3Column16
        '
        Me.celldataRowTemplate3Column16.Initialize("itmAuthoe")
        '
        'SummaryRow2
        '
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmID)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmClient)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmSumm)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmProvodka)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmCont)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmDes)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2Column1)
        Me.SummaryRow2.MinHeight = 21
        Me.SummaryRow2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow2itmID
        '
        Me.cellSummaryRow2itmID.Initialize("itmID")
        '
        'cellSummaryRow2itmClient
        '
        Me.cellSummaryRow2itmClient.Initialize("itmClient")
        '
        'cellSummaryRow2itmSumm
        '
        Me.cellSummaryRow2itmSumm.Initialize("itmSumm")
        '
        'cellSummaryRow2itmProvodka
        '
        Me.cellSummaryRow2itmProvodka.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow2itmProvodka.Initialize("itmProvodka")
        '
        'cellSummaryRow2itmCont
        '
        Me.cellSummaryRow2itmCont.Initialize("itmCont")
        '
        'cellSummaryRow2itmDes
        '
        Me.cellSummaryRow2itmDes.Initialize("itmDes")
        '
        'cellSummaryRow2Column1
        '
        Me.cellSummaryRow2Column1.Initialize("itmAuthoe")
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column1)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column12)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column13)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column14)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column11)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column15)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column16)
        '
        'cellColumnManagerRow3Column1
        '
        Me.cellColumnManagerRow3Column1.Initialize("itmID")
        '
        'cellColumnManagerRow3Column12
        '
        Me.cellColumnManagerRow3Column12.Initialize("itmClient")
        '
        'cellColumnManagerRow3Column13
        '
        Me.cellColumnManagerRow3Column13.Initialize("itmSumm")
        '
        'cellColumnManagerRow3Column14
        '
        Me.cellColumnManagerRow3Column14.Initialize("itmProvodka")
        '
        'cellColumnManagerRow3Column11
        '
        Me.cellColumnManagerRow3Column11.Initialize("itmCont")
        '
        'cellColumnManagerRow3Column15
        '
        Me.cellColumnManagerRow3Column15.Initialize("itmDes")
        '
        'cellColumnManagerRow3Column16
        '
        Me.cellColumnManagerRow3Column16.Initialize("itmAuthoe")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmType)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDescIn)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDescOut)
        Me.SummaryRow1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmType
        '
        Me.cellSummaryRow1itmType.Initialize("itmType")
        '
        'cellSummaryRow1itmDescIn
        '
        Me.cellSummaryRow1itmDescIn.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmDescIn.Initialize("itmDescIn")
        '
        'cellSummaryRow1itmDescOut
        '
        Me.cellSummaryRow1itmDescOut.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmDescOut.Initialize("itmDescOut")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column12)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("itmType")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("itmDescIn")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("itmDescOut")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(297, 285)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Обороты на:"
        '
        'calDate
        '
        Me.calDate.Location = New System.Drawing.Point(375, 281)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(143, 21)
        Me.calDate.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(247, 317)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Баланс на начало дня:"
        '
        'lblSaldoBegin
        '
        Me.lblSaldoBegin.AutoSize = True
        Me.lblSaldoBegin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblSaldoBegin.Location = New System.Drawing.Point(375, 317)
        Me.lblSaldoBegin.Name = "lblSaldoBegin"
        Me.lblSaldoBegin.Size = New System.Drawing.Size(31, 13)
        Me.lblSaldoBegin.TabIndex = 10
        Me.lblSaldoBegin.Text = "0.00"
        '
        'treeDevs
        '
        Me.treeDevs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.treeDevs.Location = New System.Drawing.Point(6, 33)
        Me.treeDevs.Name = "treeDevs"
        Me.treeDevs.Size = New System.Drawing.Size(232, 591)
        Me.treeDevs.TabIndex = 11
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(244, 33)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(186, 25)
        Me.lblTitle.TabIndex = 8
        Me.lblTitle.Text = "Сводка по договору"
        '
        'frmCashInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(920, 630)
        Me.Controls.Add(Me.treeDevs)
        Me.Controls.Add(Me.lblSaldoBegin)
        Me.Controls.Add(Me.calDate)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.grdHistory)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmCashInfo"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Сводка по кассе"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdHistory As Xceed.Grid.GridControl
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents itmSaldo As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents itmDescIn As Xceed.Grid.Column
    Friend WithEvents itmDescOut As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmIn As Xceed.Grid.Column
    Friend WithEvents itmOut As Xceed.Grid.Column
    Friend WithEvents itmEndSaldo As Xceed.Grid.Column
    Friend WithEvents itmSaldoDiff As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSaldoBegin As System.Windows.Forms.Label
    Friend WithEvents treeDevs As System.Windows.Forms.TreeView
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmType As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDescIn As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDescOut As Xceed.Grid.SummaryCell
    Friend WithEvents detailGridTemplate1 As Xceed.Grid.DetailGrid
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmClient As Xceed.Grid.Column
    Friend WithEvents itmSumm As Xceed.Grid.Column
    Friend WithEvents itmProvodka As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate3Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column14 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow3Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents itmCont As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column11 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow3Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmDes As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow3Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SummaryRow2 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow2itmID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow2itmClient As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow2itmSumm As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow2itmProvodka As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow2itmCont As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow2itmDes As Xceed.Grid.SummaryCell
    Friend WithEvents itmAuthoe As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow2Column1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow3Column16 As Xceed.Grid.ColumnManagerCell
End Class
