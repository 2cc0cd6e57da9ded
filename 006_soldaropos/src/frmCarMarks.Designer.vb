<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCarMarks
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCarMarks))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRegister = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClasses = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmTitle = New Xceed.Grid.Column()
        Me.itmImport = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmLinks = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.grdModel = New Xceed.Grid.DetailGrid()
        Me.mdlTitle = New Xceed.Grid.Column()
        Me.mdlAuthor = New Xceed.Grid.Column()
        Me.mdlClass = New Xceed.Grid.Column()
        Me.cmdScheme = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell()
        Me.grdVariations = New Xceed.Grid.DetailGrid()
        Me.varTitle = New Xceed.Grid.Column()
        Me.varYears = New Xceed.Grid.Column()
        Me.varAuthor = New Xceed.Grid.Column()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column12 = New Xceed.Grid.DataCell()
        Me.grdMods = New Xceed.Grid.DetailGrid()
        Me.modTitle = New Xceed.Grid.Column()
        Me.modYears = New Xceed.Grid.Column()
        Me.modVolume = New Xceed.Grid.Column()
        Me.modPower = New Xceed.Grid.Column()
        Me.modAuthor = New Xceed.Grid.Column()
        Me.modBody = New Xceed.Grid.Column()
        Me.modReglament = New Xceed.Grid.Column()
        Me.dataRowTemplate4 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate4Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column16 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow4Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.ctxMark = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnChangeMark = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAddModel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBrandingAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxModel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnChangeModel = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAddVariation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuChangeClass = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnChangeModelScheme = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxVariation = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnAddMod = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdLinks = New Xceed.Grid.Column()
        Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell()
        Me.cmvCount = New Xceed.Grid.Column()
        Me.cellColumnManagerRow3Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3Column13 = New Xceed.Grid.DataCell()
        Me.modCount = New Xceed.Grid.Column()
        Me.cellColumnManagerRow4Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate4Column17 = New Xceed.Grid.DataCell()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdModel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVariations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMods, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxMark.SuspendLayout()
        Me.ctxModel.SuspendLayout()
        Me.ctxVariation.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.btnRegister, Me.ToolStripSeparator3, Me.btnClasses})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1088, 25)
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
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnRegister
        '
        Me.btnRegister.Image = CType(resources.GetObject("btnRegister.Image"), System.Drawing.Image)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(79, 22)
        Me.btnRegister.Text = "Добавить"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnClasses
        '
        Me.btnClasses.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClasses.Name = "btnClasses"
        Me.btnClasses.Size = New System.Drawing.Size(129, 22)
        Me.btnClasses.Text = "Классы автомобилей"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        '
        '
        '
        Me.grdItems.Columns.Add(Me.itmTitle)
        Me.grdItems.Columns.Add(Me.itmImport)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmLinks)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.DetailGridTemplates.Add(Me.grdModel)
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        '
        '
        '
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(3, 28)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1088, 519)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmTitle
        '
        Me.itmTitle.Title = "Наименование"
        Me.itmTitle.VisibleIndex = 0
        Me.itmTitle.Width = 203
        Me.itmTitle.Initialize("itmTitle", GetType(String))
        '
        'itmImport
        '
        Me.itmImport.Title = "Иномарка"
        Me.itmImport.VisibleIndex = 2
        Me.itmImport.Width = 53
        Me.itmImport.Initialize("itmImport", GetType(Boolean))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 3
        Me.itmAuthor.Width = 117
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmLinks
        '
        Me.itmLinks.Title = "Связей"
        Me.itmLinks.VisibleIndex = 1
        Me.itmLinks.Width = 60
        Me.itmLinks.Initialize("itmLinks", GetType(Integer))
        '
        'dataRowTemplate1
        '
        '
        '
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmTitle")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmImport")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmLinks")
        '
        'grdModel
        '
        Me.grdModel.Collapsed = True
        '
        '
        '
        Me.grdModel.Columns.Add(Me.mdlTitle)
        Me.grdModel.Columns.Add(Me.mdlAuthor)
        Me.grdModel.Columns.Add(Me.mdlClass)
        Me.grdModel.Columns.Add(Me.cmdScheme)
        Me.grdModel.Columns.Add(Me.cmdLinks)
        Me.grdModel.DataRowTemplate = Me.dataRowTemplate2
        Me.grdModel.DetailGridTemplates.Add(Me.grdVariations)
        Me.grdModel.HeaderRows.Add(Me.ColumnManagerRow2)
        '
        'mdlTitle
        '
        Me.mdlTitle.Title = "Модель"
        Me.mdlTitle.VisibleIndex = 0
        Me.mdlTitle.Width = 164
        Me.mdlTitle.Initialize("mdlTitle", GetType(String))
        '
        'mdlAuthor
        '
        Me.mdlAuthor.Title = "Автор"
        Me.mdlAuthor.VisibleIndex = 2
        Me.mdlAuthor.Width = 117
        Me.mdlAuthor.Initialize("mdlAuthor", GetType(String))
        '
        'mdlClass
        '
        Me.mdlClass.Title = "Класс автомобиля"
        Me.mdlClass.VisibleIndex = 3
        Me.mdlClass.Width = 130
        Me.mdlClass.Initialize("mdlClass", GetType(String))
        '
        'cmdScheme
        '
        Me.cmdScheme.Title = "Схема"
        Me.cmdScheme.VisibleIndex = 4
        Me.cmdScheme.Width = 246
        Me.cmdScheme.Initialize("cmdScheme", GetType(String))
        '
        'dataRowTemplate2
        '
        '
        '
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column13)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column14)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("mdlTitle")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("mdlAuthor")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("mdlClass")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("cmdScheme")
        '
        'grdVariations
        '
        Me.grdVariations.Collapsed = True
        '
        '
        '
        Me.grdVariations.Columns.Add(Me.varTitle)
        Me.grdVariations.Columns.Add(Me.varYears)
        Me.grdVariations.Columns.Add(Me.varAuthor)
        Me.grdVariations.Columns.Add(Me.cmvCount)
        Me.grdVariations.DataRowTemplate = Me.dataRowTemplate3
        Me.grdVariations.DetailGridTemplates.Add(Me.grdMods)
        Me.grdVariations.HeaderRows.Add(Me.ColumnManagerRow3)
        '
        'varTitle
        '
        Me.varTitle.Title = "Наименование"
        Me.varTitle.VisibleIndex = 0
        Me.varTitle.Width = 177
        Me.varTitle.Initialize("varTitle", GetType(String))
        '
        'varYears
        '
        Me.varYears.Title = "Года выпуска"
        Me.varYears.VisibleIndex = 3
        Me.varYears.Initialize("varYears", GetType(String))
        '
        'varAuthor
        '
        Me.varAuthor.Title = "Автор"
        Me.varAuthor.VisibleIndex = 2
        Me.varAuthor.Width = 117
        Me.varAuthor.Initialize("varAuthor", GetType(String))
        '
        'dataRowTemplate3
        '
        '
        '
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column1)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column11)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column12)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column13)
        Me.dataRowTemplate3.MinHeight = 21
        Me.dataRowTemplate3.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate3Column1
        '
        Me.celldataRowTemplate3Column1.Initialize("varTitle")
        '
        'celldataRowTemplate3Column11
        '
        Me.celldataRowTemplate3Column11.Initialize("varYears")
        '
        'celldataRowTemplate3Column12
        '
        Me.celldataRowTemplate3Column12.Initialize("varAuthor")
        '
        'grdMods
        '
        Me.grdMods.Collapsed = True
        '
        '
        '
        Me.grdMods.Columns.Add(Me.modTitle)
        Me.grdMods.Columns.Add(Me.modYears)
        Me.grdMods.Columns.Add(Me.modVolume)
        Me.grdMods.Columns.Add(Me.modPower)
        Me.grdMods.Columns.Add(Me.modAuthor)
        Me.grdMods.Columns.Add(Me.modBody)
        Me.grdMods.Columns.Add(Me.modReglament)
        Me.grdMods.Columns.Add(Me.modCount)
        Me.grdMods.DataRowTemplate = Me.dataRowTemplate4
        Me.grdMods.HeaderRows.Add(Me.ColumnManagerRow4)
        '
        'modTitle
        '
        Me.modTitle.Title = "Наименование"
        Me.modTitle.VisibleIndex = 0
        Me.modTitle.Width = 180
        Me.modTitle.Initialize("modTitle", GetType(String))
        '
        'modYears
        '
        Me.modYears.Title = "Года выпуска"
        Me.modYears.VisibleIndex = 4
        Me.modYears.Width = 87
        Me.modYears.Initialize("modYears", GetType(String))
        '
        'modVolume
        '
        Me.modVolume.Title = "Объем двигателя"
        Me.modVolume.VisibleIndex = 5
        Me.modVolume.Width = 51
        Me.modVolume.Initialize("modVolume", GetType(String))
        '
        'modPower
        '
        Me.modPower.Title = "Мощность"
        Me.modPower.VisibleIndex = 6
        Me.modPower.Width = 51
        Me.modPower.Initialize("modPower", GetType(String))
        '
        'modAuthor
        '
        Me.modAuthor.Title = "Автор"
        Me.modAuthor.VisibleIndex = 2
        Me.modAuthor.Width = 117
        Me.modAuthor.Initialize("modAuthor", GetType(String))
        '
        'modBody
        '
        Me.modBody.Title = "Вид"
        Me.modBody.VisibleIndex = 3
        Me.modBody.Width = 123
        Me.modBody.Initialize("modBody", GetType(String))
        '
        'modReglament
        '
        Me.modReglament.Title = "Регламент ТО"
        Me.modReglament.VisibleIndex = 7
        Me.modReglament.Width = 132
        Me.modReglament.Initialize("modReglament", GetType(String))
        '
        'dataRowTemplate4
        '
        '
        '
        '
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column1)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column11)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column12)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column13)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column14)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column15)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column16)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column17)
        Me.dataRowTemplate4.MinHeight = 21
        Me.dataRowTemplate4.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate4Column1
        '
        Me.celldataRowTemplate4Column1.Initialize("modTitle")
        '
        'celldataRowTemplate4Column11
        '
        Me.celldataRowTemplate4Column11.Initialize("modYears")
        '
        'celldataRowTemplate4Column12
        '
        Me.celldataRowTemplate4Column12.Initialize("modVolume")
        '
        'celldataRowTemplate4Column13
        '
        Me.celldataRowTemplate4Column13.Initialize("modPower")
        '
        'celldataRowTemplate4Column14
        '
        Me.celldataRowTemplate4Column14.Initialize("modAuthor")
        '
        'celldataRowTemplate4Column15
        '
        Me.celldataRowTemplate4Column15.Initialize("modBody")
        '
        'celldataRowTemplate4Column16
        '
        Me.celldataRowTemplate4Column16.Initialize("modReglament")
        '
        'ColumnManagerRow4
        '
        '
        '
        '
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column1)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column11)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column12)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column13)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column14)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column15)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column16)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column17)
        '
        'cellColumnManagerRow4Column1
        '
        Me.cellColumnManagerRow4Column1.Initialize("modTitle")
        '
        'cellColumnManagerRow4Column11
        '
        Me.cellColumnManagerRow4Column11.Initialize("modYears")
        '
        'cellColumnManagerRow4Column12
        '
        Me.cellColumnManagerRow4Column12.Initialize("modVolume")
        '
        'cellColumnManagerRow4Column13
        '
        Me.cellColumnManagerRow4Column13.Initialize("modPower")
        '
        'cellColumnManagerRow4Column14
        '
        Me.cellColumnManagerRow4Column14.Initialize("modAuthor")
        '
        'cellColumnManagerRow4Column15
        '
        Me.cellColumnManagerRow4Column15.Initialize("modBody")
        '
        'cellColumnManagerRow4Column16
        '
        Me.cellColumnManagerRow4Column16.Initialize("modReglament")
        '
        'ColumnManagerRow3
        '
        '
        '
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column1)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column11)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column12)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column13)
        '
        'cellColumnManagerRow3Column1
        '
        Me.cellColumnManagerRow3Column1.Initialize("varTitle")
        '
        'cellColumnManagerRow3Column11
        '
        Me.cellColumnManagerRow3Column11.Initialize("varYears")
        '
        'cellColumnManagerRow3Column12
        '
        Me.cellColumnManagerRow3Column12.Initialize("varAuthor")
        '
        'ColumnManagerRow2
        '
        '
        '
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column12)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column13)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column14)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("mdlTitle")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("mdlAuthor")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("mdlClass")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("cmdScheme")
        '
        'ColumnManagerRow1
        '
        '
        '
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmTitle")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmImport")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmLinks")
        '
        'ctxMark
        '
        Me.ctxMark.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnChangeMark, Me.btnAddModel, Me.ToolStripSeparator5, Me.btnBrandingAdd})
        Me.ctxMark.Name = "ctxMark"
        Me.ctxMark.Size = New System.Drawing.Size(182, 76)
        '
        'btnChangeMark
        '
        Me.btnChangeMark.Name = "btnChangeMark"
        Me.btnChangeMark.Size = New System.Drawing.Size(181, 22)
        Me.btnChangeMark.Text = "Изменить"
        '
        'btnAddModel
        '
        Me.btnAddModel.Image = CType(resources.GetObject("btnAddModel.Image"), System.Drawing.Image)
        Me.btnAddModel.Name = "btnAddModel"
        Me.btnAddModel.Size = New System.Drawing.Size(181, 22)
        Me.btnAddModel.Text = "Добавить модель"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(178, 6)
        '
        'btnBrandingAdd
        '
        Me.btnBrandingAdd.Name = "btnBrandingAdd"
        Me.btnBrandingAdd.Size = New System.Drawing.Size(181, 22)
        Me.btnBrandingAdd.Text = "Добавить брендинг"
        '
        'ctxModel
        '
        Me.ctxModel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnChangeModel, Me.btnAddVariation, Me.ToolStripSeparator4, Me.mnuChangeClass, Me.btnChangeModelScheme})
        Me.ctxModel.Name = "ctxModel"
        Me.ctxModel.Size = New System.Drawing.Size(243, 98)
        '
        'btnChangeModel
        '
        Me.btnChangeModel.Name = "btnChangeModel"
        Me.btnChangeModel.Size = New System.Drawing.Size(242, 22)
        Me.btnChangeModel.Text = "Изменить модель"
        '
        'btnAddVariation
        '
        Me.btnAddVariation.Image = CType(resources.GetObject("btnAddVariation.Image"), System.Drawing.Image)
        Me.btnAddVariation.Name = "btnAddVariation"
        Me.btnAddVariation.Size = New System.Drawing.Size(242, 22)
        Me.btnAddVariation.Text = "Добавить вариацию кузова"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(239, 6)
        '
        'mnuChangeClass
        '
        Me.mnuChangeClass.Name = "mnuChangeClass"
        Me.mnuChangeClass.Size = New System.Drawing.Size(242, 22)
        Me.mnuChangeClass.Text = "Изменить класс"
        '
        'btnChangeModelScheme
        '
        Me.btnChangeModelScheme.Name = "btnChangeModelScheme"
        Me.btnChangeModelScheme.Size = New System.Drawing.Size(242, 22)
        Me.btnChangeModelScheme.Text = "Изменить схему автомобиля..."
        '
        'ctxVariation
        '
        Me.ctxVariation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddMod})
        Me.ctxVariation.Name = "ctxVariation"
        Me.ctxVariation.Size = New System.Drawing.Size(211, 26)
        '
        'btnAddMod
        '
        Me.btnAddMod.Image = CType(resources.GetObject("btnAddMod.Image"), System.Drawing.Image)
        Me.btnAddMod.Name = "btnAddMod"
        Me.btnAddMod.Size = New System.Drawing.Size(210, 22)
        Me.btnAddMod.Text = "Добавить модификацию"
        '
        'cmdLinks
        '
        Me.cmdLinks.Title = "Связей"
        Me.cmdLinks.VisibleIndex = 1
        Me.cmdLinks.Width = 60
        Me.cmdLinks.Initialize("cmdLinks", GetType(Integer))
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("cmdLinks")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("cmdLinks")
        '
        'cmvCount
        '
        Me.cmvCount.Title = "Связей"
        Me.cmvCount.VisibleIndex = 1
        Me.cmvCount.Width = 60
        Me.cmvCount.Initialize("cmvCount", GetType(Integer))
        '
        'cellColumnManagerRow3Column13
        '
        Me.cellColumnManagerRow3Column13.Initialize("cmvCount")
        '
        'celldataRowTemplate3Column13
        '
        Me.celldataRowTemplate3Column13.Initialize("cmvCount")
        '
        'modCount
        '
        Me.modCount.Title = "Связей"
        Me.modCount.VisibleIndex = 1
        Me.modCount.Width = 60
        Me.modCount.Initialize("modCount", GetType(Integer))
        '
        'cellColumnManagerRow4Column17
        '
        Me.cellColumnManagerRow4Column17.Initialize("modCount")
        '
        'celldataRowTemplate4Column17
        '
        Me.celldataRowTemplate4Column17.Initialize("modCount")
        '
        'frmCarMarks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1094, 550)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmCarMarks"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Каталог моделей автомобилей"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdModel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVariations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMods, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxMark.ResumeLayout(False)
        Me.ctxModel.ResumeLayout(False)
        Me.ctxVariation.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRegister As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmTitle As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmImport As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdModel As Xceed.Grid.DetailGrid
    Friend WithEvents mdlTitle As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ctxMark As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnChangeMark As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAddModel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents mdlAuthor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents grdVariations As Xceed.Grid.DetailGrid
    Friend WithEvents varTitle As Xceed.Grid.Column
    Friend WithEvents varYears As Xceed.Grid.Column
    Friend WithEvents varAuthor As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate3Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column12 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow3Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ctxModel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnAddVariation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnChangeModel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grdMods As Xceed.Grid.DetailGrid
    Friend WithEvents modTitle As Xceed.Grid.Column
    Friend WithEvents modYears As Xceed.Grid.Column
    Friend WithEvents modVolume As Xceed.Grid.Column
    Friend WithEvents modPower As Xceed.Grid.Column
    Friend WithEvents modAuthor As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate4 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate4Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column14 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow4 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow4Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ctxVariation As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnAddMod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents modBody As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate4Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow4Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClasses As System.Windows.Forms.ToolStripButton
    Friend WithEvents mdlClass As Xceed.Grid.Column
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuChangeClass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnChangeModelScheme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdScheme As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnBrandingAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents modReglament As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate4Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow4Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmLinks As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cmdLinks As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cmvCount As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow3Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents modCount As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate4Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow4Column17 As Xceed.Grid.ColumnManagerCell

End Class
