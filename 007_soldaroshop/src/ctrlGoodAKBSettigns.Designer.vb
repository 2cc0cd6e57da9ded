<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlGoodAKBSettigns
    Inherits System.Windows.Forms.UserControl

    'UserControl переопределяет метод Dispose для очистки списка компонентов.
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
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.tapPrice = New System.Windows.Forms.TabPage()
        Me.grd = New Xceed.Grid.GridControl()
        Me.itmModel = New Xceed.Grid.Column()
        Me.itmLowPrice = New Xceed.Grid.Column()
        Me.itmDiscount = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.InsertionRow1 = New Xceed.Grid.InsertionRow()
        Me.cellInsertionRow1itmModel = New Xceed.Grid.InsertionCell()
        Me.cellInsertionRow1itmLowPrice = New Xceed.Grid.InsertionCell()
        Me.cellInsertionRow1itmDiscount = New Xceed.Grid.InsertionCell()
        Me.tapContracts = New System.Windows.Forms.TabPage()
        Me.grdContracts = New Xceed.Grid.GridControl()
        Me.itmPoint = New Xceed.Grid.Column()
        Me.itmContract = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.tabPrimary.SuspendLayout()
        Me.tapPrice.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsertionRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapContracts.SuspendLayout()
        CType(Me.grdContracts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabPrimary
        '
        Me.tabPrimary.Controls.Add(Me.tapPrice)
        Me.tabPrimary.Controls.Add(Me.tapContracts)
        Me.tabPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPrimary.Location = New System.Drawing.Point(0, 0)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(713, 480)
        Me.tabPrimary.TabIndex = 5
        '
        'tapPrice
        '
        Me.tapPrice.Controls.Add(Me.grd)
        Me.tapPrice.Location = New System.Drawing.Point(4, 22)
        Me.tapPrice.Name = "tapPrice"
        Me.tapPrice.Padding = New System.Windows.Forms.Padding(3)
        Me.tapPrice.Size = New System.Drawing.Size(705, 454)
        Me.tapPrice.TabIndex = 0
        Me.tapPrice.Text = "Цены"
        Me.tapPrice.UseVisualStyleBackColor = True
        '
        'grd
        '
        Me.grd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grd.Columns.Add(Me.itmModel)
        Me.grd.Columns.Add(Me.itmLowPrice)
        Me.grd.Columns.Add(Me.itmDiscount)
        Me.grd.DataRowTemplate = Me.dataRowTemplate1
        Me.grd.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grd.FooterRows.Add(Me.InsertionRow1)
        Me.grd.GridLineColor = System.Drawing.Color.LightGray
        Me.grd.Location = New System.Drawing.Point(6, 6)
        Me.grd.Name = "grd"
        Me.grd.Size = New System.Drawing.Size(693, 442)
        Me.grd.TabIndex = 3
        Me.grd.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmModel
        '
        Me.itmModel.Title = "Модель"
        Me.itmModel.VisibleIndex = 0
        Me.itmModel.Width = 224
        Me.itmModel.Initialize("itmModel", GetType(String))
        '
        'itmLowPrice
        '
        Me.itmLowPrice.FormatSpecifier = "n"
        Me.itmLowPrice.Title = "Стоимость"
        Me.itmLowPrice.VisibleIndex = 1
        Me.itmLowPrice.Initialize("itmLowPrice", GetType(Double))
        '
        'itmDiscount
        '
        Me.itmDiscount.FormatSpecifier = "n"
        Me.itmDiscount.Title = "Скидка"
        Me.itmDiscount.VisibleIndex = 2
        Me.itmDiscount.Initialize("itmDiscount", GetType(Double))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmModel")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmLowPrice")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmDiscount")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmModel")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmLowPrice")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmDiscount")
        '
        'InsertionRow1
        '
        Me.InsertionRow1.Cells.Add(Me.cellInsertionRow1itmModel)
        Me.InsertionRow1.Cells.Add(Me.cellInsertionRow1itmLowPrice)
        Me.InsertionRow1.Cells.Add(Me.cellInsertionRow1itmDiscount)
        Me.InsertionRow1.MinHeight = 21
        Me.InsertionRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellInsertionRow1itmModel
        '
        Me.cellInsertionRow1itmModel.Initialize("itmModel")
        '
        'cellInsertionRow1itmLowPrice
        '
        Me.cellInsertionRow1itmLowPrice.Initialize("itmLowPrice")
        '
        'cellInsertionRow1itmDiscount
        '
        Me.cellInsertionRow1itmDiscount.Initialize("itmDiscount")
        '
        'tapContracts
        '
        Me.tapContracts.Controls.Add(Me.grdContracts)
        Me.tapContracts.Location = New System.Drawing.Point(4, 22)
        Me.tapContracts.Name = "tapContracts"
        Me.tapContracts.Padding = New System.Windows.Forms.Padding(3)
        Me.tapContracts.Size = New System.Drawing.Size(705, 454)
        Me.tapContracts.TabIndex = 1
        Me.tapContracts.Text = "Учет"
        Me.tapContracts.UseVisualStyleBackColor = True
        '
        'grdContracts
        '
        Me.grdContracts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdContracts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdContracts.Columns.Add(Me.itmPoint)
        Me.grdContracts.Columns.Add(Me.itmContract)
        Me.grdContracts.DataRowTemplate = Me.dataRowTemplate2
        Me.grdContracts.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdContracts.GridLineColor = System.Drawing.Color.LightGray
        Me.grdContracts.Location = New System.Drawing.Point(6, 6)
        Me.grdContracts.Name = "grdContracts"
        Me.grdContracts.ReadOnly = True
        Me.grdContracts.RowSelectorPane.Visible = False
        Me.grdContracts.Size = New System.Drawing.Size(693, 442)
        Me.grdContracts.TabIndex = 0
        Me.grdContracts.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmPoint
        '
        Me.itmPoint.Title = "Подразделение"
        Me.itmPoint.VisibleIndex = 0
        Me.itmPoint.Width = 178
        Me.itmPoint.Initialize("itmPoint", GetType(String))
        '
        'itmContract
        '
        Me.itmContract.Title = "Договор учета"
        Me.itmContract.VisibleIndex = 1
        Me.itmContract.Width = 309
        Me.itmContract.Initialize("itmContract", GetType(String))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.ReadOnly = True
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("itmPoint")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("itmContract")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("itmPoint")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("itmContract")
        '
        'ctrlGoodAKBSettigns
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tabPrimary)
        Me.Name = "ctrlGoodAKBSettigns"
        Me.Size = New System.Drawing.Size(713, 480)
        Me.tabPrimary.ResumeLayout(False)
        Me.tapPrice.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsertionRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapContracts.ResumeLayout(False)
        CType(Me.grdContracts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabPrimary As TabControl
    Friend WithEvents tapPrice As TabPage
    Friend WithEvents grd As Xceed.Grid.GridControl
    Friend WithEvents itmModel As Xceed.Grid.Column
    Friend WithEvents itmLowPrice As Xceed.Grid.Column
    Friend WithEvents itmDiscount As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents InsertionRow1 As Xceed.Grid.InsertionRow
    Friend WithEvents cellInsertionRow1itmModel As Xceed.Grid.InsertionCell
    Friend WithEvents cellInsertionRow1itmLowPrice As Xceed.Grid.InsertionCell
    Friend WithEvents cellInsertionRow1itmDiscount As Xceed.Grid.InsertionCell
    Friend WithEvents tapContracts As TabPage
    Friend WithEvents grdContracts As Xceed.Grid.GridControl
    Friend WithEvents itmPoint As Xceed.Grid.Column
    Friend WithEvents itmContract As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
End Class
