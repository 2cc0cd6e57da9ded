<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKKMOperationInternalDropWizard
    Inherits DevExpress.XtraEditors.XtraForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKKMOperationInternalDropWizard))
        Me.wizPrimary = New DevExpress.XtraWizard.WizardControl()
        Me.wipOrdersSelect = New DevExpress.XtraWizard.WizardPage()
        Me.lblSum = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lnkCheckAll = New System.Windows.Forms.LinkLabel()
        Me.grdOrders = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmSum = New Xceed.Grid.Column()
        Me.itmComment = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmWH = New Xceed.Grid.Column()
        Me.itmCheck = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.wipContractSelect = New DevExpress.XtraWizard.WizardPage()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmContract = New Xceed.Grid.Column()
        Me.itmClient = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmINN = New Xceed.Grid.Column()
        Me.itmNumber = New Xceed.Grid.Column()
        Me.itmOrg = New Xceed.Grid.Column()
        Me.DataRow1 = New Xceed.Grid.DataRow()
        Me.DataCell1 = New Xceed.Grid.DataCell()
        Me.DataCell2 = New Xceed.Grid.DataCell()
        Me.DataCell3 = New Xceed.Grid.DataCell()
        Me.DataCell5 = New Xceed.Grid.DataCell()
        Me.DataCell6 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.ColumnManagerCell1 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell2 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell3 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell5 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell6 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.wipKKMCont = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.kkmCont = New soldaro.buh.KKMContracts()
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.wipOrdersSelect.SuspendLayout()
        CType(Me.grdOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wipContractSelect.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolPrimary.SuspendLayout()
        Me.wipKKMCont.SuspendLayout()
        Me.SuspendLayout()
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipOrdersSelect)
        Me.wizPrimary.Controls.Add(Me.wipContractSelect)
        Me.wizPrimary.Controls.Add(Me.wipKKMCont)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipContractSelect, Me.wipOrdersSelect, Me.wipKKMCont})
        Me.wizPrimary.Size = New System.Drawing.Size(883, 600)
        Me.wizPrimary.Text = "Гашение задолженности по договору наличным расчетом"
        Me.wizPrimary.UseAcceptButton = False
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipOrdersSelect
        '
        Me.wipOrdersSelect.Controls.Add(Me.lblSum)
        Me.wipOrdersSelect.Controls.Add(Me.Label2)
        Me.wipOrdersSelect.Controls.Add(Me.LinkLabel1)
        Me.wipOrdersSelect.Controls.Add(Me.lnkCheckAll)
        Me.wipOrdersSelect.Controls.Add(Me.grdOrders)
        Me.wipOrdersSelect.Name = "wipOrdersSelect"
        Me.wipOrdersSelect.Size = New System.Drawing.Size(842, 433)
        Me.wipOrdersSelect.Text = "Укажите реализации"
        '
        'lblSum
        '
        Me.lblSum.AutoSize = True
        Me.lblSum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblSum.Location = New System.Drawing.Point(244, 411)
        Me.lblSum.Name = "lblSum"
        Me.lblSum.Size = New System.Drawing.Size(31, 13)
        Me.lblSum.TabIndex = 11
        Me.lblSum.Text = "0,00"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(183, 411)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Выбрано:"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(104, 411)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(64, 13)
        Me.LinkLabel1.TabIndex = 8
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Убрать все"
        '
        'lnkCheckAll
        '
        Me.lnkCheckAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkCheckAll.AutoSize = True
        Me.lnkCheckAll.Location = New System.Drawing.Point(6, 411)
        Me.lnkCheckAll.Name = "lnkCheckAll"
        Me.lnkCheckAll.Size = New System.Drawing.Size(78, 13)
        Me.lnkCheckAll.TabIndex = 9
        Me.lnkCheckAll.TabStop = True
        Me.lnkCheckAll.Text = "Выделить все"
        '
        'grdOrders
        '
        Me.grdOrders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdOrders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdOrders.Columns.Add(Me.itmID)
        Me.grdOrders.Columns.Add(Me.itmDate)
        Me.grdOrders.Columns.Add(Me.itmSum)
        Me.grdOrders.Columns.Add(Me.itmComment)
        Me.grdOrders.Columns.Add(Me.itmAuthor)
        Me.grdOrders.Columns.Add(Me.itmWH)
        Me.grdOrders.Columns.Add(Me.itmCheck)
        Me.grdOrders.DataRowTemplate = Me.dataRowTemplate1
        Me.grdOrders.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdOrders.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdOrders.GridLineColor = System.Drawing.Color.LightGray
        Me.grdOrders.Location = New System.Drawing.Point(2, 2)
        Me.grdOrders.Name = "grdOrders"
        Me.grdOrders.ReadOnly = True
        Me.grdOrders.RowSelectorPane.Visible = False
        Me.grdOrders.Size = New System.Drawing.Size(838, 402)
        Me.grdOrders.TabIndex = 7
        '
        'itmID
        '
        Me.itmID.Title = "Реализация"
        Me.itmID.VisibleIndex = 1
        Me.itmID.Width = 52
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "d"
        Me.itmDate.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 2
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmSum
        '
        Me.itmSum.FormatSpecifier = "n"
        Me.itmSum.Title = "Сумма"
        Me.itmSum.VisibleIndex = 3
        Me.itmSum.Initialize("itmSum", GetType(Double))
        '
        'itmComment
        '
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 4
        Me.itmComment.Width = 271
        Me.itmComment.Initialize("itmComment", GetType(String))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 6
        Me.itmAuthor.Width = 97
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmWH
        '
        Me.itmWH.Title = "Магазин"
        Me.itmWH.VisibleIndex = 5
        Me.itmWH.Width = 126
        Me.itmWH.Initialize("itmWH", GetType(String))
        '
        'itmCheck
        '
        Me.itmCheck.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.itmCheck.Title = "Вложен"
        Me.itmCheck.VisibleIndex = 0
        Me.itmCheck.Width = 26
        Me.itmCheck.Initialize("itmCheck", GetType(Boolean))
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
        Me.celldataRowTemplate1Column12.Initialize("itmSum")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmComment")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmWH")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmCheck")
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
        Me.cellColumnManagerRow1Column12.Initialize("itmSum")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmComment")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmWH")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmCheck")
        '
        'wipContractSelect
        '
        Me.wipContractSelect.Controls.Add(Me.grdItems)
        Me.wipContractSelect.Controls.Add(Me.toolPrimary)
        Me.wipContractSelect.Name = "wipContractSelect"
        Me.wipContractSelect.Size = New System.Drawing.Size(842, 433)
        Me.wipContractSelect.Text = "Выбор договора"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmContract)
        Me.grdItems.Columns.Add(Me.itmClient)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmINN)
        Me.grdItems.Columns.Add(Me.itmNumber)
        Me.grdItems.Columns.Add(Me.itmOrg)
        Me.grdItems.DataRowTemplate = Me.DataRow1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(0, 25)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.grdItems.Size = New System.Drawing.Size(842, 408)
        Me.grdItems.TabIndex = 2
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmContract
        '
        Me.itmContract.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmContract.Title = "Договор"
        Me.itmContract.VisibleIndex = 0
        Me.itmContract.Width = 46
        Me.itmContract.Initialize("itmContract", GetType(Integer))
        '
        'itmClient
        '
        Me.itmClient.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmClient.Title = "Контрагент"
        Me.itmClient.VisibleIndex = 2
        Me.itmClient.Width = 232
        Me.itmClient.Initialize("itmClient", GetType(String))
        '
        'itmType
        '
        Me.itmType.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmType.Title = "Тип"
        Me.itmType.VisibleIndex = 1
        Me.itmType.Width = 200
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmINN
        '
        Me.itmINN.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmINN.Title = "ИНН"
        Me.itmINN.VisibleIndex = 3
        Me.itmINN.Initialize("itmINN", GetType(String))
        '
        'itmNumber
        '
        Me.itmNumber.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmNumber.Title = "Вх. номер"
        Me.itmNumber.VisibleIndex = 4
        Me.itmNumber.Width = 94
        Me.itmNumber.Initialize("itmNumber", GetType(String))
        '
        'itmOrg
        '
        Me.itmOrg.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmOrg.Title = "Организация"
        Me.itmOrg.VisibleIndex = 5
        Me.itmOrg.Width = 123
        Me.itmOrg.Initialize("itmOrg", GetType(String))
        '
        'DataRow1
        '
        Me.DataRow1.Cells.Add(Me.DataCell1)
        Me.DataRow1.Cells.Add(Me.DataCell2)
        Me.DataRow1.Cells.Add(Me.DataCell3)
        Me.DataRow1.Cells.Add(Me.DataCell5)
        Me.DataRow1.Cells.Add(Me.DataCell6)
        Me.DataRow1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.DataRow1.MinHeight = 21
        Me.DataRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'DataCell1
        '
        Me.DataCell1.Initialize("itmContract")
        '
        'DataCell2
        '
        Me.DataCell2.Initialize("itmClient")
        '
        'DataCell3
        '
        Me.DataCell3.Initialize("itmType")
        '
        'DataCell5
        '
        Me.DataCell5.Initialize("itmINN")
        '
        'DataCell6
        '
        Me.DataCell6.Initialize("itmNumber")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmOrg")
        '
        'GroupByRow2
        '
        Me.GroupByRow2.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.ColumnManagerCell1)
        Me.ColumnManagerRow2.Cells.Add(Me.ColumnManagerCell2)
        Me.ColumnManagerRow2.Cells.Add(Me.ColumnManagerCell3)
        Me.ColumnManagerRow2.Cells.Add(Me.ColumnManagerCell5)
        Me.ColumnManagerRow2.Cells.Add(Me.ColumnManagerCell6)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow1Column17)
        '
        'ColumnManagerCell1
        '
        Me.ColumnManagerCell1.Initialize("itmContract")
        '
        'ColumnManagerCell2
        '
        Me.ColumnManagerCell2.Initialize("itmClient")
        '
        'ColumnManagerCell3
        '
        Me.ColumnManagerCell3.Initialize("itmType")
        '
        'ColumnManagerCell5
        '
        Me.ColumnManagerCell5.Initialize("itmINN")
        '
        'ColumnManagerCell6
        '
        Me.ColumnManagerCell6.Initialize("itmNumber")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmOrg")
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.txtSearch, Me.btnSearch})
        Me.toolPrimary.Location = New System.Drawing.Point(0, 0)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(842, 25)
        Me.toolPrimary.TabIndex = 3
        Me.toolPrimary.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel1.Text = "Поиск"
        '
        'txtSearch
        '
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
        'wipKKMCont
        '
        Me.wipKKMCont.Controls.Add(Me.kkmCont)
        Me.wipKKMCont.Name = "wipKKMCont"
        Me.wipKKMCont.Size = New System.Drawing.Size(842, 433)
        Me.wipKKMCont.Text = "Кассовый договор"
        '
        'kkmCont
        '
        Me.kkmCont.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kkmCont.Location = New System.Drawing.Point(0, 0)
        Me.kkmCont.Name = "kkmCont"
        Me.kkmCont.Size = New System.Drawing.Size(842, 433)
        Me.kkmCont.TabIndex = 0
        '
        'frmKKMOperationInternalDropWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(883, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKKMOperationInternalDropWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Гашение безналичного долга"
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.wipOrdersSelect.ResumeLayout(False)
        Me.wipOrdersSelect.PerformLayout()
        CType(Me.grdOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wipContractSelect.ResumeLayout(False)
        Me.wipContractSelect.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        Me.wipKKMCont.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipOrdersSelect As DevExpress.XtraWizard.WizardPage
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCheckAll As System.Windows.Forms.LinkLabel
    Friend WithEvents grdOrders As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents itmSum As Xceed.Grid.Column
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents itmWH As Xceed.Grid.Column
    Friend WithEvents itmCheck As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents wipContractSelect As DevExpress.XtraWizard.WizardPage
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmContract As Xceed.Grid.Column
    Friend WithEvents itmClient As Xceed.Grid.Column
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents itmINN As Xceed.Grid.Column
    Friend WithEvents itmNumber As Xceed.Grid.Column
    Friend WithEvents itmOrg As Xceed.Grid.Column
    Friend WithEvents DataRow1 As Xceed.Grid.DataRow
    Friend WithEvents DataCell1 As Xceed.Grid.DataCell
    Friend WithEvents DataCell2 As Xceed.Grid.DataCell
    Friend WithEvents DataCell3 As Xceed.Grid.DataCell
    Friend WithEvents DataCell5 As Xceed.Grid.DataCell
    Friend WithEvents DataCell6 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents ColumnManagerCell1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ColumnManagerCell2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ColumnManagerCell3 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ColumnManagerCell5 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ColumnManagerCell6 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblSum As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents wipKKMCont As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents kkmCont As soldaro.buh.KKMContracts
End Class
