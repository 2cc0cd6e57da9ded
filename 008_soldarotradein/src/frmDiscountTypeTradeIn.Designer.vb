<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiscountTypeTradeIn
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
        wizPrimary = New DevExpress.XtraWizard.WizardControl()
        wipCar = New DevExpress.XtraWizard.WelcomeWizardPage()
        grdItems = New Xceed.Grid.GridControl()
        itmID = New Xceed.Grid.Column()
        itmTitle = New Xceed.Grid.Column()
        itmPrice = New Xceed.Grid.Column()
        dataRowTemplate1 = New Xceed.Grid.DataRow()
        celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        wipPrice = New DevExpress.XtraWizard.CompletionWizardPage()
        numPrice = New System.Windows.Forms.NumericUpDown()
        lblDisc = New System.Windows.Forms.Label()
        lblMinPrice = New System.Windows.Forms.Label()
        lblPrice = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        txtComment = New System.Windows.Forms.TextBox()
        CType(wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        wizPrimary.SuspendLayout()
        wipCar.SuspendLayout()
        CType(grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        wipPrice.SuspendLayout()
        CType(numPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' wizPrimary
        ' 
        wizPrimary.Controls.Add(wipCar)
        wizPrimary.Controls.Add(wipPrice)
        wizPrimary.Dock = DockStyle.Fill
        wizPrimary.Location = New Point(0, 0)
        wizPrimary.Name = "wizPrimary"
        wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {wipCar, wipPrice})
        wizPrimary.Size = New Size(623, 451)
        wizPrimary.Text = "Скидка по б/у автомобилю"
        wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        ' 
        ' wipCar
        ' 
        wipCar.Controls.Add(grdItems)
        wipCar.Name = "wipCar"
        wipCar.Size = New Size(563, 284)
        wipCar.Text = "Укажите автомобиль"
        ' 
        ' grdItems
        ' 
        grdItems.BorderStyle = BorderStyle.None
        grdItems.Columns.Add(itmID)
        grdItems.Columns.Add(itmTitle)
        grdItems.Columns.Add(itmPrice)
        grdItems.DataRowTemplate = dataRowTemplate1
        grdItems.Dock = DockStyle.Fill
        grdItems.FixedHeaderRows.Add(ColumnManagerRow1)
        grdItems.GridLineColor = Color.LightGray
        grdItems.Location = New Point(0, 0)
        grdItems.Name = "grdItems"
        grdItems.ReadOnly = True
        grdItems.RowSelectorPane.Visible = False
        grdItems.SelectionMode = SelectionMode.One
        grdItems.Size = New Size(563, 284)
        grdItems.TabIndex = 0
        grdItems.Trimming = StringTrimming.EllipsisCharacter
        ' 
        ' itmID
        ' 
        itmID.Title = "Рег. №"
        itmID.VisibleIndex = 0
        itmID.Width = 51
        itmID.Initialize("itmID", GetType(Integer))
        ' 
        ' itmTitle
        ' 
        itmTitle.SortDirection = Xceed.Grid.SortDirection.Ascending
        itmTitle.Title = "Наименование"
        itmTitle.VisibleIndex = 1
        itmTitle.Width = 331
        itmTitle.Initialize("itmTitle", GetType(String))
        ' 
        ' itmPrice
        ' 
        itmPrice.FormatSpecifier = "n"
        itmPrice.SortDirection = Xceed.Grid.SortDirection.Ascending
        itmPrice.Title = "Цена"
        itmPrice.VisibleIndex = 2
        itmPrice.Width = 85
        itmPrice.Initialize("itmPrice", GetType(Double))
        ' 
        ' dataRowTemplate1
        ' 
        dataRowTemplate1.Cells.Add(celldataRowTemplate1Column1)
        dataRowTemplate1.Cells.Add(celldataRowTemplate1Column11)
        dataRowTemplate1.Cells.Add(celldataRowTemplate1Column12)
        dataRowTemplate1.MinHeight = 21
        dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        ' 
        ' celldataRowTemplate1Column1
        ' 
        celldataRowTemplate1Column1.Initialize("itmID")
        ' 
        ' celldataRowTemplate1Column11
        ' 
        celldataRowTemplate1Column11.Initialize("itmTitle")
        ' 
        ' celldataRowTemplate1Column12
        ' 
        celldataRowTemplate1Column12.Initialize("itmPrice")
        ' 
        ' ColumnManagerRow1
        ' 
        ColumnManagerRow1.Cells.Add(cellColumnManagerRow1Column1)
        ColumnManagerRow1.Cells.Add(cellColumnManagerRow1Column11)
        ColumnManagerRow1.Cells.Add(cellColumnManagerRow1Column12)
        ' 
        ' cellColumnManagerRow1Column1
        ' 
        cellColumnManagerRow1Column1.Initialize("itmID")
        ' 
        ' cellColumnManagerRow1Column11
        ' 
        cellColumnManagerRow1Column11.Initialize("itmTitle")
        ' 
        ' cellColumnManagerRow1Column12
        ' 
        cellColumnManagerRow1Column12.Initialize("itmPrice")
        ' 
        ' wipPrice
        ' 
        wipPrice.Controls.Add(txtComment)
        wipPrice.Controls.Add(numPrice)
        wipPrice.Controls.Add(lblDisc)
        wipPrice.Controls.Add(lblMinPrice)
        wipPrice.Controls.Add(lblPrice)
        wipPrice.Controls.Add(Label4)
        wipPrice.Controls.Add(Label5)
        wipPrice.Controls.Add(Label2)
        wipPrice.Controls.Add(Label3)
        wipPrice.Controls.Add(Label1)
        wipPrice.Name = "wipPrice"
        wipPrice.Size = New Size(563, 284)
        wipPrice.Text = "Укажите новую цену"
        ' 
        ' numPrice
        ' 
        numPrice.DecimalPlaces = 2
        numPrice.Location = New Point(216, 136)
        numPrice.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        numPrice.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        numPrice.Name = "numPrice"
        numPrice.Size = New Size(120, 21)
        numPrice.TabIndex = 2
        numPrice.ThousandsSeparator = True
        numPrice.Value = New Decimal(New Integer() {1, 0, 0, 0})
        ' 
        ' lblDisc
        ' 
        lblDisc.AutoSize = True
        lblDisc.Font = New Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(204))
        lblDisc.Location = New Point(213, 171)
        lblDisc.Name = "lblDisc"
        lblDisc.Size = New Size(44, 13)
        lblDisc.TabIndex = 1
        lblDisc.Text = "Label2"
        ' 
        ' lblMinPrice
        ' 
        lblMinPrice.AutoSize = True
        lblMinPrice.Font = New Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(204))
        lblMinPrice.Location = New Point(213, 100)
        lblMinPrice.Name = "lblMinPrice"
        lblMinPrice.Size = New Size(44, 13)
        lblMinPrice.TabIndex = 1
        lblMinPrice.Text = "Label2"
        ' 
        ' lblPrice
        ' 
        lblPrice.AutoSize = True
        lblPrice.Font = New Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(204))
        lblPrice.Location = New Point(213, 77)
        lblPrice.Name = "lblPrice"
        lblPrice.Size = New Size(44, 13)
        lblPrice.TabIndex = 1
        lblPrice.Text = "Label2"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Location = New Point(158, 171)
        Label4.Name = "Label4"
        Label4.Size = New Size(49, 13)
        Label4.TabIndex = 0
        Label4.Text = "Скидка:"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(138, 138)
        Label2.Name = "Label2"
        Label2.Size = New Size(69, 13)
        Label2.TabIndex = 0
        Label2.Text = "Новая цена:"
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(152, 100)
        Label3.Name = "Label3"
        Label3.Size = New Size(55, 13)
        Label3.TabIndex = 0
        Label3.Text = "Расходы:"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(68, 77)
        Label1.Name = "Label1"
        Label1.Size = New Size(139, 13)
        Label1.TabIndex = 0
        Label1.Text = "Текущая розничная цена:"
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Location = New Point(129, 201)
        Label5.Name = "Label5"
        Label5.Size = New Size(78, 13)
        Label5.TabIndex = 0
        Label5.Text = "Комментарий:"
        ' 
        ' txtComment
        ' 
        txtComment.Location = New Point(216, 198)
        txtComment.MaxLength = 100
        txtComment.Name = "txtComment"
        txtComment.Size = New Size(306, 21)
        txtComment.TabIndex = 3
        ' 
        ' frmDiscountTypeTradeIn
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(623, 451)
        ControlBox = False
        Controls.Add(wizPrimary)
        Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(204))
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmDiscountTypeTradeIn"
        ShowIcon = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "Скидка Trade-In"
        CType(wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        wizPrimary.ResumeLayout(False)
        wipCar.ResumeLayout(False)
        CType(grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        wipPrice.ResumeLayout(False)
        wipPrice.PerformLayout()
        CType(numPrice, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipCar As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents wipPrice As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmTitle As Xceed.Grid.Column
    Friend WithEvents itmPrice As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMinPrice As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numPrice As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDisc As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
