<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGoodRepairEditEntry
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.tapWorkers = New System.Windows.Forms.TabPage()
        Me.grdWorkers = New Xceed.Grid.GridControl()
        Me.wrkTitle = New Xceed.Grid.Column()
        Me.wrkApply = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtWorkSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkOnlySelected = New System.Windows.Forms.ToolStripButton()
        Me.tapMaterials = New System.Windows.Forms.TabPage()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmCount = New Xceed.Grid.Column()
        Me.itmPrice = New Xceed.Grid.Column()
        Me.itmSumm = New Xceed.Grid.Column()
        Me.itmCheck = New Xceed.Grid.Column()
        Me.DataRow1 = New Xceed.Grid.DataRow()
        Me.DataCell1 = New Xceed.Grid.DataCell()
        Me.DataCell2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.ColumnManagerCell1 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numSumm = New System.Windows.Forms.NumericUpDown()
        Me.lblMaterials = New System.Windows.Forms.Label()
        Me.errProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbPlaces = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbWarehouse = New System.Windows.Forms.ComboBox()
        Me.tabPrimary.SuspendLayout()
        Me.tapWorkers.SuspendLayout()
        CType(Me.grdWorkers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.tapMaterials.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSumm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Наименование:"
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.Location = New System.Drawing.Point(130, 12)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(612, 21)
        Me.txtTitle.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(667, 413)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(586, 413)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.tapWorkers)
        Me.tabPrimary.Controls.Add(Me.tapMaterials)
        Me.tabPrimary.Location = New System.Drawing.Point(16, 127)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(725, 272)
        Me.tabPrimary.TabIndex = 4
        '
        'tapWorkers
        '
        Me.tapWorkers.Controls.Add(Me.grdWorkers)
        Me.tapWorkers.Controls.Add(Me.ToolStrip1)
        Me.tapWorkers.Location = New System.Drawing.Point(4, 22)
        Me.tapWorkers.Name = "tapWorkers"
        Me.tapWorkers.Padding = New System.Windows.Forms.Padding(3)
        Me.tapWorkers.Size = New System.Drawing.Size(717, 246)
        Me.tapWorkers.TabIndex = 0
        Me.tapWorkers.Text = "Исполнители"
        Me.tapWorkers.UseVisualStyleBackColor = True
        '
        'grdWorkers
        '
        Me.grdWorkers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdWorkers.Columns.Add(Me.wrkTitle)
        Me.grdWorkers.Columns.Add(Me.wrkApply)
        Me.grdWorkers.DataRowTemplate = Me.dataRowTemplate1
        Me.grdWorkers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdWorkers.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdWorkers.GridLineColor = System.Drawing.Color.LightGray
        Me.grdWorkers.HideSelection = True
        Me.grdWorkers.Location = New System.Drawing.Point(3, 28)
        Me.grdWorkers.Name = "grdWorkers"
        Me.grdWorkers.ReadOnly = True
        Me.grdWorkers.RowSelectorPane.Visible = False
        Me.grdWorkers.Size = New System.Drawing.Size(711, 215)
        Me.grdWorkers.TabIndex = 1
        '
        'wrkTitle
        '
        Me.wrkTitle.Title = "Сотрудник"
        Me.wrkTitle.VisibleIndex = 0
        Me.wrkTitle.Width = 359
        Me.wrkTitle.Initialize("wrkTitle", GetType(String))
        '
        'wrkApply
        '
        Me.wrkApply.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.wrkApply.Title = "Выбран"
        Me.wrkApply.VisibleIndex = 1
        Me.wrkApply.Width = 50
        Me.wrkApply.Initialize("wrkApply", GetType(String))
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
        Me.celldataRowTemplate1Column1.Initialize("wrkTitle")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("wrkApply")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("wrkTitle")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("wrkApply")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.txtWorkSearch, Me.ToolStripSeparator1, Me.chkOnlySelected})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(711, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel1.Text = "Поиск"
        '
        'txtWorkSearch
        '
        Me.txtWorkSearch.Name = "txtWorkSearch"
        Me.txtWorkSearch.Size = New System.Drawing.Size(200, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'chkOnlySelected
        '
        Me.chkOnlySelected.Checked = True
        Me.chkOnlySelected.CheckOnClick = True
        Me.chkOnlySelected.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOnlySelected.Name = "chkOnlySelected"
        Me.chkOnlySelected.Size = New System.Drawing.Size(118, 22)
        Me.chkOnlySelected.Text = "Только выбранные"
        '
        'tapMaterials
        '
        Me.tapMaterials.Controls.Add(Me.grdItems)
        Me.tapMaterials.Location = New System.Drawing.Point(4, 22)
        Me.tapMaterials.Name = "tapMaterials"
        Me.tapMaterials.Padding = New System.Windows.Forms.Padding(3)
        Me.tapMaterials.Size = New System.Drawing.Size(717, 274)
        Me.tapMaterials.TabIndex = 1
        Me.tapMaterials.Text = "Материалы"
        Me.tapMaterials.UseVisualStyleBackColor = True
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmPrice)
        Me.grdItems.Columns.Add(Me.itmSumm)
        Me.grdItems.Columns.Add(Me.itmCheck)
        Me.grdItems.DataRowTemplate = Me.DataRow1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(3, 3)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(711, 268)
        Me.grdItems.TabIndex = 2
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 1
        Me.itmName.Width = 375
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmCount
        '
        Me.itmCount.FormatSpecifier = "n"
        Me.itmCount.Title = "Кол-во"
        Me.itmCount.VisibleIndex = 2
        Me.itmCount.Width = 62
        Me.itmCount.Initialize("itmCount", GetType(Double))
        '
        'itmPrice
        '
        Me.itmPrice.FormatSpecifier = "n"
        Me.itmPrice.Title = "Цена"
        Me.itmPrice.VisibleIndex = 3
        Me.itmPrice.Width = 79
        Me.itmPrice.Initialize("itmPrice", GetType(Double))
        '
        'itmSumm
        '
        Me.itmSumm.FormatSpecifier = "n"
        Me.itmSumm.Title = "Сумма"
        Me.itmSumm.VisibleIndex = 4
        Me.itmSumm.Initialize("itmSumm", GetType(Double))
        '
        'itmCheck
        '
        Me.itmCheck.Title = "Выбрать"
        Me.itmCheck.VisibleIndex = 0
        Me.itmCheck.Width = 55
        Me.itmCheck.Initialize("itmCheck", GetType(Boolean))
        '
        'DataRow1
        '
        Me.DataRow1.Cells.Add(Me.DataCell1)
        Me.DataRow1.Cells.Add(Me.DataCell2)
        Me.DataRow1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.DataRow1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.DataRow1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.DataRow1.MinHeight = 21
        Me.DataRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'DataCell1
        '
        Me.DataCell1.Initialize("itmName")
        '
        'DataCell2
        '
        Me.DataCell2.Initialize("itmCount")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmPrice")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmSumm")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmCheck")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.ColumnManagerCell1)
        Me.ColumnManagerRow2.Cells.Add(Me.ColumnManagerCell2)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow1Column14)
        '
        'ColumnManagerCell1
        '
        Me.ColumnManagerCell1.Initialize("itmName")
        '
        'ColumnManagerCell2
        '
        Me.ColumnManagerCell2.Initialize("itmCount")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmPrice")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmSumm")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmCheck")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Стоимость работ:"
        '
        'numSumm
        '
        Me.numSumm.DecimalPlaces = 2
        Me.numSumm.Location = New System.Drawing.Point(130, 99)
        Me.numSumm.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.numSumm.Name = "numSumm"
        Me.numSumm.Size = New System.Drawing.Size(94, 21)
        Me.numSumm.TabIndex = 5
        Me.numSumm.ThousandsSeparator = True
        '
        'lblMaterials
        '
        Me.lblMaterials.AutoSize = True
        Me.lblMaterials.Location = New System.Drawing.Point(230, 103)
        Me.lblMaterials.Name = "lblMaterials"
        Me.lblMaterials.Size = New System.Drawing.Size(113, 13)
        Me.lblMaterials.TabIndex = 6
        Me.lblMaterials.Text = "+ материалы: 0,00р."
        '
        'errProv
        '
        Me.errProv.ContainerControl = Me
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(93, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Цех:"
        '
        'cmbPlaces
        '
        Me.cmbPlaces.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlaces.FormattingEnabled = True
        Me.cmbPlaces.Items.AddRange(New Object() {"1 ЦЕХ", "3 ЦЕХ", "Мойка", "ТО ВАЗ", "ТО Шевролет", "Заправка кондиционеров", "Ремонт стекла", "WINNS", "Установка доп. ВАЗ", "Установка доп. Шевролет"})
        Me.cmbPlaces.Location = New System.Drawing.Point(130, 70)
        Me.cmbPlaces.Name = "cmbPlaces"
        Me.cmbPlaces.Size = New System.Drawing.Size(336, 21)
        Me.cmbPlaces.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Место выполнения:"
        '
        'cmbWarehouse
        '
        Me.cmbWarehouse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWarehouse.FormattingEnabled = True
        Me.cmbWarehouse.Location = New System.Drawing.Point(130, 42)
        Me.cmbWarehouse.Name = "cmbWarehouse"
        Me.cmbWarehouse.Size = New System.Drawing.Size(336, 21)
        Me.cmbWarehouse.TabIndex = 8
        '
        'frmGoodRepairEditEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(754, 448)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbWarehouse)
        Me.Controls.Add(Me.cmbPlaces)
        Me.Controls.Add(Me.lblMaterials)
        Me.Controls.Add(Me.numSumm)
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGoodRepairEditEntry"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Определение работы"
        Me.tabPrimary.ResumeLayout(False)
        Me.tapWorkers.ResumeLayout(False)
        Me.tapWorkers.PerformLayout()
        CType(Me.grdWorkers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tapMaterials.ResumeLayout(False)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSumm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tabPrimary As System.Windows.Forms.TabControl
    Friend WithEvents tapWorkers As System.Windows.Forms.TabPage
    Friend WithEvents tapMaterials As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numSumm As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMaterials As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtWorkSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents grdWorkers As Xceed.Grid.GridControl
    Friend WithEvents wrkTitle As Xceed.Grid.Column
    Friend WithEvents wrkApply As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkOnlySelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmCount As Xceed.Grid.Column
    Friend WithEvents itmPrice As Xceed.Grid.Column
    Friend WithEvents itmSumm As Xceed.Grid.Column
    Friend WithEvents itmCheck As Xceed.Grid.Column
    Friend WithEvents DataRow1 As Xceed.Grid.DataRow
    Friend WithEvents DataCell1 As Xceed.Grid.DataCell
    Friend WithEvents DataCell2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents ColumnManagerCell1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ColumnManagerCell2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cmbPlaces As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbWarehouse As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
