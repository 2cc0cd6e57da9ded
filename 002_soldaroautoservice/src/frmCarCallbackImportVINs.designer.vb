<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCarCallbackImportVINs
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.btnImport = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmVIN = New Xceed.Grid.Column()
        Me.itmSeller = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numVIN = New System.Windows.Forms.NumericUpDown()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.chkModel = New System.Windows.Forms.CheckBox()
        Me.numModel = New System.Windows.Forms.NumericUpDown()
        Me.numSellDate = New System.Windows.Forms.NumericUpDown()
        Me.chkSellDate = New System.Windows.Forms.CheckBox()
        Me.numSeller = New System.Windows.Forms.NumericUpDown()
        Me.chkSeller = New System.Windows.Forms.CheckBox()
        Me.numSerial = New System.Windows.Forms.NumericUpDown()
        Me.chkSerial = New System.Windows.Forms.CheckBox()
        Me.itmModel = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.itmNumber = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.itmSelled = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numModel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSellDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSeller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSerial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnImport
        '
        Me.btnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImport.Enabled = False
        Me.btnImport.Location = New System.Drawing.Point(773, 557)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(75, 23)
        Me.btnImport.TabIndex = 0
        Me.btnImport.Text = "Импорт"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(87, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Файл:"
        '
        'txtFile
        '
        Me.txtFile.Location = New System.Drawing.Point(130, 12)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.ReadOnly = True
        Me.txtFile.Size = New System.Drawing.Size(337, 21)
        Me.txtFile.TabIndex = 2
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(473, 10)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 3
        Me.btnBrowse.Text = "Обзор..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'dlgOpen
        '
        Me.dlgOpen.Filter = "Файлы Microsoft Excel (*.xls*)|*.xls*"
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmVIN)
        Me.grdItems.Columns.Add(Me.itmSeller)
        Me.grdItems.Columns.Add(Me.itmModel)
        Me.grdItems.Columns.Add(Me.itmNumber)
        Me.grdItems.Columns.Add(Me.itmSelled)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(10, 220)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(838, 320)
        Me.grdItems.TabIndex = 4
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmVIN
        '
        Me.itmVIN.Title = "VIN"
        Me.itmVIN.VisibleIndex = 0
        Me.itmVIN.Width = 193
        Me.itmVIN.Initialize("itmVIN", GetType(String))
        '
        'itmSeller
        '
        Me.itmSeller.Title = "Продавец"
        Me.itmSeller.VisibleIndex = 4
        Me.itmSeller.Width = 282
        Me.itmSeller.Initialize("itmSeller", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmVIN")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmSeller")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmVIN")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmSeller")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(96, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "VIN:"
        '
        'numVIN
        '
        Me.numVIN.Location = New System.Drawing.Point(130, 42)
        Me.numVIN.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.numVIN.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numVIN.Name = "numVIN"
        Me.numVIN.Size = New System.Drawing.Size(54, 21)
        Me.numVIN.TabIndex = 6
        Me.numVIN.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'btnLoad
        '
        Me.btnLoad.Enabled = False
        Me.btnLoad.Location = New System.Drawing.Point(130, 191)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(75, 23)
        Me.btnLoad.TabIndex = 0
        Me.btnLoad.Text = "Загрузить"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'chkModel
        '
        Me.chkModel.AutoSize = True
        Me.chkModel.Checked = True
        Me.chkModel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkModel.Location = New System.Drawing.Point(57, 69)
        Me.chkModel.Name = "chkModel"
        Me.chkModel.Size = New System.Drawing.Size(69, 17)
        Me.chkModel.TabIndex = 7
        Me.chkModel.Text = "Модель:"
        Me.chkModel.UseVisualStyleBackColor = True
        '
        'numModel
        '
        Me.numModel.Location = New System.Drawing.Point(130, 69)
        Me.numModel.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.numModel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numModel.Name = "numModel"
        Me.numModel.Size = New System.Drawing.Size(54, 21)
        Me.numModel.TabIndex = 6
        Me.numModel.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'numSellDate
        '
        Me.numSellDate.Location = New System.Drawing.Point(130, 135)
        Me.numSellDate.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.numSellDate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSellDate.Name = "numSellDate"
        Me.numSellDate.Size = New System.Drawing.Size(54, 21)
        Me.numSellDate.TabIndex = 6
        Me.numSellDate.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'chkSellDate
        '
        Me.chkSellDate.AutoSize = True
        Me.chkSellDate.Checked = True
        Me.chkSellDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSellDate.Location = New System.Drawing.Point(22, 136)
        Me.chkSellDate.Name = "chkSellDate"
        Me.chkSellDate.Size = New System.Drawing.Size(104, 17)
        Me.chkSellDate.TabIndex = 7
        Me.chkSellDate.Text = "Дата продажи:"
        Me.chkSellDate.UseVisualStyleBackColor = True
        '
        'numSeller
        '
        Me.numSeller.Location = New System.Drawing.Point(130, 162)
        Me.numSeller.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.numSeller.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSeller.Name = "numSeller"
        Me.numSeller.Size = New System.Drawing.Size(54, 21)
        Me.numSeller.TabIndex = 6
        Me.numSeller.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'chkSeller
        '
        Me.chkSeller.AutoSize = True
        Me.chkSeller.Checked = True
        Me.chkSeller.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSeller.Location = New System.Drawing.Point(46, 163)
        Me.chkSeller.Name = "chkSeller"
        Me.chkSeller.Size = New System.Drawing.Size(80, 17)
        Me.chkSeller.TabIndex = 7
        Me.chkSeller.Text = "Продавец:"
        Me.chkSeller.UseVisualStyleBackColor = True
        '
        'numSerial
        '
        Me.numSerial.Location = New System.Drawing.Point(130, 96)
        Me.numSerial.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.numSerial.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSerial.Name = "numSerial"
        Me.numSerial.Size = New System.Drawing.Size(54, 21)
        Me.numSerial.TabIndex = 6
        Me.numSerial.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'chkSerial
        '
        Me.chkSerial.AutoSize = True
        Me.chkSerial.Checked = True
        Me.chkSerial.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSerial.Location = New System.Drawing.Point(12, 96)
        Me.chkSerial.Name = "chkSerial"
        Me.chkSerial.Size = New System.Drawing.Size(114, 17)
        Me.chkSerial.TabIndex = 7
        Me.chkSerial.Text = "Серийный номер:"
        Me.chkSerial.UseVisualStyleBackColor = True
        '
        'itmModel
        '
        Me.itmModel.Title = "Модель"
        Me.itmModel.VisibleIndex = 1
        Me.itmModel.Width = 118
        Me.itmModel.Initialize("itmModel", GetType(String))
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmModel")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmModel")
        '
        'itmNumber
        '
        Me.itmNumber.Title = "Серийный номер"
        Me.itmNumber.VisibleIndex = 2
        Me.itmNumber.Initialize("itmNumber", GetType(String))
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmNumber")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmNumber")
        '
        'itmSelled
        '
        Me.itmSelled.FormatSpecifier = "d"
        Me.itmSelled.Title = "Продан"
        Me.itmSelled.VisibleIndex = 3
        Me.itmSelled.Initialize("itmSelled", GetType(Date))
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmSelled")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmSelled")
        '
        'frmCarCallbackImportVINs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 592)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkSeller)
        Me.Controls.Add(Me.chkSellDate)
        Me.Controls.Add(Me.chkSerial)
        Me.Controls.Add(Me.chkModel)
        Me.Controls.Add(Me.numSeller)
        Me.Controls.Add(Me.numSellDate)
        Me.Controls.Add(Me.numSerial)
        Me.Controls.Add(Me.numModel)
        Me.Controls.Add(Me.numVIN)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.btnImport)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCarCallbackImportVINs"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Импорт списка автомобилей"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numModel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSellDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSeller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSerial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmVIN As Xceed.Grid.Column
    Friend WithEvents itmSeller As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numVIN As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents chkModel As System.Windows.Forms.CheckBox
    Friend WithEvents numModel As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSellDate As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkSellDate As System.Windows.Forms.CheckBox
    Friend WithEvents numSeller As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkSeller As System.Windows.Forms.CheckBox
    Friend WithEvents numSerial As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkSerial As System.Windows.Forms.CheckBox
    Friend WithEvents itmModel As Xceed.Grid.Column
    Friend WithEvents itmNumber As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmSelled As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
End Class
