<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiscountTypeDamaged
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
        Me.wizPrimary = New DevExpress.XtraWizard.WizardControl()
        Me.wipEntry = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmCode = New Xceed.Grid.Column()
        Me.itmArt = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmPrice = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.wipComplete = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.numSum = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblPriceDisc = New System.Windows.Forms.Label()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtComment = New System.Windows.Forms.TextBox()
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.wipEntry.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wipComplete.SuspendLayout()
        CType(Me.numSum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipEntry)
        Me.wizPrimary.Controls.Add(Me.wipComplete)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.FinishText = "Добавить"
        Me.wizPrimary.Location = New System.Drawing.Point(0, 0)
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipEntry, Me.wipComplete})
        Me.wizPrimary.Size = New System.Drawing.Size(627, 467)
        Me.wizPrimary.Text = "Уценка товара"
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipEntry
        '
        Me.wipEntry.Controls.Add(Me.grdItems)
        Me.wipEntry.Name = "wipEntry"
        Me.wipEntry.Size = New System.Drawing.Size(567, 300)
        Me.wipEntry.Text = "Укажите позицию"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmArt)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmPrice)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.grdItems.Size = New System.Drawing.Size(567, 300)
        Me.grdItems.TabIndex = 0
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmCode
        '
        Me.itmCode.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 0
        Me.itmCode.Width = 54
        Me.itmCode.Initialize("itmCode", GetType(Integer))
        '
        'itmArt
        '
        Me.itmArt.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmArt.Title = "Артикул"
        Me.itmArt.VisibleIndex = 1
        Me.itmArt.Width = 95
        Me.itmArt.Initialize("itmArt", GetType(String))
        '
        'itmName
        '
        Me.itmName.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 2
        Me.itmName.Width = 300
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmPrice
        '
        Me.itmPrice.FormatSpecifier = "n"
        Me.itmPrice.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmPrice.Title = "Текущая"
        Me.itmPrice.VisibleIndex = 3
        Me.itmPrice.Width = 80
        Me.itmPrice.Initialize("itmPrice", GetType(Double))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmCode")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmArt")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmName")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmPrice")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmCode")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmArt")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmName")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmPrice")
        '
        'wipComplete
        '
        Me.wipComplete.Controls.Add(Me.txtComment)
        Me.wipComplete.Controls.Add(Me.numSum)
        Me.wipComplete.Controls.Add(Me.Label2)
        Me.wipComplete.Controls.Add(Me.lblPriceDisc)
        Me.wipComplete.Controls.Add(Me.lblPrice)
        Me.wipComplete.Controls.Add(Me.Label4)
        Me.wipComplete.Controls.Add(Me.Label3)
        Me.wipComplete.Controls.Add(Me.Label5)
        Me.wipComplete.Controls.Add(Me.Label1)
        Me.wipComplete.Name = "wipComplete"
        Me.wipComplete.Size = New System.Drawing.Size(567, 300)
        Me.wipComplete.Text = "Размер скидки"
        '
        'numSum
        '
        Me.numSum.DecimalPlaces = 2
        Me.numSum.Location = New System.Drawing.Point(154, 113)
        Me.numSum.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.numSum.Name = "numSum"
        Me.numSum.Size = New System.Drawing.Size(120, 21)
        Me.numSum.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(280, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "руб."
        '
        'lblPriceDisc
        '
        Me.lblPriceDisc.AutoSize = True
        Me.lblPriceDisc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblPriceDisc.Location = New System.Drawing.Point(151, 87)
        Me.lblPriceDisc.Name = "lblPriceDisc"
        Me.lblPriceDisc.Size = New System.Drawing.Size(14, 13)
        Me.lblPriceDisc.TabIndex = 3
        Me.lblPriceDisc.Text = "0"
        '
        'lblPrice
        '
        Me.lblPrice.AutoSize = True
        Me.lblPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblPrice.Location = New System.Drawing.Point(151, 61)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(14, 13)
        Me.lblPrice.TabIndex = 3
        Me.lblPrice.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(64, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Цена продажи:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(64, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Текущая цена:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(99, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Скидка:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(69, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Комментарий:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(154, 146)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(344, 21)
        Me.txtComment.TabIndex = 5
        '
        'frmDiscountTypeDamaged
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(627, 467)
        Me.ControlBox = False
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDiscountTypeDamaged"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Уценка товара"
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.wipEntry.ResumeLayout(False)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wipComplete.ResumeLayout(False)
        Me.wipComplete.PerformLayout()
        CType(Me.numSum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipEntry As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents wipComplete As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmCode As Xceed.Grid.Column
    Friend WithEvents itmArt As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmPrice As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents numSum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPriceDisc As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
