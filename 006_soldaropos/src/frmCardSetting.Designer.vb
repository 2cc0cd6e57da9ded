<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCardSetting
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.tapMain = New System.Windows.Forms.TabPage()
        Me.calEnds = New System.Windows.Forms.DateTimePicker()
        Me.calBegin = New System.Windows.Forms.DateTimePicker()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.lnkDev = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.ctxDev = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnResetDev = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tapContracts = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grdConts = New Xceed.Grid.GridControl()
        Me.itmCheck = New Xceed.Grid.Column()
        Me.itmTitle = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.detailGridTemplate1 = New Xceed.Grid.DetailGrid()
        Me.tvType = New Xceed.Grid.Column()
        Me.tvPerc = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.tapWorks = New System.Windows.Forms.TabPage()
        Me.grdWorks = New Xceed.Grid.GridControl()
        Me.itmType = New Xceed.Grid.Column()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3Column1 = New Xceed.Grid.DataCell()
        Me.detailGridTemplate2 = New Xceed.Grid.DetailGrid()
        Me.itmCont = New Xceed.Grid.Column()
        Me.dataRowTemplate4 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate4Column1 = New Xceed.Grid.DataCell()
        Me.detailGridTemplate3 = New Xceed.Grid.DetailGrid()
        Me.itmWorkType = New Xceed.Grid.Column()
        Me.itmWorkSum = New Xceed.Grid.Column()
        Me.dataRowTemplate5 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate5Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5Column11 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow5 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow5Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.detailGridTemplate4 = New Xceed.Grid.DetailGrid()
        Me.itmMatType = New Xceed.Grid.Column()
        Me.itmMatSum = New Xceed.Grid.Column()
        Me.dataRowTemplate6 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate6Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate6Column11 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow6 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow6Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow6Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow4Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.tabPrimary.SuspendLayout()
        Me.tapMain.SuspendLayout()
        Me.ctxDev.SuspendLayout()
        Me.tapContracts.SuspendLayout()
        CType(Me.grdConts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapWorks.SuspendLayout()
        CType(Me.grdWorks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailGridTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailGridTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailGridTemplate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(426, 473)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(345, 473)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'tabPrimary
        '
        Me.tabPrimary.Controls.Add(Me.tapMain)
        Me.tabPrimary.Controls.Add(Me.tapContracts)
        Me.tabPrimary.Controls.Add(Me.tapWorks)
        Me.tabPrimary.Location = New System.Drawing.Point(12, 12)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(486, 455)
        Me.tabPrimary.TabIndex = 2
        '
        'tapMain
        '
        Me.tapMain.Controls.Add(Me.calEnds)
        Me.tapMain.Controls.Add(Me.calBegin)
        Me.tapMain.Controls.Add(Me.txtTitle)
        Me.tapMain.Controls.Add(Me.lnkDev)
        Me.tapMain.Controls.Add(Me.Label5)
        Me.tapMain.Controls.Add(Me.Label6)
        Me.tapMain.Controls.Add(Me.Label4)
        Me.tapMain.Controls.Add(Me.Label3)
        Me.tapMain.Controls.Add(Me.Label2)
        Me.tapMain.Location = New System.Drawing.Point(4, 22)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tapMain.Size = New System.Drawing.Size(478, 429)
        Me.tapMain.TabIndex = 2
        Me.tapMain.Text = "Основное"
        Me.tapMain.UseVisualStyleBackColor = True
        '
        'calEnds
        '
        Me.calEnds.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnds.Location = New System.Drawing.Point(242, 92)
        Me.calEnds.Name = "calEnds"
        Me.calEnds.Size = New System.Drawing.Size(94, 21)
        Me.calEnds.TabIndex = 3
        '
        'calBegin
        '
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(125, 92)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(94, 21)
        Me.calBegin.TabIndex = 3
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(125, 62)
        Me.txtTitle.MaxLength = 200
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(329, 21)
        Me.txtTitle.TabIndex = 2
        '
        'lnkDev
        '
        Me.lnkDev.ContextMenuStrip = Me.ctxDev
        Me.lnkDev.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkDev.Location = New System.Drawing.Point(125, 26)
        Me.lnkDev.Name = "lnkDev"
        Me.lnkDev.Size = New System.Drawing.Size(59, 13)
        Me.lnkDev.TabIndex = 1
        Me.lnkDev.Text = "все отделы"
        '
        'ctxDev
        '
        Me.ctxDev.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnResetDev})
        Me.ctxDev.Name = "ctxDev"
        Me.ctxDev.Size = New System.Drawing.Size(133, 26)
        '
        'btnResetDev
        '
        Me.btnResetDev.Name = "btnResetDev"
        Me.btnResetDev.Size = New System.Drawing.Size(132, 22)
        Me.btnResetDev.Text = "Без отдела"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(225, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "-"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(122, 119)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(189, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Периоды не должны пересекаться!"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(70, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Период:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(35, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Наименование:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Подразделение:"
        '
        'tapContracts
        '
        Me.tapContracts.Controls.Add(Me.Label1)
        Me.tapContracts.Controls.Add(Me.grdConts)
        Me.tapContracts.Location = New System.Drawing.Point(4, 22)
        Me.tapContracts.Name = "tapContracts"
        Me.tapContracts.Padding = New System.Windows.Forms.Padding(3)
        Me.tapContracts.Size = New System.Drawing.Size(478, 429)
        Me.tapContracts.TabIndex = 0
        Me.tapContracts.Text = "Реализации"
        Me.tapContracts.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(375, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Отметьте договора по которым разрешено начислять бонусные баллы:"
        '
        'grdConts
        '
        Me.grdConts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdConts.Columns.Add(Me.itmCheck)
        Me.grdConts.Columns.Add(Me.itmTitle)
        Me.grdConts.DataRowTemplate = Me.dataRowTemplate1
        Me.grdConts.DetailGridTemplates.Add(Me.detailGridTemplate1)
        Me.grdConts.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdConts.GridLineColor = System.Drawing.Color.LightGray
        Me.grdConts.HideSelection = True
        Me.grdConts.Location = New System.Drawing.Point(9, 37)
        Me.grdConts.Name = "grdConts"
        Me.grdConts.ReadOnly = True
        Me.grdConts.RowSelectorPane.Visible = False
        Me.grdConts.Size = New System.Drawing.Size(460, 382)
        Me.grdConts.TabIndex = 0
        Me.grdConts.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmCheck
        '
        Me.itmCheck.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCheck.Title = "Разрешить"
        Me.itmCheck.VisibleIndex = 0
        Me.itmCheck.Width = 67
        Me.itmCheck.Initialize("itmCheck", GetType(Boolean))
        '
        'itmTitle
        '
        Me.itmTitle.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmTitle.Title = "Вид договора"
        Me.itmTitle.VisibleIndex = 1
        Me.itmTitle.Width = 300
        Me.itmTitle.Initialize("itmTitle", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmCheck")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmTitle")
        '
        'detailGridTemplate1
        '
        Me.detailGridTemplate1.Collapsed = True
        Me.detailGridTemplate1.Columns.Add(Me.tvType)
        Me.detailGridTemplate1.Columns.Add(Me.tvPerc)
        Me.detailGridTemplate1.DataRowTemplate = Me.dataRowTemplate2
        Me.detailGridTemplate1.HeaderRows.Add(Me.ColumnManagerRow3)
        '
        'tvType
        '
        Me.tvType.Title = "Вид товара"
        Me.tvType.VisibleIndex = 0
        Me.tvType.Width = 200
        Me.tvType.Initialize("tvType", GetType(String))
        '
        'tvPerc
        '
        Me.tvPerc.ReadOnly = False
        Me.tvPerc.Title = "Процент"
        Me.tvPerc.VisibleIndex = 1
        Me.tvPerc.Initialize("tvPerc", GetType(Double))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("tvType")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("tvPerc")
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column1)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column11)
        '
        'cellColumnManagerRow3Column1
        '
        Me.cellColumnManagerRow3Column1.Initialize("tvType")
        '
        'cellColumnManagerRow3Column11
        '
        Me.cellColumnManagerRow3Column11.Initialize("tvPerc")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmCheck")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmTitle")
        '
        'tapWorks
        '
        Me.tapWorks.Controls.Add(Me.grdWorks)
        Me.tapWorks.Location = New System.Drawing.Point(4, 22)
        Me.tapWorks.Name = "tapWorks"
        Me.tapWorks.Padding = New System.Windows.Forms.Padding(3)
        Me.tapWorks.Size = New System.Drawing.Size(478, 429)
        Me.tapWorks.TabIndex = 3
        Me.tapWorks.Text = "Заказ-наряды"
        Me.tapWorks.UseVisualStyleBackColor = True
        '
        'grdWorks
        '
        Me.grdWorks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdWorks.Columns.Add(Me.itmType)
        Me.grdWorks.DataRowTemplate = Me.dataRowTemplate3
        Me.grdWorks.DetailGridTemplates.Add(Me.detailGridTemplate2)
        Me.grdWorks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdWorks.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdWorks.GridLineColor = System.Drawing.Color.LightGray
        Me.grdWorks.HideSelection = True
        Me.grdWorks.Location = New System.Drawing.Point(3, 3)
        Me.grdWorks.Name = "grdWorks"
        Me.grdWorks.ReadOnly = True
        Me.grdWorks.RowSelectorPane.Visible = False
        Me.grdWorks.Size = New System.Drawing.Size(472, 423)
        Me.grdWorks.TabIndex = 0
        Me.grdWorks.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmType
        '
        Me.itmType.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmType.Title = "Вид наряд-заказа"
        Me.itmType.VisibleIndex = 0
        Me.itmType.Width = 352
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column1)
        Me.dataRowTemplate3.MinHeight = 21
        Me.dataRowTemplate3.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate3Column1
        '
        Me.celldataRowTemplate3Column1.Initialize("itmType")
        '
        'detailGridTemplate2
        '
        Me.detailGridTemplate2.Collapsed = True
        Me.detailGridTemplate2.Columns.Add(Me.itmCont)
        Me.detailGridTemplate2.DataRowTemplate = Me.dataRowTemplate4
        Me.detailGridTemplate2.DetailGridTemplates.Add(Me.detailGridTemplate3)
        Me.detailGridTemplate2.DetailGridTemplates.Add(Me.detailGridTemplate4)
        Me.detailGridTemplate2.HeaderRows.Add(Me.ColumnManagerRow4)
        '
        'itmCont
        '
        Me.itmCont.Title = "Вид договора"
        Me.itmCont.VisibleIndex = 0
        Me.itmCont.Width = 312
        Me.itmCont.Initialize("itmCont", GetType(String))
        '
        'dataRowTemplate4
        '
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column1)
        Me.dataRowTemplate4.MinHeight = 21
        Me.dataRowTemplate4.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate4Column1
        '
        Me.celldataRowTemplate4Column1.Initialize("itmCont")
        '
        'detailGridTemplate3
        '
        Me.detailGridTemplate3.Collapsed = True
        Me.detailGridTemplate3.Columns.Add(Me.itmWorkType)
        Me.detailGridTemplate3.Columns.Add(Me.itmWorkSum)
        Me.detailGridTemplate3.DataRowTemplate = Me.dataRowTemplate5
        Me.detailGridTemplate3.HeaderRows.Add(Me.ColumnManagerRow5)
        '
        'itmWorkType
        '
        Me.itmWorkType.Title = "Вид работы"
        Me.itmWorkType.VisibleIndex = 0
        Me.itmWorkType.Width = 257
        Me.itmWorkType.Initialize("itmWorkType", GetType(String))
        '
        'itmWorkSum
        '
        Me.itmWorkSum.ReadOnly = False
        Me.itmWorkSum.Title = "Бонусов, %"
        Me.itmWorkSum.VisibleIndex = 1
        Me.itmWorkSum.Width = 72
        Me.itmWorkSum.Initialize("itmWorkSum", GetType(Double))
        '
        'dataRowTemplate5
        '
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column1)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column11)
        Me.dataRowTemplate5.MinHeight = 21
        Me.dataRowTemplate5.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate5Column1
        '
        Me.celldataRowTemplate5Column1.Initialize("itmWorkType")
        '
        'celldataRowTemplate5Column11
        '
        Me.celldataRowTemplate5Column11.Initialize("itmWorkSum")
        '
        'ColumnManagerRow5
        '
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column1)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column11)
        '
        'cellColumnManagerRow5Column1
        '
        Me.cellColumnManagerRow5Column1.Initialize("itmWorkType")
        '
        'cellColumnManagerRow5Column11
        '
        Me.cellColumnManagerRow5Column11.Initialize("itmWorkSum")
        '
        'detailGridTemplate4
        '
        Me.detailGridTemplate4.Collapsed = True
        Me.detailGridTemplate4.Columns.Add(Me.itmMatType)
        Me.detailGridTemplate4.Columns.Add(Me.itmMatSum)
        Me.detailGridTemplate4.DataRowTemplate = Me.dataRowTemplate6
        Me.detailGridTemplate4.HeaderRows.Add(Me.ColumnManagerRow6)
        '
        'itmMatType
        '
        Me.itmMatType.Title = "Вид материала"
        Me.itmMatType.VisibleIndex = 0
        Me.itmMatType.Width = 257
        Me.itmMatType.Initialize("itmMatType", GetType(String))
        '
        'itmMatSum
        '
        Me.itmMatSum.ReadOnly = False
        Me.itmMatSum.Title = "Бонусов, %"
        Me.itmMatSum.VisibleIndex = 1
        Me.itmMatSum.Width = 72
        Me.itmMatSum.Initialize("itmMatSum", GetType(Double))
        '
        'dataRowTemplate6
        '
        Me.dataRowTemplate6.Cells.Add(Me.celldataRowTemplate6Column1)
        Me.dataRowTemplate6.Cells.Add(Me.celldataRowTemplate6Column11)
        Me.dataRowTemplate6.MinHeight = 21
        Me.dataRowTemplate6.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate6Column1
        '
        Me.celldataRowTemplate6Column1.Initialize("itmMatType")
        '
        'celldataRowTemplate6Column11
        '
        Me.celldataRowTemplate6Column11.Initialize("itmMatSum")
        '
        'ColumnManagerRow6
        '
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6Column1)
        Me.ColumnManagerRow6.Cells.Add(Me.cellColumnManagerRow6Column11)
        '
        'cellColumnManagerRow6Column1
        '
        Me.cellColumnManagerRow6Column1.Initialize("itmMatType")
        '
        'cellColumnManagerRow6Column11
        '
        Me.cellColumnManagerRow6Column11.Initialize("itmMatSum")
        '
        'ColumnManagerRow4
        '
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column1)
        '
        'cellColumnManagerRow4Column1
        '
        Me.cellColumnManagerRow4Column1.Initialize("itmCont")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("itmType")
        '
        'frmCardSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(510, 508)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCardSetting"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Бонусная программа"
        Me.tabPrimary.ResumeLayout(False)
        Me.tapMain.ResumeLayout(False)
        Me.tapMain.PerformLayout()
        Me.ctxDev.ResumeLayout(False)
        Me.tapContracts.ResumeLayout(False)
        Me.tapContracts.PerformLayout()
        CType(Me.grdConts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapWorks.ResumeLayout(False)
        CType(Me.grdWorks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailGridTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailGridTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailGridTemplate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tabPrimary As System.Windows.Forms.TabControl
    Friend WithEvents tapMain As System.Windows.Forms.TabPage
    Friend WithEvents calEnds As System.Windows.Forms.DateTimePicker
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents lnkDev As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tapContracts As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdConts As Xceed.Grid.GridControl
    Friend WithEvents itmCheck As Xceed.Grid.Column
    Friend WithEvents itmTitle As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ctxDev As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnResetDev As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents detailGridTemplate1 As Xceed.Grid.DetailGrid
    Friend WithEvents tvType As Xceed.Grid.Column
    Friend WithEvents tvPerc As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow3Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents tapWorks As System.Windows.Forms.TabPage
    Friend WithEvents grdWorks As Xceed.Grid.GridControl
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate3Column1 As Xceed.Grid.DataCell
    Friend WithEvents detailGridTemplate2 As Xceed.Grid.DetailGrid
    Friend WithEvents itmCont As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate4 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate4Column1 As Xceed.Grid.DataCell
    Friend WithEvents detailGridTemplate3 As Xceed.Grid.DetailGrid
    Friend WithEvents itmWorkType As Xceed.Grid.Column
    Friend WithEvents itmWorkSum As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate5 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate5Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate5Column11 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow5 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow5Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow5Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents detailGridTemplate4 As Xceed.Grid.DetailGrid
    Friend WithEvents itmMatType As Xceed.Grid.Column
    Friend WithEvents itmMatSum As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate6 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate6Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate6Column11 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow6 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow6Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ColumnManagerRow4 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow4Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
End Class
