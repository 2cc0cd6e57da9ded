<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashZ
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCashZ))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.treeCashes = New System.Windows.Forms.TreeView()
        Me.grd = New Xceed.Grid.GridControl()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmIn = New Xceed.Grid.Column()
        Me.itmOut = New Xceed.Grid.Column()
        Me.itmBalance = New Xceed.Grid.Column()
        Me.itmCardsIn = New Xceed.Grid.Column()
        Me.itmCardOut = New Xceed.Grid.Column()
        Me.itmCard = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmDate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmIn = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmOut = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmBalance = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column11 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column12 = New Xceed.Grid.SummaryCell()
        Me.calBegin = New System.Windows.Forms.DateTimePicker()
        Me.calEnd = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.itmRSIn = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.cellSummaryRow1Column13 = New Xceed.Grid.SummaryCell()
        Me.itmRSOut = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
        Me.cellSummaryRow1Column14 = New Xceed.Grid.SummaryCell()
        Me.itmRSTot = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell()
        Me.cellSummaryRow1Column15 = New Xceed.Grid.SummaryCell()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1326, 25)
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
        'treeCashes
        '
        Me.treeCashes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.treeCashes.Location = New System.Drawing.Point(6, 30)
        Me.treeCashes.Name = "treeCashes"
        Me.treeCashes.Size = New System.Drawing.Size(223, 604)
        Me.treeCashes.TabIndex = 1
        '
        'grd
        '
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grd.Columns.Add(Me.itmDate)
        Me.grd.Columns.Add(Me.itmIn)
        Me.grd.Columns.Add(Me.itmOut)
        Me.grd.Columns.Add(Me.itmBalance)
        Me.grd.Columns.Add(Me.itmCardsIn)
        Me.grd.Columns.Add(Me.itmCardOut)
        Me.grd.Columns.Add(Me.itmCard)
        Me.grd.Columns.Add(Me.itmRSIn)
        Me.grd.Columns.Add(Me.itmRSOut)
        Me.grd.Columns.Add(Me.itmRSTot)
        Me.grd.DataRowTemplate = Me.dataRowTemplate1
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grd.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grd.FooterRows.Add(Me.SummaryRow1)
        Me.grd.GridLineColor = System.Drawing.Color.LightGray
        Me.grd.Location = New System.Drawing.Point(0, 0)
        Me.grd.Name = "grd"
        Me.grd.ReadOnly = True
        Me.grd.RowSelectorPane.Visible = False
        Me.grd.Size = New System.Drawing.Size(1087, 640)
        Me.grd.TabIndex = 2
        Me.grd.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "d"
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 0
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmIn
        '
        Me.itmIn.FormatSpecifier = "n"
        Me.itmIn.Title = "Приход"
        Me.itmIn.VisibleIndex = 7
        Me.itmIn.Initialize("itmIn", GetType(Double))
        '
        'itmOut
        '
        Me.itmOut.FormatSpecifier = "n"
        Me.itmOut.Title = "Расход"
        Me.itmOut.VisibleIndex = 8
        Me.itmOut.Initialize("itmOut", GetType(Double))
        '
        'itmBalance
        '
        Me.itmBalance.FormatSpecifier = "n"
        Me.itmBalance.Title = "Итого"
        Me.itmBalance.VisibleIndex = 9
        Me.itmBalance.Initialize("itmBalance", GetType(Double))
        '
        'itmCardsIn
        '
        Me.itmCardsIn.FormatSpecifier = "n"
        Me.itmCardsIn.Title = "Карты приход."
        Me.itmCardsIn.VisibleIndex = 1
        Me.itmCardsIn.Initialize("itmCardsIn", GetType(Double))
        '
        'itmCardOut
        '
        Me.itmCardOut.FormatSpecifier = "n"
        Me.itmCardOut.Title = "Карты расход."
        Me.itmCardOut.VisibleIndex = 2
        Me.itmCardOut.Initialize("itmCardOut", GetType(Double))
        '
        'itmCard
        '
        Me.itmCard.FormatSpecifier = "n"
        Me.itmCard.Title = "Карты итого"
        Me.itmCard.VisibleIndex = 3
        Me.itmCard.Initialize("itmCard", GetType(Double))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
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
        Me.celldataRowTemplate1Column1.Initialize("itmDate")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmIn")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmOut")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.ForeColor = System.Drawing.Color.RoyalBlue
        Me.celldataRowTemplate1Column14.Initialize("itmBalance")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmCardsIn")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmCardOut")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.ForeColor = System.Drawing.Color.RoyalBlue
        Me.celldataRowTemplate1Column16.Initialize("itmCard")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmIn")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmOut")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmBalance")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmCardsIn")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmCardOut")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmCard")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDate)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmIn)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmOut)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmBalance)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column11)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column12)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column13)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column14)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column15)
        Me.SummaryRow1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmDate
        '
        Me.cellSummaryRow1itmDate.Initialize("itmDate")
        '
        'cellSummaryRow1itmIn
        '
        Me.cellSummaryRow1itmIn.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmIn.Initialize("itmIn")
        '
        'cellSummaryRow1itmOut
        '
        Me.cellSummaryRow1itmOut.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmOut.Initialize("itmOut")
        '
        'cellSummaryRow1itmBalance
        '
        Me.cellSummaryRow1itmBalance.ForeColor = System.Drawing.Color.RoyalBlue
        Me.cellSummaryRow1itmBalance.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmBalance.Initialize("itmBalance")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column1.Initialize("itmCardsIn")
        '
        'cellSummaryRow1Column11
        '
        Me.cellSummaryRow1Column11.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column11.Initialize("itmCardOut")
        '
        'cellSummaryRow1Column12
        '
        Me.cellSummaryRow1Column12.ForeColor = System.Drawing.Color.RoyalBlue
        Me.cellSummaryRow1Column12.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column12.Initialize("itmCard")
        '
        'calBegin
        '
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(7, 4)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(99, 21)
        Me.calBegin.TabIndex = 3
        '
        'calEnd
        '
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(128, 4)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.Size = New System.Drawing.Size(99, 21)
        Me.calEnd.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(111, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "-"
        '
        'itmRSIn
        '
        Me.itmRSIn.FormatSpecifier = "n"
        Me.itmRSIn.Title = "Р/С приход"
        Me.itmRSIn.VisibleIndex = 4
        Me.itmRSIn.Initialize("itmRSIn", GetType(Double))
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmRSIn")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmRSIn")
        '
        'cellSummaryRow1Column13
        '
        Me.cellSummaryRow1Column13.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column13.Initialize("itmRSIn")
        '
        'itmRSOut
        '
        Me.itmRSOut.FormatSpecifier = "n"
        Me.itmRSOut.Title = "Р/С расход"
        Me.itmRSOut.VisibleIndex = 5
        Me.itmRSOut.Initialize("itmRSOut", GetType(Double))
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmRSOut")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmRSOut")
        '
        'cellSummaryRow1Column14
        '
        Me.cellSummaryRow1Column14.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column14.Initialize("itmRSOut")
        '
        'itmRSTot
        '
        Me.itmRSTot.FormatSpecifier = "n"
        Me.itmRSTot.Title = "Р/С итого"
        Me.itmRSTot.VisibleIndex = 6
        Me.itmRSTot.Initialize("itmRSTot", GetType(Double))
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmRSTot")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.ForeColor = System.Drawing.Color.RoyalBlue
        Me.celldataRowTemplate1Column19.Initialize("itmRSTot")
        '
        'cellSummaryRow1Column15
        '
        Me.cellSummaryRow1Column15.ForeColor = System.Drawing.Color.RoyalBlue
        Me.cellSummaryRow1Column15.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column15.Initialize("itmRSTot")
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.calBegin)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.treeCashes)
        Me.SplitContainer1.Panel1.Controls.Add(Me.calEnd)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.grd)
        Me.SplitContainer1.Size = New System.Drawing.Size(1326, 640)
        Me.SplitContainer1.SplitterDistance = 235
        Me.SplitContainer1.TabIndex = 5
        '
        'btnRefresh
        '
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(81, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'frmCashZ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1332, 671)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmCashZ"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Обороты по кассе"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents toolPrimary As ToolStrip
    Friend WithEvents btnClose As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents treeCashes As TreeView
    Friend WithEvents grd As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents itmIn As Xceed.Grid.Column
    Friend WithEvents itmOut As Xceed.Grid.Column
    Friend WithEvents itmBalance As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents calBegin As DateTimePicker
    Friend WithEvents calEnd As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmDate As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmIn As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmOut As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmBalance As Xceed.Grid.SummaryCell
    Friend WithEvents itmCardsIn As Xceed.Grid.Column
    Friend WithEvents itmCardOut As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellSummaryRow1Column1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1Column11 As Xceed.Grid.SummaryCell
    Friend WithEvents itmCard As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellSummaryRow1Column12 As Xceed.Grid.SummaryCell
    Friend WithEvents itmRSIn As Xceed.Grid.Column
    Friend WithEvents itmRSOut As Xceed.Grid.Column
    Friend WithEvents itmRSTot As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellSummaryRow1Column13 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1Column14 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1Column15 As Xceed.Grid.SummaryCell
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents btnRefresh As ToolStripButton
End Class
