<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJournal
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJournal))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDel = New System.Windows.Forms.ToolStripButton()
        Me.btnFullDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmAuto = New Xceed.Grid.Column()
        Me.itmClient = New Xceed.Grid.Column()
        Me.itmMaster = New Xceed.Grid.Column()
        Me.itmSumm = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmWH = New Xceed.Grid.Column()
        Me.itmWorkAt = New Xceed.Grid.Column()
        Me.itmMaterials = New Xceed.Grid.Column()
        Me.itmGosNumber = New Xceed.Grid.Column()
        Me.itmInWork = New Xceed.Grid.Column()
        Me.itmProgress = New Xceed.Grid.Column()
        Me.itmClosed = New Xceed.Grid.Column()
        Me.itmAcc = New Xceed.Grid.Column()
        Me.itmWorkIn = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmCont = New Xceed.Grid.Column()
        Me.wknCar = New Xceed.Grid.Column()
        Me.itmExt = New Xceed.Grid.Column()
        Me.itmComment = New Xceed.Grid.Column()
        Me.itmEnter = New Xceed.Grid.Column()
        Me.itmOut = New Xceed.Grid.Column()
        Me.itmItog = New Xceed.Grid.Column()
        Me.itmDiscReason = New Xceed.Grid.Column()
        Me.itmTimes = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column110 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column111 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column112 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column113 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column114 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column115 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column117 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column118 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column119 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column120 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column121 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column122 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column123 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column116 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column124 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column125 = New Xceed.Grid.DataCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmAuto = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmClient = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmMaster = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmSumm = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmWH = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmWorkAt = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmMaterials = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmGosNumber = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column11 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column12 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column13 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column14 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column16 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column17 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column18 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column19 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column110 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column111 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column112 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column15 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column113 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column114 = New Xceed.Grid.SummaryCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column110 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column111 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column112 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column113 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column114 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column115 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column117 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column118 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column119 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column120 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column121 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column122 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column123 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column116 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column124 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column125 = New Xceed.Grid.ColumnManagerCell()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.chkDetailSum = New System.Windows.Forms.CheckBox()
        Me.rbtFilter = New DevExpress.XtraEditors.RadioGroup()
        Me.calEnd = New System.Windows.Forms.DateTimePicker()
        Me.calBegin = New System.Windows.Forms.DateTimePicker()
        Me.cmbMaster = New System.Windows.Forms.ComboBox()
        Me.ctxItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnChangeMaster = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.rbtFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxItems.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.btnDel, Me.btnFullDelete, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.txtSearch, Me.btnSearch})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1509, 25)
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
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnDel
        '
        Me.btnDel.Image = CType(resources.GetObject("btnDel.Image"), System.Drawing.Image)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(106, 22)
        Me.btnDel.Text = "Аннулировать"
        '
        'btnFullDelete
        '
        Me.btnFullDelete.Image = CType(resources.GetObject("btnFullDelete.Image"), System.Drawing.Image)
        Me.btnFullDelete.Name = "btnFullDelete"
        Me.btnFullDelete.Size = New System.Drawing.Size(136, 22)
        Me.btnFullDelete.Text = "Удалить полностью"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel1.Text = "Поиск"
        '
        'txtSearch
        '
        Me.txtSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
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
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmAuto)
        Me.grdItems.Columns.Add(Me.itmClient)
        Me.grdItems.Columns.Add(Me.itmMaster)
        Me.grdItems.Columns.Add(Me.itmSumm)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmWH)
        Me.grdItems.Columns.Add(Me.itmWorkAt)
        Me.grdItems.Columns.Add(Me.itmMaterials)
        Me.grdItems.Columns.Add(Me.itmGosNumber)
        Me.grdItems.Columns.Add(Me.itmInWork)
        Me.grdItems.Columns.Add(Me.itmProgress)
        Me.grdItems.Columns.Add(Me.itmClosed)
        Me.grdItems.Columns.Add(Me.itmAcc)
        Me.grdItems.Columns.Add(Me.itmWorkIn)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmCont)
        Me.grdItems.Columns.Add(Me.wknCar)
        Me.grdItems.Columns.Add(Me.itmExt)
        Me.grdItems.Columns.Add(Me.itmComment)
        Me.grdItems.Columns.Add(Me.itmEnter)
        Me.grdItems.Columns.Add(Me.itmOut)
        Me.grdItems.Columns.Add(Me.itmItog)
        Me.grdItems.Columns.Add(Me.itmDiscReason)
        Me.grdItems.Columns.Add(Me.itmTimes)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.ErrorBackColor = System.Drawing.Color.Khaki
        Me.grdItems.ErrorBehaviors = CType(384, Xceed.Grid.ErrorBehaviors)
        Me.grdItems.ErrorForeColor = System.Drawing.Color.Black
        Me.grdItems.FixedFooterRows.Add(Me.SummaryRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1497, 676)
        Me.grdItems.TabIndex = 0
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.FormatSpecifier = "##\-###"
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 57
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmDate
        '
        Me.itmDate.Title = "Создан"
        Me.itmDate.VisibleIndex = 1
        Me.itmDate.Width = 82
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmAuto
        '
        Me.itmAuto.Title = "Автомобиль"
        Me.itmAuto.VisibleIndex = 16
        Me.itmAuto.Initialize("itmAuto", GetType(String))
        '
        'itmClient
        '
        Me.itmClient.Title = "Клиент"
        Me.itmClient.VisibleIndex = 20
        Me.itmClient.Width = 198
        Me.itmClient.Initialize("itmClient", GetType(String))
        '
        'itmMaster
        '
        Me.itmMaster.Title = "Мастер"
        Me.itmMaster.VisibleIndex = 21
        Me.itmMaster.Width = 113
        Me.itmMaster.Initialize("itmMaster", GetType(String))
        '
        'itmSumm
        '
        Me.itmSumm.FormatSpecifier = "n"
        Me.itmSumm.Title = "Работы"
        Me.itmSumm.Visible = False
        Me.itmSumm.VisibleIndex = 4
        Me.itmSumm.Width = 85
        Me.itmSumm.Initialize("itmSumm", GetType(Double))
        '
        'itmType
        '
        Me.itmType.Title = "Тип"
        Me.itmType.VisibleIndex = 15
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmWH
        '
        Me.itmWH.Title = "Подразделение"
        Me.itmWH.Visible = False
        Me.itmWH.VisibleIndex = 12
        Me.itmWH.Initialize("itmWH", GetType(String))
        '
        'itmWorkAt
        '
        Me.itmWorkAt.Title = "Исполнитель"
        Me.itmWorkAt.Visible = False
        Me.itmWorkAt.VisibleIndex = 14
        Me.itmWorkAt.Initialize("itmWorkAt", GetType(String))
        '
        'itmMaterials
        '
        Me.itmMaterials.FormatSpecifier = "n"
        Me.itmMaterials.Title = "Материалы"
        Me.itmMaterials.Visible = False
        Me.itmMaterials.VisibleIndex = 6
        Me.itmMaterials.Width = 83
        Me.itmMaterials.Initialize("itmMaterials", GetType(Double))
        '
        'itmGosNumber
        '
        Me.itmGosNumber.Title = "Гос. номер"
        Me.itmGosNumber.VisibleIndex = 18
        Me.itmGosNumber.Initialize("itmGosNumber", GetType(String))
        '
        'itmInWork
        '
        Me.itmInWork.Title = "В работе"
        Me.itmInWork.VisibleIndex = 22
        Me.itmInWork.Width = 56
        Me.itmInWork.Initialize("itmInWork", GetType(Integer))
        '
        'itmProgress
        '
        Me.itmProgress.FormatSpecifier = "0\%"
        Me.itmProgress.Title = "Прогресс"
        Me.itmProgress.VisibleIndex = 8
        Me.itmProgress.Width = 48
        Me.itmProgress.Initialize("itmProgress", GetType(Double))
        '
        'itmClosed
        '
        Me.itmClosed.Title = "Закрыт"
        Me.itmClosed.VisibleIndex = 10
        Me.itmClosed.Width = 40
        Me.itmClosed.Initialize("itmClosed", GetType(String))
        '
        'itmAcc
        '
        Me.itmAcc.Title = "Отписан"
        Me.itmAcc.VisibleIndex = 11
        Me.itmAcc.Width = 43
        Me.itmAcc.Initialize("itmAcc", GetType(String))
        '
        'itmWorkIn
        '
        Me.itmWorkIn.Title = "В работе"
        Me.itmWorkIn.VisibleIndex = 25
        Me.itmWorkIn.Width = 84
        Me.itmWorkIn.Initialize("itmWorkIn", GetType(Date))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 23
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmCont
        '
        Me.itmCont.Title = "Договор"
        Me.itmCont.VisibleIndex = 19
        Me.itmCont.Width = 59
        Me.itmCont.Initialize("itmCont", GetType(Integer))
        '
        'wknCar
        '
        Me.wknCar.Title = "Пробег"
        Me.wknCar.VisibleIndex = 17
        Me.wknCar.Width = 79
        Me.wknCar.Initialize("wknCar", GetType(Integer))
        '
        'itmExt
        '
        Me.itmExt.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.itmExt.Title = "Поручение"
        Me.itmExt.Visible = False
        Me.itmExt.VisibleIndex = 13
        Me.itmExt.Width = 21
        Me.itmExt.Initialize("itmExt", GetType(System.Drawing.Image))
        '
        'itmComment
        '
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 24
        Me.itmComment.Width = 148
        Me.itmComment.Initialize("itmComment", GetType(String))
        '
        'itmEnter
        '
        Me.itmEnter.FormatSpecifier = "dd.MM HH:mm"
        Me.itmEnter.Title = "Приемка"
        Me.itmEnter.VisibleIndex = 7
        Me.itmEnter.Width = 89
        Me.itmEnter.Initialize("itmEnter", GetType(Date))
        '
        'itmOut
        '
        Me.itmOut.FormatSpecifier = "dd.MM HH:mm"
        Me.itmOut.Title = "Выдача"
        Me.itmOut.VisibleIndex = 9
        Me.itmOut.Width = 91
        Me.itmOut.Initialize("itmOut", GetType(Date))
        '
        'itmItog
        '
        Me.itmItog.FormatSpecifier = "n"
        Me.itmItog.Title = "Сумма з-н"
        Me.itmItog.VisibleIndex = 3
        Me.itmItog.Width = 78
        Me.itmItog.Initialize("itmItog", GetType(Double))
        '
        'itmDiscReason
        '
        Me.itmDiscReason.Title = "Причина аннулирования"
        Me.itmDiscReason.Visible = False
        Me.itmDiscReason.VisibleIndex = 2
        Me.itmDiscReason.Initialize("itmDiscReason", GetType(String))
        '
        'itmTimes
        '
        Me.itmTimes.Title = "Трудоемкость"
        Me.itmTimes.Visible = False
        Me.itmTimes.VisibleIndex = 5
        Me.itmTimes.Width = 60
        Me.itmTimes.Initialize("itmTimes", GetType(Double))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column18)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column19)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column110)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column111)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column112)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column113)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column114)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column115)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column117)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column118)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column119)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column120)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column121)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column122)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column123)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column116)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column124)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column125)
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
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmAuto")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmClient")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmMaster")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmSumm")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmType")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmWH")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmWorkAt")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmMaterials")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmGosNumber")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmInWork")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("itmProgress")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Initialize("itmClosed")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmAcc")
        '
        'celldataRowTemplate1Column115
        '
        Me.celldataRowTemplate1Column115.Initialize("itmWorkIn")
        '
        'celldataRowTemplate1Column117
        '
        Me.celldataRowTemplate1Column117.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column118
        '
        Me.celldataRowTemplate1Column118.Initialize("itmCont")
        '
        'celldataRowTemplate1Column119
        '
        Me.celldataRowTemplate1Column119.Initialize("wknCar")
        '
        'celldataRowTemplate1Column120
        '
        Me.celldataRowTemplate1Column120.Initialize("itmExt")
        '
        'celldataRowTemplate1Column121
        '
        Me.celldataRowTemplate1Column121.Initialize("itmComment")
        '
        'celldataRowTemplate1Column122
        '
        Me.celldataRowTemplate1Column122.Initialize("itmEnter")
        '
        'celldataRowTemplate1Column123
        '
        Me.celldataRowTemplate1Column123.Initialize("itmOut")
        '
        'celldataRowTemplate1Column116
        '
        Me.celldataRowTemplate1Column116.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column116.Initialize("itmItog")
        '
        'celldataRowTemplate1Column124
        '
        Me.celldataRowTemplate1Column124.Initialize("itmDiscReason")
        '
        'celldataRowTemplate1Column125
        '
        Me.celldataRowTemplate1Column125.Initialize("itmTimes")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmID)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDate)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmAuto)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmClient)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmMaster)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmSumm)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmType)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmWH)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmWorkAt)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmMaterials)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmGosNumber)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column11)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column12)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column13)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column14)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column16)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column17)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column18)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column19)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column110)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column111)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column112)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column15)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column113)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column114)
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
        'cellSummaryRow1itmAuto
        '
        Me.cellSummaryRow1itmAuto.Initialize("itmAuto")
        '
        'cellSummaryRow1itmClient
        '
        Me.cellSummaryRow1itmClient.Initialize("itmClient")
        '
        'cellSummaryRow1itmMaster
        '
        Me.cellSummaryRow1itmMaster.Initialize("itmMaster")
        '
        'cellSummaryRow1itmSumm
        '
        Me.cellSummaryRow1itmSumm.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmSumm.Initialize("itmSumm")
        '
        'cellSummaryRow1itmType
        '
        Me.cellSummaryRow1itmType.Initialize("itmType")
        '
        'cellSummaryRow1itmWH
        '
        Me.cellSummaryRow1itmWH.Initialize("itmWH")
        '
        'cellSummaryRow1itmWorkAt
        '
        Me.cellSummaryRow1itmWorkAt.Initialize("itmWorkAt")
        '
        'cellSummaryRow1itmMaterials
        '
        Me.cellSummaryRow1itmMaterials.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmMaterials.Initialize("itmMaterials")
        '
        'cellSummaryRow1itmGosNumber
        '
        Me.cellSummaryRow1itmGosNumber.Initialize("itmGosNumber")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.Initialize("itmInWork")
        '
        'cellSummaryRow1Column11
        '
        Me.cellSummaryRow1Column11.Initialize("itmProgress")
        '
        'cellSummaryRow1Column12
        '
        Me.cellSummaryRow1Column12.Initialize("itmClosed")
        '
        'cellSummaryRow1Column13
        '
        Me.cellSummaryRow1Column13.Initialize("itmAcc")
        '
        'cellSummaryRow1Column14
        '
        Me.cellSummaryRow1Column14.Initialize("itmWorkIn")
        '
        'cellSummaryRow1Column16
        '
        Me.cellSummaryRow1Column16.Initialize("itmAuthor")
        '
        'cellSummaryRow1Column17
        '
        Me.cellSummaryRow1Column17.Initialize("itmCont")
        '
        'cellSummaryRow1Column18
        '
        Me.cellSummaryRow1Column18.Initialize("wknCar")
        '
        'cellSummaryRow1Column19
        '
        Me.cellSummaryRow1Column19.Initialize("itmExt")
        '
        'cellSummaryRow1Column110
        '
        Me.cellSummaryRow1Column110.Initialize("itmComment")
        '
        'cellSummaryRow1Column111
        '
        Me.cellSummaryRow1Column111.Initialize("itmEnter")
        '
        'cellSummaryRow1Column112
        '
        Me.cellSummaryRow1Column112.Initialize("itmOut")
        '
        'cellSummaryRow1Column15
        '
        Me.cellSummaryRow1Column15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cellSummaryRow1Column15.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column15.Initialize("itmItog")
        '
        'cellSummaryRow1Column113
        '
        Me.cellSummaryRow1Column113.Initialize("itmDiscReason")
        '
        'cellSummaryRow1Column114
        '
        Me.cellSummaryRow1Column114.FormatSpecifier = "n"
        Me.cellSummaryRow1Column114.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column114.Initialize("itmTimes")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column110)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column111)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column112)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column113)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column114)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column115)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column117)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column118)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column119)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column120)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column121)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column122)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column123)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column116)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column124)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column125)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmAuto")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmClient")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmMaster")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmSumm")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmType")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmWH")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmWorkAt")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmMaterials")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmGosNumber")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmInWork")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmProgress")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmClosed")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmAcc")
        '
        'cellColumnManagerRow1Column115
        '
        Me.cellColumnManagerRow1Column115.Initialize("itmWorkIn")
        '
        'cellColumnManagerRow1Column117
        '
        Me.cellColumnManagerRow1Column117.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column118
        '
        Me.cellColumnManagerRow1Column118.Initialize("itmCont")
        '
        'cellColumnManagerRow1Column119
        '
        Me.cellColumnManagerRow1Column119.Initialize("wknCar")
        '
        'cellColumnManagerRow1Column120
        '
        Me.cellColumnManagerRow1Column120.Initialize("itmExt")
        '
        'cellColumnManagerRow1Column121
        '
        Me.cellColumnManagerRow1Column121.Initialize("itmComment")
        '
        'cellColumnManagerRow1Column122
        '
        Me.cellColumnManagerRow1Column122.Initialize("itmEnter")
        '
        'cellColumnManagerRow1Column123
        '
        Me.cellColumnManagerRow1Column123.Initialize("itmOut")
        '
        'cellColumnManagerRow1Column116
        '
        Me.cellColumnManagerRow1Column116.Initialize("itmItog")
        '
        'cellColumnManagerRow1Column124
        '
        Me.cellColumnManagerRow1Column124.Initialize("itmDiscReason")
        '
        'cellColumnManagerRow1Column125
        '
        Me.cellColumnManagerRow1Column125.Initialize("itmTimes")
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Collapsed = True
        Me.SplitContainerControl1.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel1
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chkDetailSum)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtFilter)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.calEnd)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.calBegin)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.cmbMaster)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1509, 676)
        Me.SplitContainerControl1.SplitterPosition = 228
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'chkDetailSum
        '
        Me.chkDetailSum.AutoSize = True
        Me.chkDetailSum.Location = New System.Drawing.Point(16, 188)
        Me.chkDetailSum.Name = "chkDetailSum"
        Me.chkDetailSum.Size = New System.Drawing.Size(127, 17)
        Me.chkDetailSum.TabIndex = 13
        Me.chkDetailSum.Text = "Детализация суммы"
        Me.chkDetailSum.UseVisualStyleBackColor = True
        '
        'rbtFilter
        '
        Me.rbtFilter.EditValue = "[wknManager] = suser_sname() and [wknRunned] is not null and [wknDiscarded] is nu" &
    "ll and [wknAcceptDate] is null"
        Me.rbtFilter.Location = New System.Drawing.Point(11, 10)
        Me.rbtFilter.Name = "rbtFilter"
        Me.rbtFilter.Properties.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.rbtFilter.Properties.Appearance.Options.UseBackColor = True
        Me.rbtFilter.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rbtFilter.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("[wknManager] = suser_sname() and [wknRunned] is not null and [wknDiscarded] is nu" &
                "ll and [wknAcceptDate] is null", "Мои в работе"), New DevExpress.XtraEditors.Controls.RadioGroupItem("[wknRunned] is not null and [wknDiscarded] is null and [wknAcceptDate] is null", "Все в работе"), New DevExpress.XtraEditors.Controls.RadioGroupItem("[wknRunned] is null and [wknDiscarded] is null", "Заявки"), New DevExpress.XtraEditors.Controls.RadioGroupItem("[wknAcceptDate] is not null and cast([wknAcceptDate] as date) between '{0}' a" &
                "nd '{1}'", "Закрытые"), New DevExpress.XtraEditors.Controls.RadioGroupItem("[wknDiscarded] is not null and cast([wknDiscarded] as date) between '{0}' a" &
                "nd '{1}'", "Аннулированные")})
        Me.rbtFilter.Size = New System.Drawing.Size(211, 115)
        Me.rbtFilter.TabIndex = 12
        '
        'calEnd
        '
        Me.calEnd.Enabled = False
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(127, 129)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.Size = New System.Drawing.Size(97, 21)
        Me.calEnd.TabIndex = 11
        '
        'calBegin
        '
        Me.calBegin.Enabled = False
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(16, 129)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(97, 21)
        Me.calBegin.TabIndex = 11
        '
        'cmbMaster
        '
        Me.cmbMaster.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaster.FormattingEnabled = True
        Me.cmbMaster.Items.AddRange(New Object() {"Все мастера-приемщики"})
        Me.cmbMaster.Location = New System.Drawing.Point(3, 206)
        Me.cmbMaster.Name = "cmbMaster"
        Me.cmbMaster.Size = New System.Drawing.Size(208, 21)
        Me.cmbMaster.TabIndex = 12
        Me.cmbMaster.Visible = False
        '
        'ctxItems
        '
        Me.ctxItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnChangeMaster})
        Me.ctxItems.Name = "ctxItems"
        Me.ctxItems.Size = New System.Drawing.Size(242, 26)
        '
        'btnChangeMaster
        '
        Me.btnChangeMaster.Name = "btnChangeMaster"
        Me.btnChangeMaster.Size = New System.Drawing.Size(241, 22)
        Me.btnChangeMaster.Text = "Сменить мастера-приемщика"
        '
        'frmJournal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1515, 707)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmJournal"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Журнал наряд-заказов"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.rbtFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxItems.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents itmAuto As Xceed.Grid.Column
    Friend WithEvents itmClient As Xceed.Grid.Column
    Friend WithEvents itmMaster As Xceed.Grid.Column
    Friend WithEvents itmSumm As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmWH As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmWorkAt As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmMaterials As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmGosNumber As Xceed.Grid.Column
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDate As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmAuto As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmClient As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmMaster As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmSumm As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmType As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmWH As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmWorkAt As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmMaterials As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmGosNumber As Xceed.Grid.SummaryCell
    Friend WithEvents itmInWork As Xceed.Grid.Column
    Friend WithEvents cellSummaryRow1Column1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column112 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column11 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column112 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmProgress As Xceed.Grid.Column
    Friend WithEvents itmClosed As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column113 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column12 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column113 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmAcc As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column114 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column13 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column114 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmWorkIn As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column115 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column14 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column115 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnFullDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column117 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column16 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column117 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents ctxItems As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnChangeMaster As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbMaster As System.Windows.Forms.ComboBox
    Friend WithEvents itmCont As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column118 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column17 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column118 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents wknCar As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column119 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column18 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column119 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmExt As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column120 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column19 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column120 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column121 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column110 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column121 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmEnter As Xceed.Grid.Column
    Friend WithEvents itmOut As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column122 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column123 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column111 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1Column112 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column122 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column123 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmItog As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column116 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column15 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column116 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmDiscReason As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column124 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column113 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column124 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmTimes As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column125 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column114 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column125 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents rbtFilter As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents chkDetailSum As System.Windows.Forms.CheckBox
End Class
