<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmZPWizard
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
        Me.wizPrimary = New DevExpress.XtraWizard.WizardControl()
        Me.wipPeriod = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.grdPeriod = New Xceed.Grid.GridControl()
        Me.perID = New Xceed.Grid.Column()
        Me.perYear = New Xceed.Grid.Column()
        Me.perMonth = New Xceed.Grid.Column()
        Me.perCheck = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.wipManagers = New DevExpress.XtraWizard.WizardPage()
        Me.grdManagers = New Xceed.Grid.GridControl()
        Me.usrName = New Xceed.Grid.Column()
        Me.manDevision = New Xceed.Grid.Column()
        Me.manCheck = New Xceed.Grid.Column()
        Me.manWH = New Xceed.Grid.Column()
        Me.mngAdm = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.Group1 = New Xceed.Grid.Group()
        Me.GroupManagerRow1 = New Xceed.Grid.GroupManagerRow()
        Me.lnkSelectAll = New System.Windows.Forms.LinkLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.txtManager = New System.Windows.Forms.ToolStripTextBox()
        Me.wipResults = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.grdResults = New Xceed.Grid.GridControl()
        Me.itmManager = New Xceed.Grid.Column()
        Me.itmIn = New Xceed.Grid.Column()
        Me.itmOut = New Xceed.Grid.Column()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column12 = New Xceed.Grid.DataCell()
        Me.detailGridTemplate1 = New Xceed.Grid.DetailGrid()
        Me.itmPoint = New Xceed.Grid.Column()
        Me.itmDev = New Xceed.Grid.Column()
        Me.itmDevIn = New Xceed.Grid.Column()
        Me.itmDevOut = New Xceed.Grid.Column()
        Me.dataRowTemplate4 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate4Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column13 = New Xceed.Grid.DataCell()
        Me.detailGridTemplate2 = New Xceed.Grid.DetailGrid()
        Me.itmFound = New Xceed.Grid.Column()
        Me.itmFoundIn = New Xceed.Grid.Column()
        Me.itmFoundOut = New Xceed.Grid.Column()
        Me.dataRowTemplate5 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate5Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5Column13 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow5 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow5Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow4Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.GroupByRow3 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.wipProgress = New DevExpress.XtraWizard.WizardPage()
        Me.prgMulty = New System.Windows.Forms.ProgressBar()
        Me.ProgressPanel1 = New DevExpress.XtraWaitForm.ProgressPanel()
        Me.wipError = New DevExpress.XtraWizard.WizardPage()
        Me.lblError = New System.Windows.Forms.Label()
        Me.wrkDo = New System.ComponentModel.BackgroundWorker()
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.wipPeriod.SuspendLayout()
        CType(Me.grdPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wipManagers.SuspendLayout()
        CType(Me.grdManagers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.wipResults.SuspendLayout()
        CType(Me.grdResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailGridTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wipProgress.SuspendLayout()
        Me.wipError.SuspendLayout()
        Me.SuspendLayout()
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipPeriod)
        Me.wizPrimary.Controls.Add(Me.wipManagers)
        Me.wizPrimary.Controls.Add(Me.wipResults)
        Me.wizPrimary.Controls.Add(Me.wipProgress)
        Me.wizPrimary.Controls.Add(Me.wipError)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.FinishText = "Начислить"
        Me.wizPrimary.Location = New System.Drawing.Point(0, 0)
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipPeriod, Me.wipManagers, Me.wipProgress, Me.wipError, Me.wipResults})
        Me.wizPrimary.Size = New System.Drawing.Size(783, 563)
        Me.wizPrimary.Text = "Мастер начисления заработной платы"
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipPeriod
        '
        Me.wipPeriod.Controls.Add(Me.grdPeriod)
        Me.wipPeriod.Name = "wipPeriod"
        Me.wipPeriod.Size = New System.Drawing.Size(723, 396)
        Me.wipPeriod.Text = "Укажите финансовые периоды"
        '
        'grdPeriod
        '
        Me.grdPeriod.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPeriod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdPeriod.Columns.Add(Me.perID)
        Me.grdPeriod.Columns.Add(Me.perYear)
        Me.grdPeriod.Columns.Add(Me.perMonth)
        Me.grdPeriod.Columns.Add(Me.perCheck)
        Me.grdPeriod.DataRowTemplate = Me.dataRowTemplate1
        Me.grdPeriod.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdPeriod.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdPeriod.GridLineColor = System.Drawing.Color.LightGray
        Me.grdPeriod.HideSelection = True
        Me.grdPeriod.Location = New System.Drawing.Point(0, 0)
        Me.grdPeriod.Name = "grdPeriod"
        Me.grdPeriod.ReadOnly = True
        Me.grdPeriod.RowSelectorPane.Visible = False
        Me.grdPeriod.Size = New System.Drawing.Size(723, 377)
        Me.grdPeriod.TabIndex = 0
        Me.grdPeriod.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'perID
        '
        Me.perID.Title = "Рег. №"
        Me.perID.VisibleIndex = 0
        Me.perID.Width = 46
        Me.perID.Initialize("perID", GetType(Integer))
        '
        'perYear
        '
        Me.perYear.HorizontalAlignment = CType(0, Xceed.Grid.HorizontalAlignment)
        Me.perYear.Title = "Год"
        Me.perYear.VisibleIndex = 2
        Me.perYear.Width = 68
        Me.perYear.Initialize("perYear", GetType(Integer))
        '
        'perMonth
        '
        Me.perMonth.Title = "Месяц"
        Me.perMonth.VisibleIndex = 3
        Me.perMonth.Width = 101
        Me.perMonth.Initialize("perMonth", GetType(String))
        '
        'perCheck
        '
        Me.perCheck.Title = "Выбран"
        Me.perCheck.VisibleIndex = 1
        Me.perCheck.Width = 56
        Me.perCheck.Initialize("perCheck", GetType(Boolean))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("perID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("perYear")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("perMonth")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("perCheck")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("perID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("perYear")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("perMonth")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("perCheck")
        '
        'wipManagers
        '
        Me.wipManagers.Controls.Add(Me.grdManagers)
        Me.wipManagers.Controls.Add(Me.lnkSelectAll)
        Me.wipManagers.Controls.Add(Me.ToolStrip1)
        Me.wipManagers.Name = "wipManagers"
        Me.wipManagers.Size = New System.Drawing.Size(723, 396)
        Me.wipManagers.Text = "Укажите сотрудников"
        '
        'grdManagers
        '
        Me.grdManagers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdManagers.Columns.Add(Me.usrName)
        Me.grdManagers.Columns.Add(Me.manDevision)
        Me.grdManagers.Columns.Add(Me.manCheck)
        Me.grdManagers.Columns.Add(Me.manWH)
        Me.grdManagers.Columns.Add(Me.mngAdm)
        Me.grdManagers.DataRowTemplate = Me.dataRowTemplate2
        Me.grdManagers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdManagers.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.grdManagers.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdManagers.GridLineColor = System.Drawing.Color.LightGray
        Me.grdManagers.GroupTemplates.Add(Me.Group1)
        Me.grdManagers.HideSelection = True
        Me.grdManagers.Location = New System.Drawing.Point(0, 25)
        Me.grdManagers.Name = "grdManagers"
        Me.grdManagers.ReadOnly = True
        Me.grdManagers.RowSelectorPane.Visible = False
        Me.grdManagers.Size = New System.Drawing.Size(723, 371)
        Me.grdManagers.TabIndex = 0
        Me.grdManagers.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'usrName
        '
        Me.usrName.Title = "Сотрудник"
        Me.usrName.VisibleIndex = 1
        Me.usrName.Width = 249
        Me.usrName.Initialize("usrName", GetType(String))
        '
        'manDevision
        '
        Me.manDevision.Title = "Подразделение"
        Me.manDevision.VisibleIndex = 4
        Me.manDevision.Width = 171
        Me.manDevision.Initialize("manDevision", GetType(String))
        '
        'manCheck
        '
        Me.manCheck.Title = "Выбран"
        Me.manCheck.VisibleIndex = 0
        Me.manCheck.Width = 50
        Me.manCheck.Initialize("manCheck", GetType(Boolean))
        '
        'manWH
        '
        Me.manWH.Title = "Точка"
        Me.manWH.Visible = False
        Me.manWH.VisibleIndex = 3
        Me.manWH.Initialize("manWH", GetType(String))
        '
        'mngAdm
        '
        Me.mngAdm.Title = "Административный"
        Me.mngAdm.VisibleIndex = 2
        Me.mngAdm.Width = 39
        Me.mngAdm.Initialize("mngAdm", GetType(String))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column13)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column14)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("usrName")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("manDevision")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("manCheck")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("manWH")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("mngAdm")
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
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("usrName")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("manDevision")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("manCheck")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("manWH")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("mngAdm")
        '
        'Group1
        '
        Me.Group1.GroupBy = "manWH"
        Me.Group1.HeaderRows.Add(Me.GroupManagerRow1)
        '
        'lnkSelectAll
        '
        Me.lnkSelectAll.AutoSize = True
        Me.lnkSelectAll.Location = New System.Drawing.Point(3, 378)
        Me.lnkSelectAll.Name = "lnkSelectAll"
        Me.lnkSelectAll.Size = New System.Drawing.Size(77, 13)
        Me.lnkSelectAll.TabIndex = 1
        Me.lnkSelectAll.TabStop = True
        Me.lnkSelectAll.Text = "Выбрать всех"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtManager})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(723, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'txtManager
        '
        Me.txtManager.Name = "txtManager"
        Me.txtManager.Size = New System.Drawing.Size(200, 25)
        '
        'wipResults
        '
        Me.wipResults.AllowBack = False
        Me.wipResults.AllowNext = False
        Me.wipResults.Controls.Add(Me.grdResults)
        Me.wipResults.Name = "wipResults"
        Me.wipResults.Size = New System.Drawing.Size(723, 396)
        Me.wipResults.Text = "Результаты расчетов"
        '
        'grdResults
        '
        Me.grdResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdResults.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdResults.Columns.Add(Me.itmManager)
        Me.grdResults.Columns.Add(Me.itmIn)
        Me.grdResults.Columns.Add(Me.itmOut)
        Me.grdResults.DataRowTemplate = Me.dataRowTemplate3
        Me.grdResults.DetailGridTemplates.Add(Me.detailGridTemplate1)
        Me.grdResults.FixedHeaderRows.Add(Me.GroupByRow3)
        Me.grdResults.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.grdResults.GridLineColor = System.Drawing.Color.LightGray
        Me.grdResults.HideSelection = True
        Me.grdResults.Location = New System.Drawing.Point(3, 3)
        Me.grdResults.Name = "grdResults"
        Me.grdResults.ReadOnly = True
        Me.grdResults.RowSelectorPane.Visible = False
        Me.grdResults.Size = New System.Drawing.Size(717, 390)
        Me.grdResults.TabIndex = 0
        Me.grdResults.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmManager
        '
        Me.itmManager.Title = "Сотрудник"
        Me.itmManager.VisibleIndex = 0
        Me.itmManager.Width = 266
        Me.itmManager.Initialize("itmManager", GetType(String))
        '
        'itmIn
        '
        Me.itmIn.FormatSpecifier = "n"
        Me.itmIn.Title = "Начислено"
        Me.itmIn.VisibleIndex = 1
        Me.itmIn.Initialize("itmIn", GetType(Double))
        '
        'itmOut
        '
        Me.itmOut.FormatSpecifier = "n"
        Me.itmOut.Title = "Удержано"
        Me.itmOut.VisibleIndex = 2
        Me.itmOut.Initialize("itmOut", GetType(Double))
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column1)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column11)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column12)
        Me.dataRowTemplate3.MinHeight = 21
        Me.dataRowTemplate3.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate3Column1
        '
        Me.celldataRowTemplate3Column1.Initialize("itmManager")
        '
        'celldataRowTemplate3Column11
        '
        Me.celldataRowTemplate3Column11.Initialize("itmIn")
        '
        'celldataRowTemplate3Column12
        '
        Me.celldataRowTemplate3Column12.Initialize("itmOut")
        '
        'detailGridTemplate1
        '
        Me.detailGridTemplate1.Collapsed = True
        Me.detailGridTemplate1.Columns.Add(Me.itmPoint)
        Me.detailGridTemplate1.Columns.Add(Me.itmDev)
        Me.detailGridTemplate1.Columns.Add(Me.itmDevIn)
        Me.detailGridTemplate1.Columns.Add(Me.itmDevOut)
        Me.detailGridTemplate1.DataRowTemplate = Me.dataRowTemplate4
        Me.detailGridTemplate1.DetailGridTemplates.Add(Me.detailGridTemplate2)
        Me.detailGridTemplate1.HeaderRows.Add(Me.ColumnManagerRow4)
        '
        'itmPoint
        '
        Me.itmPoint.Title = "Подразделение"
        Me.itmPoint.VisibleIndex = 0
        Me.itmPoint.Width = 215
        Me.itmPoint.Initialize("itmPoint", GetType(String))
        '
        'itmDev
        '
        Me.itmDev.Title = "Отдел"
        Me.itmDev.VisibleIndex = 1
        Me.itmDev.Width = 127
        Me.itmDev.Initialize("itmDev", GetType(String))
        '
        'itmDevIn
        '
        Me.itmDevIn.FormatSpecifier = "n"
        Me.itmDevIn.Title = "Начислено"
        Me.itmDevIn.VisibleIndex = 2
        Me.itmDevIn.Initialize("itmDevIn", GetType(Double))
        '
        'itmDevOut
        '
        Me.itmDevOut.FormatSpecifier = "n"
        Me.itmDevOut.Title = "Удержано"
        Me.itmDevOut.VisibleIndex = 3
        Me.itmDevOut.Initialize("itmDevOut", GetType(Double))
        '
        'dataRowTemplate4
        '
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column1)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column11)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column12)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column13)
        Me.dataRowTemplate4.MinHeight = 21
        Me.dataRowTemplate4.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate4Column1
        '
        Me.celldataRowTemplate4Column1.Initialize("itmPoint")
        '
        'celldataRowTemplate4Column11
        '
        Me.celldataRowTemplate4Column11.Initialize("itmDev")
        '
        'celldataRowTemplate4Column12
        '
        Me.celldataRowTemplate4Column12.Initialize("itmDevIn")
        '
        'celldataRowTemplate4Column13
        '
        Me.celldataRowTemplate4Column13.Initialize("itmDevOut")
        '
        'detailGridTemplate2
        '
        Me.detailGridTemplate2.Collapsed = True
        Me.detailGridTemplate2.Columns.Add(Me.itmFound)
        Me.detailGridTemplate2.Columns.Add(Me.itmFoundIn)
        Me.detailGridTemplate2.Columns.Add(Me.itmFoundOut)
        Me.detailGridTemplate2.DataRowTemplate = Me.dataRowTemplate5
        Me.detailGridTemplate2.HeaderRows.Add(Me.ColumnManagerRow5)
        '
        'itmFound
        '
        Me.itmFound.Title = "Статья"
        Me.itmFound.VisibleIndex = 0
        Me.itmFound.Width = 290
        Me.itmFound.Initialize("itmFound", GetType(String))
        '
        'itmFoundIn
        '
        Me.itmFoundIn.FormatSpecifier = "n"
        Me.itmFoundIn.Title = "Начислено"
        Me.itmFoundIn.VisibleIndex = 1
        Me.itmFoundIn.Initialize("itmFoundIn", GetType(Double))
        '
        'itmFoundOut
        '
        Me.itmFoundOut.FormatSpecifier = "n"
        Me.itmFoundOut.Title = "Удержано"
        Me.itmFoundOut.VisibleIndex = 2
        Me.itmFoundOut.Initialize("itmFoundOut", GetType(Double))
        '
        'dataRowTemplate5
        '
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column1)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column12)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column13)
        Me.dataRowTemplate5.MinHeight = 21
        Me.dataRowTemplate5.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate5Column1
        '
        Me.celldataRowTemplate5Column1.Initialize("itmFound")
        '
        'celldataRowTemplate5Column12
        '
        Me.celldataRowTemplate5Column12.Initialize("itmFoundIn")
        '
        'celldataRowTemplate5Column13
        '
        Me.celldataRowTemplate5Column13.Initialize("itmFoundOut")
        '
        'ColumnManagerRow5
        '
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column1)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column12)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column13)
        '
        'cellColumnManagerRow5Column1
        '
        Me.cellColumnManagerRow5Column1.Initialize("itmFound")
        '
        'cellColumnManagerRow5Column12
        '
        Me.cellColumnManagerRow5Column12.Initialize("itmFoundIn")
        '
        'cellColumnManagerRow5Column13
        '
        Me.cellColumnManagerRow5Column13.Initialize("itmFoundOut")
        '
        'ColumnManagerRow4
        '
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column1)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column11)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column12)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column13)
        '
        'cellColumnManagerRow4Column1
        '
        Me.cellColumnManagerRow4Column1.Initialize("itmPoint")
        '
        'cellColumnManagerRow4Column11
        '
        Me.cellColumnManagerRow4Column11.Initialize("itmDev")
        '
        'cellColumnManagerRow4Column12
        '
        Me.cellColumnManagerRow4Column12.Initialize("itmDevIn")
        '
        'cellColumnManagerRow4Column13
        '
        Me.cellColumnManagerRow4Column13.Initialize("itmDevOut")
        '
        'GroupByRow3
        '
        Me.GroupByRow3.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        Me.GroupByRow3.Visible = False
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column1)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column11)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column12)
        '
        'cellColumnManagerRow3Column1
        '
        Me.cellColumnManagerRow3Column1.Initialize("itmManager")
        '
        'cellColumnManagerRow3Column11
        '
        Me.cellColumnManagerRow3Column11.Initialize("itmIn")
        '
        'cellColumnManagerRow3Column12
        '
        Me.cellColumnManagerRow3Column12.Initialize("itmOut")
        '
        'wipProgress
        '
        Me.wipProgress.AllowBack = False
        Me.wipProgress.AllowCancel = False
        Me.wipProgress.AllowFinish = False
        Me.wipProgress.AllowNext = False
        Me.wipProgress.Controls.Add(Me.prgMulty)
        Me.wipProgress.Controls.Add(Me.ProgressPanel1)
        Me.wipProgress.Name = "wipProgress"
        Me.wipProgress.Size = New System.Drawing.Size(723, 396)
        Me.wipProgress.Text = "Расчет заработной платы..."
        '
        'prgMulty
        '
        Me.prgMulty.Location = New System.Drawing.Point(263, 208)
        Me.prgMulty.Name = "prgMulty"
        Me.prgMulty.Size = New System.Drawing.Size(163, 10)
        Me.prgMulty.TabIndex = 1
        Me.prgMulty.Visible = False
        '
        'ProgressPanel1
        '
        Me.ProgressPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ProgressPanel1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ProgressPanel1.Appearance.Options.UseBackColor = True
        Me.ProgressPanel1.AppearanceCaption.Font = New System.Drawing.Font("Segoe UI Semilight", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ProgressPanel1.AppearanceCaption.Options.UseFont = True
        Me.ProgressPanel1.AppearanceDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ProgressPanel1.AppearanceDescription.Options.UseFont = True
        Me.ProgressPanel1.AutoHeight = True
        Me.ProgressPanel1.AutoWidth = True
        Me.ProgressPanel1.BarAnimationElementThickness = 2
        Me.ProgressPanel1.Caption = "Пожалуйста, подождите"
        Me.ProgressPanel1.Description = "Идет расчет заработной платы..."
        Me.ProgressPanel1.Location = New System.Drawing.Point(224, 162)
        Me.ProgressPanel1.Name = "ProgressPanel1"
        Me.ProgressPanel1.RingAnimationDiameter = 30
        Me.ProgressPanel1.Size = New System.Drawing.Size(248, 40)
        Me.ProgressPanel1.TabIndex = 0
        '
        'wipError
        '
        Me.wipError.AllowBack = False
        Me.wipError.AllowFinish = False
        Me.wipError.AllowNext = False
        Me.wipError.Controls.Add(Me.lblError)
        Me.wipError.Name = "wipError"
        Me.wipError.Size = New System.Drawing.Size(723, 396)
        Me.wipError.Text = "Расчеты прошли с ошибкой..."
        '
        'lblError
        '
        Me.lblError.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblError.Location = New System.Drawing.Point(3, 65)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(717, 207)
        Me.lblError.TabIndex = 0
        Me.lblError.Text = "При формировании расчетов возникла ошика, попробуйте повторить  попытку. Если оши" & _
    "бка сохраниться сообщите Администратору."
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'wrkDo
        '
        Me.wrkDo.WorkerReportsProgress = True
        '
        'frmZPWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(783, 563)
        Me.ControlBox = False
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmZPWizard"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Начисление заработной платы"
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.wipPeriod.ResumeLayout(False)
        CType(Me.grdPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wipManagers.ResumeLayout(False)
        Me.wipManagers.PerformLayout()
        CType(Me.grdManagers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.wipResults.ResumeLayout(False)
        CType(Me.grdResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailGridTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wipProgress.ResumeLayout(False)
        Me.wipError.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipPeriod As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents wipManagers As DevExpress.XtraWizard.WizardPage
    Friend WithEvents wipResults As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents grdPeriod As Xceed.Grid.GridControl
    Friend WithEvents perID As Xceed.Grid.Column
    Friend WithEvents perYear As Xceed.Grid.Column
    Friend WithEvents perMonth As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents perCheck As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents grdManagers As Xceed.Grid.GridControl
    Friend WithEvents usrName As Xceed.Grid.Column
    Friend WithEvents manDevision As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents lnkSelectAll As System.Windows.Forms.LinkLabel
    Friend WithEvents manCheck As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents wipProgress As DevExpress.XtraWizard.WizardPage
    Friend WithEvents ProgressPanel1 As DevExpress.XtraWaitForm.ProgressPanel
    Friend WithEvents grdResults As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow3 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents wrkDo As System.ComponentModel.BackgroundWorker
    Friend WithEvents manWH As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Group1 As Xceed.Grid.Group
    Friend WithEvents GroupManagerRow1 As Xceed.Grid.GroupManagerRow
    Friend WithEvents wipError As DevExpress.XtraWizard.WizardPage
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents itmManager As Xceed.Grid.Column
    Friend WithEvents itmIn As Xceed.Grid.Column
    Friend WithEvents itmOut As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow3Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents detailGridTemplate1 As Xceed.Grid.DetailGrid
    Friend WithEvents itmPoint As Xceed.Grid.Column
    Friend WithEvents itmDev As Xceed.Grid.Column
    Friend WithEvents itmDevIn As Xceed.Grid.Column
    Friend WithEvents itmDevOut As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate4 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate4Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column13 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow4 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow4Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents detailGridTemplate2 As Xceed.Grid.DetailGrid
    Friend WithEvents itmFound As Xceed.Grid.Column
    Friend WithEvents itmFoundIn As Xceed.Grid.Column
    Friend WithEvents itmFoundOut As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate5 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate5Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate5Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate5Column13 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow5 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow5Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow5Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow5Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents prgMulty As System.Windows.Forms.ProgressBar
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents txtManager As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents mngAdm As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column14 As Xceed.Grid.ColumnManagerCell

End Class
