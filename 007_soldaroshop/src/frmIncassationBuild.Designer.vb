<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIncassationBuild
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lbl1 = New System.Windows.Forms.Label
        Me.lbl5 = New System.Windows.Forms.Label
        Me.lbl10 = New System.Windows.Forms.Label
        Me.lbl50 = New System.Windows.Forms.Label
        Me.lbl200 = New System.Windows.Forms.Label
        Me.lbl100 = New System.Windows.Forms.Label
        Me.lbl500 = New System.Windows.Forms.Label
        Me.lbl2000 = New System.Windows.Forms.Label
        Me.lbl1000 = New System.Windows.Forms.Label
        Me.lbl5000 = New System.Windows.Forms.Label
        Me.num1 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.num5 = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.num10 = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.num50 = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.num200 = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.num100 = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.num500 = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.num2000 = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.num1000 = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.num5000 = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblItog = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.grdItems = New Xceed.Grid.GridControl
        Me.itmID = New Xceed.Grid.Column
        Me.itmDate = New Xceed.Grid.Column
        Me.itmWarehouse = New Xceed.Grid.Column
        Me.itmDevision = New Xceed.Grid.Column
        Me.itmSumm = New Xceed.Grid.Column
        Me.itmMode = New Xceed.Grid.Column
        Me.itmComment = New Xceed.Grid.Column
        Me.itmAuthor = New Xceed.Grid.Column
        Me.itmCheck = New Xceed.Grid.Column
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell
        Me.rowSum = New Xceed.Grid.SummaryRow
        Me.cellSummaryRow1itmID = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmDate = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmWarehouse = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmDevision = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmSumm = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmMode = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmComment = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmAuthor = New Xceed.Grid.SummaryCell
        Me.cellrowSumColumn1 = New Xceed.Grid.SummaryCell
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell
        Me.Group1 = New Xceed.Grid.Group
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow
        Me.cellSummaryRow1itmID1 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmDate1 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmWarehouse1 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmDevision1 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmSumm1 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmMode1 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmComment1 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmAuthor1 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmCheck = New Xceed.Grid.SummaryCell
        Me.GroupManagerRow1 = New Xceed.Grid.GroupManagerRow
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblSelectedSumm = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtSafe = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.num1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num200, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num500, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num2000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num1000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num5000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rowSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lbl1)
        Me.GroupBox1.Controls.Add(Me.lbl5)
        Me.GroupBox1.Controls.Add(Me.lbl10)
        Me.GroupBox1.Controls.Add(Me.lbl50)
        Me.GroupBox1.Controls.Add(Me.lbl200)
        Me.GroupBox1.Controls.Add(Me.lbl100)
        Me.GroupBox1.Controls.Add(Me.lbl500)
        Me.GroupBox1.Controls.Add(Me.lbl2000)
        Me.GroupBox1.Controls.Add(Me.lbl1000)
        Me.GroupBox1.Controls.Add(Me.lbl5000)
        Me.GroupBox1.Controls.Add(Me.num1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.num5)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.num10)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.num50)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.num200)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.num100)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.num500)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.num2000)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.num1000)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.num5000)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 458)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(561, 134)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Количество купюр и монет"
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Location = New System.Drawing.Point(489, 49)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(29, 13)
        Me.lbl1.TabIndex = 17
        Me.lbl1.Text = "0,00"
        '
        'lbl5
        '
        Me.lbl5.AutoSize = True
        Me.lbl5.Location = New System.Drawing.Point(489, 22)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(29, 13)
        Me.lbl5.TabIndex = 17
        Me.lbl5.Text = "0,00"
        '
        'lbl10
        '
        Me.lbl10.AutoSize = True
        Me.lbl10.Location = New System.Drawing.Point(283, 105)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(29, 13)
        Me.lbl10.TabIndex = 17
        Me.lbl10.Text = "0,00"
        '
        'lbl50
        '
        Me.lbl50.AutoSize = True
        Me.lbl50.Location = New System.Drawing.Point(283, 78)
        Me.lbl50.Name = "lbl50"
        Me.lbl50.Size = New System.Drawing.Size(29, 13)
        Me.lbl50.TabIndex = 17
        Me.lbl50.Text = "0,00"
        '
        'lbl200
        '
        Me.lbl200.AutoSize = True
        Me.lbl200.Location = New System.Drawing.Point(283, 22)
        Me.lbl200.Name = "lbl200"
        Me.lbl200.Size = New System.Drawing.Size(29, 13)
        Me.lbl200.TabIndex = 17
        Me.lbl200.Text = "0,00"
        '
        'lbl100
        '
        Me.lbl100.AutoSize = True
        Me.lbl100.Location = New System.Drawing.Point(283, 51)
        Me.lbl100.Name = "lbl100"
        Me.lbl100.Size = New System.Drawing.Size(29, 13)
        Me.lbl100.TabIndex = 17
        Me.lbl100.Text = "0,00"
        '
        'lbl500
        '
        Me.lbl500.AutoSize = True
        Me.lbl500.Location = New System.Drawing.Point(102, 105)
        Me.lbl500.Name = "lbl500"
        Me.lbl500.Size = New System.Drawing.Size(29, 13)
        Me.lbl500.TabIndex = 17
        Me.lbl500.Text = "0,00"
        '
        'lbl2000
        '
        Me.lbl2000.AutoSize = True
        Me.lbl2000.Location = New System.Drawing.Point(102, 51)
        Me.lbl2000.Name = "lbl2000"
        Me.lbl2000.Size = New System.Drawing.Size(29, 13)
        Me.lbl2000.TabIndex = 17
        Me.lbl2000.Text = "0,00"
        '
        'lbl1000
        '
        Me.lbl1000.AutoSize = True
        Me.lbl1000.Location = New System.Drawing.Point(102, 78)
        Me.lbl1000.Name = "lbl1000"
        Me.lbl1000.Size = New System.Drawing.Size(29, 13)
        Me.lbl1000.TabIndex = 17
        Me.lbl1000.Text = "0,00"
        '
        'lbl5000
        '
        Me.lbl5000.AutoSize = True
        Me.lbl5000.Location = New System.Drawing.Point(102, 22)
        Me.lbl5000.Name = "lbl5000"
        Me.lbl5000.Size = New System.Drawing.Size(29, 13)
        Me.lbl5000.TabIndex = 17
        Me.lbl5000.Text = "0,00"
        '
        'num1
        '
        Me.num1.Location = New System.Drawing.Point(439, 47)
        Me.num1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num1.Name = "num1"
        Me.num1.Size = New System.Drawing.Size(45, 21)
        Me.num1.TabIndex = 6
        Me.num1.ThousandsSeparator = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(420, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "1"
        '
        'num5
        '
        Me.num5.Location = New System.Drawing.Point(439, 20)
        Me.num5.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num5.Name = "num5"
        Me.num5.Size = New System.Drawing.Size(45, 21)
        Me.num5.TabIndex = 6
        Me.num5.ThousandsSeparator = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(420, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "5"
        '
        'num10
        '
        Me.num10.Location = New System.Drawing.Point(232, 103)
        Me.num10.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num10.Name = "num10"
        Me.num10.Size = New System.Drawing.Size(45, 21)
        Me.num10.TabIndex = 5
        Me.num10.ThousandsSeparator = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(207, 105)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "10"
        '
        'num50
        '
        Me.num50.Location = New System.Drawing.Point(232, 76)
        Me.num50.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num50.Name = "num50"
        Me.num50.Size = New System.Drawing.Size(45, 21)
        Me.num50.TabIndex = 4
        Me.num50.ThousandsSeparator = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(207, 78)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "50"
        '
        'num200
        '
        Me.num200.Location = New System.Drawing.Point(232, 20)
        Me.num200.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num200.Name = "num200"
        Me.num200.Size = New System.Drawing.Size(45, 21)
        Me.num200.TabIndex = 3
        Me.num200.ThousandsSeparator = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(202, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "200"
        '
        'num100
        '
        Me.num100.Location = New System.Drawing.Point(232, 49)
        Me.num100.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num100.Name = "num100"
        Me.num100.Size = New System.Drawing.Size(45, 21)
        Me.num100.TabIndex = 3
        Me.num100.ThousandsSeparator = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(202, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "100"
        '
        'num500
        '
        Me.num500.Location = New System.Drawing.Point(51, 103)
        Me.num500.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num500.Name = "num500"
        Me.num500.Size = New System.Drawing.Size(45, 21)
        Me.num500.TabIndex = 2
        Me.num500.ThousandsSeparator = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 105)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "500"
        '
        'num2000
        '
        Me.num2000.Location = New System.Drawing.Point(51, 49)
        Me.num2000.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num2000.Name = "num2000"
        Me.num2000.Size = New System.Drawing.Size(45, 21)
        Me.num2000.TabIndex = 1
        Me.num2000.ThousandsSeparator = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "2000"
        '
        'num1000
        '
        Me.num1000.Location = New System.Drawing.Point(51, 76)
        Me.num1000.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num1000.Name = "num1000"
        Me.num1000.Size = New System.Drawing.Size(45, 21)
        Me.num1000.TabIndex = 1
        Me.num1000.ThousandsSeparator = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 78)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "1000"
        '
        'num5000
        '
        Me.num5000.Location = New System.Drawing.Point(51, 20)
        Me.num5000.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.num5000.Name = "num5000"
        Me.num5000.Size = New System.Drawing.Size(45, 21)
        Me.num5000.TabIndex = 0
        Me.num5000.ThousandsSeparator = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "5000"
        '
        'lblItog
        '
        Me.lblItog.AutoSize = True
        Me.lblItog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblItog.Location = New System.Drawing.Point(675, 471)
        Me.lblItog.Name = "lblItog"
        Me.lblItog.Size = New System.Drawing.Size(31, 13)
        Me.lblItog.TabIndex = 18
        Me.lblItog.Text = "0,00"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(590, 469)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "По купюрам:"
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmWarehouse)
        Me.grdItems.Columns.Add(Me.itmDevision)
        Me.grdItems.Columns.Add(Me.itmSumm)
        Me.grdItems.Columns.Add(Me.itmMode)
        Me.grdItems.Columns.Add(Me.itmComment)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmCheck)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.FixedFooterRows.Add(Me.rowSum)
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.GroupTemplates.Add(Me.Group1)
        Me.grdItems.Location = New System.Drawing.Point(6, 7)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1100, 445)
        Me.grdItems.TabIndex = 21
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Номер"
        Me.itmID.VisibleIndex = 1
        Me.itmID.Width = 43
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "g"
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 2
        Me.itmDate.Width = 134
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmWarehouse
        '
        Me.itmWarehouse.Title = "Точка"
        Me.itmWarehouse.VisibleIndex = 3
        Me.itmWarehouse.Width = 135
        Me.itmWarehouse.Initialize("itmWarehouse", GetType(String))
        '
        'itmDevision
        '
        Me.itmDevision.Title = "Отдел"
        Me.itmDevision.VisibleIndex = 4
        Me.itmDevision.Width = 132
        Me.itmDevision.Initialize("itmDevision", GetType(String))
        '
        'itmSumm
        '
        Me.itmSumm.FormatSpecifier = "n"
        Me.itmSumm.Title = "Сумма"
        Me.itmSumm.VisibleIndex = 5
        Me.itmSumm.Initialize("itmSumm", GetType(Double))
        '
        'itmMode
        '
        Me.itmMode.Title = "Вид"
        Me.itmMode.Visible = False
        Me.itmMode.VisibleIndex = 6
        Me.itmMode.Width = 164
        Me.itmMode.Initialize("itmMode", GetType(String))
        '
        'itmComment
        '
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 7
        Me.itmComment.Width = 241
        Me.itmComment.Initialize("itmComment", GetType(String))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 8
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmCheck
        '
        Me.itmCheck.Title = "Выбрано"
        Me.itmCheck.Visible = False
        Me.itmCheck.VisibleIndex = 0
        Me.itmCheck.Width = 65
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
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column18)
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
        Me.celldataRowTemplate1Column12.Initialize("itmWarehouse")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmDevision")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmSumm")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmMode")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmComment")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmCheck")
        '
        'rowSum
        '
        Me.rowSum.CanBeCurrent = False
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmID)
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmDate)
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmWarehouse)
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmDevision)
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmSumm)
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmMode)
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmComment)
        Me.rowSum.Cells.Add(Me.cellSummaryRow1itmAuthor)
        Me.rowSum.Cells.Add(Me.cellrowSumColumn1)
        Me.rowSum.MinHeight = 21
        Me.rowSum.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmID
        '
        Me.cellSummaryRow1itmID.Initialize("itmID")
        '
        'cellSummaryRow1itmDate
        '
        Me.cellSummaryRow1itmDate.Initialize("itmDate")
        '
        'cellSummaryRow1itmWarehouse
        '
        Me.cellSummaryRow1itmWarehouse.Initialize("itmWarehouse")
        '
        'cellSummaryRow1itmDevision
        '
        Me.cellSummaryRow1itmDevision.Initialize("itmDevision")
        '
        'cellSummaryRow1itmSumm
        '
        Me.cellSummaryRow1itmSumm.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmSumm.Initialize("itmSumm")
        '
        'cellSummaryRow1itmMode
        '
        Me.cellSummaryRow1itmMode.Initialize("itmMode")
        '
        'cellSummaryRow1itmComment
        '
        Me.cellSummaryRow1itmComment.Initialize("itmComment")
        '
        'cellSummaryRow1itmAuthor
        '
        Me.cellSummaryRow1itmAuthor.Initialize("itmAuthor")
        '
        'cellrowSumColumn1
        '
        Me.cellrowSumColumn1.Initialize("itmCheck")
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
        Me.cellColumnManagerRow1Column12.Initialize("itmWarehouse")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmDevision")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmSumm")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmMode")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmComment")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmCheck")
        '
        'Group1
        '
        Me.Group1.FooterRows.Add(Me.SummaryRow1)
        Me.Group1.GroupBy = "itmMode"
        Me.Group1.HeaderRows.Add(Me.GroupManagerRow1)
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmID1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDate1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmWarehouse1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDevision1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmSumm1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmMode1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmComment1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmAuthor1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCheck)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmID1
        '
        Me.cellSummaryRow1itmID1.Initialize("itmID")
        '
        'cellSummaryRow1itmDate1
        '
        Me.cellSummaryRow1itmDate1.Initialize("itmDate")
        '
        'cellSummaryRow1itmWarehouse1
        '
        Me.cellSummaryRow1itmWarehouse1.Initialize("itmWarehouse")
        '
        'cellSummaryRow1itmDevision1
        '
        Me.cellSummaryRow1itmDevision1.Initialize("itmDevision")
        '
        'cellSummaryRow1itmSumm1
        '
        Me.cellSummaryRow1itmSumm1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cellSummaryRow1itmSumm1.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmSumm1.Initialize("itmSumm")
        '
        'cellSummaryRow1itmMode1
        '
        Me.cellSummaryRow1itmMode1.Initialize("itmMode")
        '
        'cellSummaryRow1itmComment1
        '
        Me.cellSummaryRow1itmComment1.Initialize("itmComment")
        '
        'cellSummaryRow1itmAuthor1
        '
        Me.cellSummaryRow1itmAuthor1.Initialize("itmAuthor")
        '
        'cellSummaryRow1itmCheck
        '
        Me.cellSummaryRow1itmCheck.Initialize("itmCheck")
        '
        'GroupManagerRow1
        '
        Me.GroupManagerRow1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupManagerRow1.MinHeight = 21
        Me.GroupManagerRow1.TitleFormat = "%ColumnTitle% : %GroupTitle% - %DataRowCount% записей"
        Me.GroupManagerRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(994, 574)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(112, 23)
        Me.btnOK.TabIndex = 22
        Me.btnOK.Text = "Инкассировать"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(913, 574)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(590, 488)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "К инкассации:"
        '
        'lblSelectedSumm
        '
        Me.lblSelectedSumm.AutoSize = True
        Me.lblSelectedSumm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblSelectedSumm.Location = New System.Drawing.Point(675, 488)
        Me.lblSelectedSumm.Name = "lblSelectedSumm"
        Me.lblSelectedSumm.Size = New System.Drawing.Size(31, 13)
        Me.lblSelectedSumm.TabIndex = 18
        Me.lblSelectedSumm.Text = "0,00"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(928, 466)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Сейф-пакет:"
        '
        'txtSafe
        '
        Me.txtSafe.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSafe.Location = New System.Drawing.Point(1006, 463)
        Me.txtSafe.MaxLength = 20
        Me.txtSafe.Name = "txtSafe"
        Me.txtSafe.Size = New System.Drawing.Size(100, 21)
        Me.txtSafe.TabIndex = 23
        '
        'frmIncassationBuild
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(1112, 603)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtSafe)
        Me.Controls.Add(Me.lblItog)
        Me.Controls.Add(Me.lblSelectedSumm)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIncassationBuild"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Инкассация"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.num1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num200, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num500, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num2000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num1000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num5000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rowSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblItog As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lbl5 As System.Windows.Forms.Label
    Friend WithEvents lbl10 As System.Windows.Forms.Label
    Friend WithEvents lbl50 As System.Windows.Forms.Label
    Friend WithEvents lbl100 As System.Windows.Forms.Label
    Friend WithEvents lbl500 As System.Windows.Forms.Label
    Friend WithEvents lbl1000 As System.Windows.Forms.Label
    Friend WithEvents lbl5000 As System.Windows.Forms.Label
    Friend WithEvents num1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents num5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents num10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents num50 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents num100 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents num500 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents num1000 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents num5000 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents itmWarehouse As Xceed.Grid.Column
    Friend WithEvents itmDevision As Xceed.Grid.Column
    Friend WithEvents itmSumm As Xceed.Grid.Column
    Friend WithEvents itmMode As Xceed.Grid.Column
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents rowSum As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDate As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmWarehouse As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDevision As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmSumm As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmMode As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmComment As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmAuthor As Xceed.Grid.SummaryCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmCheck As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellrowSumColumn1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Group1 As Xceed.Grid.Group
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmID1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDate1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmWarehouse1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDevision1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmSumm1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmMode1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmComment1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmAuthor1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmCheck As Xceed.Grid.SummaryCell
    Friend WithEvents GroupManagerRow1 As Xceed.Grid.GroupManagerRow
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblSelectedSumm As System.Windows.Forms.Label
    Friend WithEvents lbl200 As System.Windows.Forms.Label
    Friend WithEvents lbl2000 As System.Windows.Forms.Label
    Friend WithEvents num200 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents num2000 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtSafe As System.Windows.Forms.TextBox
End Class
