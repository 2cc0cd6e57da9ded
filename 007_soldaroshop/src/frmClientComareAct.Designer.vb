<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientComareAct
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientComareAct))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnToOut = New System.Windows.Forms.ToolStripButton
        Me.btnUnOut = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnPrint = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnPrintFull = New System.Windows.Forms.ToolStripMenuItem
        Me.btnSimplePrint = New System.Windows.Forms.ToolStripMenuItem
        Me.btnReturn = New System.Windows.Forms.ToolStripButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lnkSigner = New DevExpress.XtraEditors.HyperlinkLabelControl
        Me.lblClient = New System.Windows.Forms.Label
        Me.lblOrg = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grdItems = New Xceed.Grid.GridControl
        Me.itmContract = New Xceed.Grid.Column
        Me.itmInNumber = New Xceed.Grid.Column
        Me.itmSaldoBegin = New Xceed.Grid.Column
        Me.itmIn = New Xceed.Grid.Column
        Me.itmOut = New Xceed.Grid.Column
        Me.itmSaldoEnd = New Xceed.Grid.Column
        Me.itmName = New Xceed.Grid.Column
        Me.itmClient = New Xceed.Grid.Column
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow
        Me.cellSummaryRow1itmContract = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmInNumber = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmSaldoBegin = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmIn = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmOut = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmSaldoEnd = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmName = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmClient = New Xceed.Grid.SummaryCell
        Me.toolPrimary.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.btnToOut, Me.btnUnOut, Me.ToolStripSeparator3, Me.btnPrint, Me.btnReturn})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1246, 25)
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
        'btnToOut
        '
        Me.btnToOut.Image = CType(resources.GetObject("btnToOut.Image"), System.Drawing.Image)
        Me.btnToOut.Name = "btnToOut"
        Me.btnToOut.Size = New System.Drawing.Size(80, 22)
        Me.btnToOut.Text = "Провести"
        '
        'btnUnOut
        '
        Me.btnUnOut.Image = CType(resources.GetObject("btnUnOut.Image"), System.Drawing.Image)
        Me.btnUnOut.Name = "btnUnOut"
        Me.btnUnOut.Size = New System.Drawing.Size(136, 22)
        Me.btnUnOut.Text = "Снять с проведения"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnPrint
        '
        Me.btnPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPrintFull, Me.btnSimplePrint})
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 22)
        Me.btnPrint.Text = "Печать"
        '
        'btnPrintFull
        '
        Me.btnPrintFull.Name = "btnPrintFull"
        Me.btnPrintFull.Size = New System.Drawing.Size(196, 22)
        Me.btnPrintFull.Text = "Акт сверки"
        '
        'btnSimplePrint
        '
        Me.btnSimplePrint.Name = "btnSimplePrint"
        Me.btnSimplePrint.Size = New System.Drawing.Size(196, 22)
        Me.btnSimplePrint.Text = "Свернутый акт сверки"
        Me.btnSimplePrint.Visible = False
        '
        'btnReturn
        '
        Me.btnReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnReturn.Image = CType(resources.GetObject("btnReturn.Image"), System.Drawing.Image)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(23, 22)
        Me.btnReturn.Text = "Вернуть"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lnkSigner)
        Me.Panel1.Controls.Add(Me.lblClient)
        Me.Panel1.Controls.Add(Me.lblOrg)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1246, 174)
        Me.Panel1.TabIndex = 1
        '
        'lnkSigner
        '
        Me.lnkSigner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkSigner.Location = New System.Drawing.Point(110, 143)
        Me.lnkSigner.Name = "lnkSigner"
        Me.lnkSigner.Size = New System.Drawing.Size(50, 13)
        Me.lnkSigner.TabIndex = 1
        Me.lnkSigner.Text = "не указан"
        '
        'lblClient
        '
        Me.lblClient.AutoSize = True
        Me.lblClient.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblClient.Location = New System.Drawing.Point(107, 40)
        Me.lblClient.Name = "lblClient"
        Me.lblClient.Size = New System.Drawing.Size(88, 13)
        Me.lblClient.TabIndex = 0
        Me.lblClient.Text = "Предприятие:"
        '
        'lblOrg
        '
        Me.lblOrg.AutoSize = True
        Me.lblOrg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblOrg.Location = New System.Drawing.Point(107, 18)
        Me.lblOrg.Name = "lblOrg"
        Me.lblOrg.Size = New System.Drawing.Size(88, 13)
        Me.lblOrg.TabIndex = 0
        Me.lblOrg.Text = "Предприятие:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(107, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Передан:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(40, 143)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Заверяет:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(46, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Получен:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(108, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Передан:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(107, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Передан:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(52, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Период:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(46, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Передан:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Контрагент:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Предприятие:"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmContract)
        Me.grdItems.Columns.Add(Me.itmInNumber)
        Me.grdItems.Columns.Add(Me.itmSaldoBegin)
        Me.grdItems.Columns.Add(Me.itmIn)
        Me.grdItems.Columns.Add(Me.itmOut)
        Me.grdItems.Columns.Add(Me.itmSaldoEnd)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmClient)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.FooterRows.Add(Me.SummaryRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(3, 202)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1246, 440)
        Me.grdItems.TabIndex = 2
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmContract
        '
        Me.itmContract.Title = "Договор"
        Me.itmContract.VisibleIndex = 0
        Me.itmContract.Width = 71
        Me.itmContract.Initialize("itmContract", GetType(Integer))
        '
        'itmInNumber
        '
        Me.itmInNumber.Title = "Вх. номер"
        Me.itmInNumber.VisibleIndex = 1
        Me.itmInNumber.Initialize("itmInNumber", GetType(String))
        '
        'itmSaldoBegin
        '
        Me.itmSaldoBegin.FormatSpecifier = "n"
        Me.itmSaldoBegin.Title = "Начальное сальдо"
        Me.itmSaldoBegin.VisibleIndex = 4
        Me.itmSaldoBegin.Initialize("itmSaldoBegin", GetType(Double))
        '
        'itmIn
        '
        Me.itmIn.FormatSpecifier = "n"
        Me.itmIn.Title = "Приход"
        Me.itmIn.VisibleIndex = 5
        Me.itmIn.Initialize("itmIn", GetType(Double))
        '
        'itmOut
        '
        Me.itmOut.FormatSpecifier = "n"
        Me.itmOut.Title = "Расход"
        Me.itmOut.VisibleIndex = 6
        Me.itmOut.Initialize("itmOut", GetType(Double))
        '
        'itmSaldoEnd
        '
        Me.itmSaldoEnd.FormatSpecifier = "n"
        Me.itmSaldoEnd.Title = "Конечное сальдо"
        Me.itmSaldoEnd.VisibleIndex = 7
        Me.itmSaldoEnd.Initialize("itmSaldoEnd", GetType(Double))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 2
        Me.itmName.Width = 197
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmClient
        '
        Me.itmClient.Title = "Грузополучатель/заказчик"
        Me.itmClient.VisibleIndex = 3
        Me.itmClient.Width = 248
        Me.itmClient.Initialize("itmClient", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.AutoHeightMode = Xceed.Grid.AutoHeightMode.AllowCellsToShrink
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmContract")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmInNumber")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmSaldoBegin")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmIn")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmOut")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmSaldoEnd")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmName")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmClient")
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
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmContract")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmInNumber")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmSaldoBegin")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmIn")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmOut")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmSaldoEnd")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmName")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmClient")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmContract)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmInNumber)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmSaldoBegin)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmIn)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmOut)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmSaldoEnd)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmName)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmClient)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmContract
        '
        Me.cellSummaryRow1itmContract.Initialize("itmContract")
        '
        'cellSummaryRow1itmInNumber
        '
        Me.cellSummaryRow1itmInNumber.Initialize("itmInNumber")
        '
        'cellSummaryRow1itmSaldoBegin
        '
        Me.cellSummaryRow1itmSaldoBegin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cellSummaryRow1itmSaldoBegin.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmSaldoBegin.Initialize("itmSaldoBegin")
        '
        'cellSummaryRow1itmIn
        '
        Me.cellSummaryRow1itmIn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cellSummaryRow1itmIn.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmIn.Initialize("itmIn")
        '
        'cellSummaryRow1itmOut
        '
        Me.cellSummaryRow1itmOut.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cellSummaryRow1itmOut.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmOut.Initialize("itmOut")
        '
        'cellSummaryRow1itmSaldoEnd
        '
        Me.cellSummaryRow1itmSaldoEnd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cellSummaryRow1itmSaldoEnd.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmSaldoEnd.Initialize("itmSaldoEnd")
        '
        'cellSummaryRow1itmName
        '
        Me.cellSummaryRow1itmName.Initialize("itmName")
        '
        'cellSummaryRow1itmClient
        '
        Me.cellSummaryRow1itmClient.Initialize("itmClient")
        '
        'frmClientComareAct
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1252, 645)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmClientComareAct"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Акт сверки"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmContract As Xceed.Grid.Column
    Friend WithEvents itmInNumber As Xceed.Grid.Column
    Friend WithEvents itmSaldoBegin As Xceed.Grid.Column
    Friend WithEvents itmIn As Xceed.Grid.Column
    Friend WithEvents itmOut As Xceed.Grid.Column
    Friend WithEvents itmSaldoEnd As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmClient As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmContract As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmInNumber As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmSaldoBegin As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmIn As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmOut As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmSaldoEnd As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmName As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmClient As Xceed.Grid.SummaryCell
    Friend WithEvents lblClient As System.Windows.Forms.Label
    Friend WithEvents lblOrg As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnToOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUnOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnPrintFull As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSimplePrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lnkSigner As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents btnReturn As System.Windows.Forms.ToolStripButton
End Class
