<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlTyres
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlTyres))
        Me.grdResults = New Xceed.Grid.GridControl()
        Me.colID = New Xceed.Grid.Column()
        Me.colName = New Xceed.Grid.Column()
        Me.colWidthEx = New Xceed.Grid.Column()
        Me.colClirensEx = New Xceed.Grid.Column()
        Me.colProfileEx = New Xceed.Grid.Column()
        Me.colSumm = New Xceed.Grid.Column()
        Me.colPrice = New Xceed.Grid.Column()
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lnkLoadByAvto = New System.Windows.Forms.LinkLabel()
        Me.tyreSpec = New soldaro.shop.ctrlTyreSpecification()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cmbCount = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbtExistNow = New System.Windows.Forms.RadioButton()
        Me.rbtExistNet = New System.Windows.Forms.RadioButton()
        Me.rbtExistAll = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkCanChange = New System.Windows.Forms.CheckBox()
        Me.rbtChangeAll = New System.Windows.Forms.RadioButton()
        Me.cmbChangeClir = New System.Windows.Forms.ComboBox()
        Me.cmbChangeWidth = New System.Windows.Forms.ComboBox()
        Me.rbtChangeClir = New System.Windows.Forms.RadioButton()
        Me.rbtChangeWidth = New System.Windows.Forms.RadioButton()
        Me.lblClirChange = New System.Windows.Forms.Label()
        Me.rbtChangesNo = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.rbtAllSession = New System.Windows.Forms.RadioButton()
        Me.rbtUseWinter = New System.Windows.Forms.RadioButton()
        Me.rbtUseSummer = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblD = New System.Windows.Forms.Label()
        Me.cmbWidth = New System.Windows.Forms.ComboBox()
        Me.cmbProfile = New System.Windows.Forms.ComboBox()
        Me.cmbR = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblR = New System.Windows.Forms.Label()
        Me.lblProfile = New System.Windows.Forms.Label()
        Me.itmEndYou = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.itmNet = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        CType(Me.grdResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdResults
        '
        Me.grdResults.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdResults.Columns.Add(Me.colID)
        Me.grdResults.Columns.Add(Me.colName)
        Me.grdResults.Columns.Add(Me.colWidthEx)
        Me.grdResults.Columns.Add(Me.colClirensEx)
        Me.grdResults.Columns.Add(Me.colProfileEx)
        Me.grdResults.Columns.Add(Me.colSumm)
        Me.grdResults.Columns.Add(Me.colPrice)
        Me.grdResults.Columns.Add(Me.itmEndYou)
        Me.grdResults.Columns.Add(Me.itmNet)
        Me.grdResults.DataRowTemplate = Me.dataRowTemplate1
        Me.grdResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdResults.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdResults.GridLineColor = System.Drawing.Color.LightGray
        Me.grdResults.HideSelection = True
        Me.grdResults.Location = New System.Drawing.Point(3, 330)
        Me.grdResults.Name = "grdResults"
        Me.grdResults.ReadOnly = True
        Me.grdResults.RowSelectorPane.Visible = False
        Me.grdResults.Size = New System.Drawing.Size(1142, 215)
        Me.grdResults.TabIndex = 7
        Me.grdResults.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'colID
        '
        Me.colID.Title = "Код"
        Me.colID.VisibleIndex = 0
        Me.colID.Width = 51
        Me.colID.Initialize("colID", GetType(Integer))
        '
        'colName
        '
        Me.colName.Title = "Наименование"
        Me.colName.VisibleIndex = 1
        Me.colName.Width = 374
        Me.colName.Initialize("colName", GetType(String))
        '
        'colWidthEx
        '
        Me.colWidthEx.FormatSpecifier = "+0.00;-0.00;"
        Me.colWidthEx.Title = "Ширина"
        Me.colWidthEx.VisibleIndex = 2
        Me.colWidthEx.Width = 56
        Me.colWidthEx.Initialize("colWidthEx", GetType(Double))
        '
        'colClirensEx
        '
        Me.colClirensEx.FormatSpecifier = "+0.00;-0.00;"
        Me.colClirensEx.Title = "Клиренс"
        Me.colClirensEx.VisibleIndex = 4
        Me.colClirensEx.Width = 54
        Me.colClirensEx.Initialize("colClirensEx", GetType(Double))
        '
        'colProfileEx
        '
        Me.colProfileEx.FormatSpecifier = "+0.00;-0.00;"
        Me.colProfileEx.Title = "Профиль"
        Me.colProfileEx.VisibleIndex = 3
        Me.colProfileEx.Width = 59
        Me.colProfileEx.Initialize("colProfileEx", GetType(Double))
        '
        'colSumm
        '
        Me.colSumm.FormatSpecifier = "n"
        Me.colSumm.Title = "Сумма"
        Me.colSumm.VisibleIndex = 6
        Me.colSumm.Width = 88
        Me.colSumm.Initialize("colSumm", GetType(Double))
        '
        'colPrice
        '
        Me.colPrice.FormatSpecifier = "n"
        Me.colPrice.Title = "Цена"
        Me.colPrice.VisibleIndex = 5
        Me.colPrice.Width = 74
        Me.colPrice.Initialize("colPrice", GetType(Double))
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
        Me.celldataRowTemplate1Column1.Initialize("colID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("colName")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("colWidthEx")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("colClirensEx")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("colProfileEx")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("colSumm")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("colPrice")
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
        Me.cellColumnManagerRow1Column1.Initialize("colID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("colName")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("colWidthEx")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("colClirensEx")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("colProfileEx")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("colSumm")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("colPrice")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(6)
        Me.Panel1.Size = New System.Drawing.Size(1142, 327)
        Me.Panel1.TabIndex = 8
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lnkLoadByAvto)
        Me.GroupBox2.Controls.Add(Me.tyreSpec)
        Me.GroupBox2.Controls.Add(Me.GroupBox7)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.btnSearch)
        Me.GroupBox2.Controls.Add(Me.GroupBox6)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox2.Location = New System.Drawing.Point(286, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(850, 315)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Параметры подбора"
        '
        'lnkLoadByAvto
        '
        Me.lnkLoadByAvto.AutoSize = True
        Me.lnkLoadByAvto.Enabled = False
        Me.lnkLoadByAvto.Location = New System.Drawing.Point(339, 29)
        Me.lnkLoadByAvto.Name = "lnkLoadByAvto"
        Me.lnkLoadByAvto.Size = New System.Drawing.Size(138, 13)
        Me.lnkLoadByAvto.TabIndex = 8
        Me.lnkLoadByAvto.TabStop = True
        Me.lnkLoadByAvto.Text = "Загрузить спецификацию"
        '
        'tyreSpec
        '
        Me.tyreSpec.Location = New System.Drawing.Point(339, 47)
        Me.tyreSpec.Name = "tyreSpec"
        Me.tyreSpec.Padding = New System.Windows.Forms.Padding(1)
        Me.tyreSpec.Size = New System.Drawing.Size(198, 222)
        Me.tyreSpec.TabIndex = 5
        Me.tyreSpec.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cmbCount)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.rbtExistNow)
        Me.GroupBox7.Controls.Add(Me.rbtExistNet)
        Me.GroupBox7.Controls.Add(Me.rbtExistAll)
        Me.GroupBox7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(6, 115)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(327, 68)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Наличие"
        '
        'cmbCount
        '
        Me.cmbCount.FormattingEnabled = True
        Me.cmbCount.Items.AddRange(New Object() {"2", "4", "5"})
        Me.cmbCount.Location = New System.Drawing.Point(84, 41)
        Me.cmbCount.Name = "cmbCount"
        Me.cmbCount.Size = New System.Drawing.Size(45, 21)
        Me.cmbCount.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(135, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "шин"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Необходимо:"
        '
        'rbtExistNow
        '
        Me.rbtExistNow.AutoSize = True
        Me.rbtExistNow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtExistNow.ForeColor = System.Drawing.Color.Black
        Me.rbtExistNow.Location = New System.Drawing.Point(9, 18)
        Me.rbtExistNow.Name = "rbtExistNow"
        Me.rbtExistNow.Size = New System.Drawing.Size(76, 17)
        Me.rbtExistNow.TabIndex = 2
        Me.rbtExistNow.Tag = ""
        Me.rbtExistNow.Text = "В наличии"
        Me.rbtExistNow.UseVisualStyleBackColor = True
        '
        'rbtExistNet
        '
        Me.rbtExistNet.AutoSize = True
        Me.rbtExistNet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtExistNet.ForeColor = System.Drawing.Color.Black
        Me.rbtExistNet.Location = New System.Drawing.Point(91, 18)
        Me.rbtExistNet.Name = "rbtExistNet"
        Me.rbtExistNet.Size = New System.Drawing.Size(57, 17)
        Me.rbtExistNet.TabIndex = 2
        Me.rbtExistNet.Tag = "tvCount > 0"
        Me.rbtExistNet.Text = "В сети"
        Me.rbtExistNet.UseVisualStyleBackColor = True
        '
        'rbtExistAll
        '
        Me.rbtExistAll.AutoSize = True
        Me.rbtExistAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtExistAll.ForeColor = System.Drawing.Color.Black
        Me.rbtExistAll.Location = New System.Drawing.Point(154, 18)
        Me.rbtExistAll.Name = "rbtExistAll"
        Me.rbtExistAll.Size = New System.Drawing.Size(42, 17)
        Me.rbtExistAll.TabIndex = 2
        Me.rbtExistAll.Text = "Все"
        Me.rbtExistAll.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkCanChange)
        Me.GroupBox4.Controls.Add(Me.rbtChangeAll)
        Me.GroupBox4.Controls.Add(Me.cmbChangeClir)
        Me.GroupBox4.Controls.Add(Me.cmbChangeWidth)
        Me.GroupBox4.Controls.Add(Me.rbtChangeClir)
        Me.GroupBox4.Controls.Add(Me.rbtChangeWidth)
        Me.GroupBox4.Controls.Add(Me.lblClirChange)
        Me.GroupBox4.Controls.Add(Me.rbtChangesNo)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(6, 183)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(327, 115)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Допуски"
        '
        'chkCanChange
        '
        Me.chkCanChange.AutoSize = True
        Me.chkCanChange.Checked = True
        Me.chkCanChange.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCanChange.ForeColor = System.Drawing.Color.Black
        Me.chkCanChange.Location = New System.Drawing.Point(138, 88)
        Me.chkCanChange.Name = "chkCanChange"
        Me.chkCanChange.Size = New System.Drawing.Size(164, 17)
        Me.chkCanChange.TabIndex = 1
        Me.chkCanChange.Text = "Разрешить сменить радиус"
        Me.chkCanChange.UseVisualStyleBackColor = True
        '
        'rbtChangeAll
        '
        Me.rbtChangeAll.AutoSize = True
        Me.rbtChangeAll.ForeColor = System.Drawing.Color.Black
        Me.rbtChangeAll.Location = New System.Drawing.Point(139, 65)
        Me.rbtChangeAll.Name = "rbtChangeAll"
        Me.rbtChangeAll.Size = New System.Drawing.Size(176, 17)
        Me.rbtChangeAll.TabIndex = 0
        Me.rbtChangeAll.Text = "Допустимы любые изменения"
        Me.rbtChangeAll.UseVisualStyleBackColor = True
        '
        'cmbChangeClir
        '
        Me.cmbChangeClir.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChangeClir.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbChangeClir.FormattingEnabled = True
        Me.cmbChangeClir.Items.AddRange(New Object() {"1", "2", "4", "6", "8", "10", "12", "14", "16", "18", "20", "22", "24", "26", "28", "30"})
        Me.cmbChangeClir.Location = New System.Drawing.Point(219, 41)
        Me.cmbChangeClir.Name = "cmbChangeClir"
        Me.cmbChangeClir.Size = New System.Drawing.Size(44, 21)
        Me.cmbChangeClir.TabIndex = 0
        '
        'cmbChangeWidth
        '
        Me.cmbChangeWidth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChangeWidth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbChangeWidth.FormattingEnabled = True
        Me.cmbChangeWidth.Items.AddRange(New Object() {"10", "20", "30", "40", "50"})
        Me.cmbChangeWidth.Location = New System.Drawing.Point(219, 19)
        Me.cmbChangeWidth.Name = "cmbChangeWidth"
        Me.cmbChangeWidth.Size = New System.Drawing.Size(44, 21)
        Me.cmbChangeWidth.TabIndex = 0
        '
        'rbtChangeClir
        '
        Me.rbtChangeClir.AutoSize = True
        Me.rbtChangeClir.ForeColor = System.Drawing.Color.Black
        Me.rbtChangeClir.Location = New System.Drawing.Point(139, 42)
        Me.rbtChangeClir.Name = "rbtChangeClir"
        Me.rbtChangeClir.Size = New System.Drawing.Size(76, 17)
        Me.rbtChangeClir.TabIndex = 0
        Me.rbtChangeClir.Text = "клиренса:"
        Me.rbtChangeClir.UseVisualStyleBackColor = True
        '
        'rbtChangeWidth
        '
        Me.rbtChangeWidth.AutoSize = True
        Me.rbtChangeWidth.ForeColor = System.Drawing.Color.Black
        Me.rbtChangeWidth.Location = New System.Drawing.Point(139, 20)
        Me.rbtChangeWidth.Name = "rbtChangeWidth"
        Me.rbtChangeWidth.Size = New System.Drawing.Size(82, 17)
        Me.rbtChangeWidth.TabIndex = 0
        Me.rbtChangeWidth.Text = "по ширине:"
        Me.rbtChangeWidth.UseVisualStyleBackColor = True
        '
        'lblClirChange
        '
        Me.lblClirChange.AutoSize = True
        Me.lblClirChange.ForeColor = System.Drawing.Color.Black
        Me.lblClirChange.Location = New System.Drawing.Point(269, 44)
        Me.lblClirChange.Name = "lblClirChange"
        Me.lblClirChange.Size = New System.Drawing.Size(19, 13)
        Me.lblClirChange.TabIndex = 3
        Me.lblClirChange.Text = "мм"
        '
        'rbtChangesNo
        '
        Me.rbtChangesNo.AutoSize = True
        Me.rbtChangesNo.ForeColor = System.Drawing.Color.Black
        Me.rbtChangesNo.Location = New System.Drawing.Point(9, 18)
        Me.rbtChangesNo.Name = "rbtChangesNo"
        Me.rbtChangesNo.Size = New System.Drawing.Size(124, 17)
        Me.rbtChangesNo.TabIndex = 0
        Me.rbtChangesNo.Text = "Точное совпадение"
        Me.rbtChangesNo.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(269, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "мм"
        '
        'btnSearch
        '
        Me.btnSearch.ForeColor = System.Drawing.Color.MediumBlue
        Me.btnSearch.Location = New System.Drawing.Point(339, 275)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Text = "Найти"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rbtAllSession)
        Me.GroupBox6.Controls.Add(Me.rbtUseWinter)
        Me.GroupBox6.Controls.Add(Me.rbtUseSummer)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(6, 20)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(327, 90)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Применение"
        '
        'rbtAllSession
        '
        Me.rbtAllSession.AutoSize = True
        Me.rbtAllSession.ForeColor = System.Drawing.Color.Black
        Me.rbtAllSession.Location = New System.Drawing.Point(9, 18)
        Me.rbtAllSession.Name = "rbtAllSession"
        Me.rbtAllSession.Size = New System.Drawing.Size(42, 17)
        Me.rbtAllSession.TabIndex = 0
        Me.rbtAllSession.Tag = ""
        Me.rbtAllSession.Text = "Все"
        Me.rbtAllSession.UseVisualStyleBackColor = True
        '
        'rbtUseWinter
        '
        Me.rbtUseWinter.AutoSize = True
        Me.rbtUseWinter.ForeColor = System.Drawing.Color.Black
        Me.rbtUseWinter.Location = New System.Drawing.Point(9, 49)
        Me.rbtUseWinter.Name = "rbtUseWinter"
        Me.rbtUseWinter.Size = New System.Drawing.Size(91, 17)
        Me.rbtUseWinter.TabIndex = 0
        Me.rbtUseWinter.Tag = "tvName  like '%, шипован%'"
        Me.rbtUseWinter.Text = "Шипованные"
        Me.rbtUseWinter.UseVisualStyleBackColor = True
        '
        'rbtUseSummer
        '
        Me.rbtUseSummer.AutoSize = True
        Me.rbtUseSummer.ForeColor = System.Drawing.Color.Black
        Me.rbtUseSummer.Location = New System.Drawing.Point(9, 68)
        Me.rbtUseSummer.Name = "rbtUseSummer"
        Me.rbtUseSummer.Size = New System.Drawing.Size(152, 17)
        Me.rbtUseSummer.TabIndex = 0
        Me.rbtUseSummer.Tag = "not tvName like '%, шипован%'"
        Me.rbtUseSummer.Text = "Летние (+ все сезонные)"
        Me.rbtUseSummer.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblD)
        Me.GroupBox1.Controls.Add(Me.cmbWidth)
        Me.GroupBox1.Controls.Add(Me.cmbProfile)
        Me.GroupBox1.Controls.Add(Me.cmbR)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.lblR)
        Me.GroupBox1.Controls.Add(Me.lblProfile)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 315)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Исходные параметры колеса"
        '
        'lblD
        '
        Me.lblD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblD.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblD.Location = New System.Drawing.Point(6, 181)
        Me.lblD.Name = "lblD"
        Me.lblD.Size = New System.Drawing.Size(45, 15)
        Me.lblD.TabIndex = 3
        Me.lblD.Text = "0 мм"
        Me.lblD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbWidth
        '
        Me.cmbWidth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWidth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbWidth.FormattingEnabled = True
        Me.cmbWidth.Location = New System.Drawing.Point(92, 23)
        Me.cmbWidth.Name = "cmbWidth"
        Me.cmbWidth.Size = New System.Drawing.Size(54, 21)
        Me.cmbWidth.TabIndex = 0
        '
        'cmbProfile
        '
        Me.cmbProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProfile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbProfile.FormattingEnabled = True
        Me.cmbProfile.Location = New System.Drawing.Point(189, 85)
        Me.cmbProfile.Name = "cmbProfile"
        Me.cmbProfile.Size = New System.Drawing.Size(44, 21)
        Me.cmbProfile.TabIndex = 0
        '
        'cmbR
        '
        Me.cmbR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbR.FormattingEnabled = True
        Me.cmbR.Location = New System.Drawing.Point(189, 179)
        Me.cmbR.Name = "cmbR"
        Me.cmbR.Size = New System.Drawing.Size(44, 21)
        Me.cmbR.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(44, 38)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(150, 271)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'lblR
        '
        Me.lblR.AutoSize = True
        Me.lblR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblR.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblR.Location = New System.Drawing.Point(233, 183)
        Me.lblR.Name = "lblR"
        Me.lblR.Size = New System.Drawing.Size(33, 13)
        Me.lblR.TabIndex = 3
        Me.lblR.Text = "0 мм"
        '
        'lblProfile
        '
        Me.lblProfile.AutoSize = True
        Me.lblProfile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblProfile.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblProfile.Location = New System.Drawing.Point(233, 90)
        Me.lblProfile.Name = "lblProfile"
        Me.lblProfile.Size = New System.Drawing.Size(33, 13)
        Me.lblProfile.TabIndex = 3
        Me.lblProfile.Text = "0 мм"
        '
        'itmEndYou
        '
        Me.itmEndYou.Title = "Наличие"
        Me.itmEndYou.VisibleIndex = 7
        Me.itmEndYou.Width = 62
        Me.itmEndYou.Initialize("itmEndYou", GetType(Double))
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmEndYou")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmEndYou")
        '
        'itmNet
        '
        Me.itmNet.FormatSpecifier = "n"
        Me.itmNet.Title = "В сети"
        Me.itmNet.VisibleIndex = 8
        Me.itmNet.Width = 58
        Me.itmNet.Initialize("itmNet", GetType(Double))
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmNet")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmNet")
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.MaxItemId = 0
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(3, 3)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1142, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(3, 545)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1142, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(3, 3)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 542)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1145, 3)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 542)
        '
        'ctrlTyres
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.grdResults)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "ctrlTyres"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Size = New System.Drawing.Size(1148, 548)
        CType(Me.grdResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grdResults As Xceed.Grid.GridControl
    Friend WithEvents colID As Xceed.Grid.Column
    Friend WithEvents colName As Xceed.Grid.Column
    Friend WithEvents colWidthEx As Xceed.Grid.Column
    Friend WithEvents colClirensEx As Xceed.Grid.Column
    Friend WithEvents colProfileEx As Xceed.Grid.Column
    Friend WithEvents colSumm As Xceed.Grid.Column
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCount As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbtExistNow As System.Windows.Forms.RadioButton
    Friend WithEvents rbtExistNet As System.Windows.Forms.RadioButton
    Friend WithEvents rbtExistAll As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkCanChange As System.Windows.Forms.CheckBox
    Friend WithEvents rbtChangeAll As System.Windows.Forms.RadioButton
    Friend WithEvents cmbChangeClir As System.Windows.Forms.ComboBox
    Friend WithEvents cmbChangeWidth As System.Windows.Forms.ComboBox
    Friend WithEvents rbtChangeClir As System.Windows.Forms.RadioButton
    Friend WithEvents rbtChangeWidth As System.Windows.Forms.RadioButton
    Friend WithEvents lblClirChange As System.Windows.Forms.Label
    Friend WithEvents rbtChangesNo As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtAllSession As System.Windows.Forms.RadioButton
    Friend WithEvents rbtUseWinter As System.Windows.Forms.RadioButton
    Friend WithEvents rbtUseSummer As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblD As System.Windows.Forms.Label
    Friend WithEvents cmbWidth As System.Windows.Forms.ComboBox
    Friend WithEvents cmbProfile As System.Windows.Forms.ComboBox
    Friend WithEvents cmbR As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblR As System.Windows.Forms.Label
    Friend WithEvents lblProfile As System.Windows.Forms.Label
    Friend WithEvents colPrice As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents tyreSpec As soldaro.shop.ctrlTyreSpecification
    Friend WithEvents lnkLoadByAvto As System.Windows.Forms.LinkLabel
    Friend WithEvents itmEndYou As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmNet As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
End Class
