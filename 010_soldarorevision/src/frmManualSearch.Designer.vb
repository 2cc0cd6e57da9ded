<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManualSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManualSearch))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmCode = New Xceed.Grid.Column()
        Me.itmArt = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmCount = New Xceed.Grid.Column()
        Me.itmPrice = New Xceed.Grid.Column()
        Me.itmAdd = New Xceed.Grid.Column()
        Me.itmDrop = New Xceed.Grid.Column()
        Me.itmOver = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.txtSearch = New DevExpress.XtraEditors.TextEdit()
        Me.lnkClose = New System.Windows.Forms.LinkLabel()
        Me.chkEnds = New DevExpress.XtraEditors.CheckEdit()
        Me.ctxItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnTickets = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTicketsEnds = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRegisterBarcode = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEnds.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxItems.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 30)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Добавить вручную"
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmArt)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmPrice)
        Me.grdItems.Columns.Add(Me.itmAdd)
        Me.grdItems.Columns.Add(Me.itmDrop)
        Me.grdItems.Columns.Add(Me.itmOver)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(8, 77)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.SingleClickEdit = True
        Me.grdItems.Size = New System.Drawing.Size(1197, 591)
        Me.grdItems.TabIndex = 5
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmCode
        '
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 0
        Me.itmCode.Width = 49
        Me.itmCode.Initialize("itmCode", GetType(Integer))
        '
        'itmArt
        '
        Me.itmArt.Title = "Артикул"
        Me.itmArt.VisibleIndex = 1
        Me.itmArt.Width = 115
        Me.itmArt.Initialize("itmArt", GetType(String))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 2
        Me.itmName.Width = 621
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmCount
        '
        Me.itmCount.Title = "Остаток"
        Me.itmCount.VisibleIndex = 4
        Me.itmCount.Width = 59
        Me.itmCount.Initialize("itmCount", GetType(Double))
        '
        'itmPrice
        '
        Me.itmPrice.FormatSpecifier = "n"
        Me.itmPrice.Title = "Цена"
        Me.itmPrice.VisibleIndex = 3
        Me.itmPrice.Width = 82
        Me.itmPrice.Initialize("itmPrice", GetType(Double))
        '
        'itmAdd
        '
        Me.itmAdd.ReadOnly = False
        Me.itmAdd.Title = "Добавить"
        Me.itmAdd.VisibleIndex = 7
        Me.itmAdd.Width = 74
        Me.itmAdd.Initialize("itmAdd", GetType(Double))
        '
        'itmDrop
        '
        Me.itmDrop.Title = "Недостача"
        Me.itmDrop.VisibleIndex = 5
        Me.itmDrop.Width = 67
        Me.itmDrop.Initialize("itmDrop", GetType(Double))
        '
        'itmOver
        '
        Me.itmOver.Title = "Излишек"
        Me.itmOver.VisibleIndex = 6
        Me.itmOver.Width = 63
        Me.itmOver.Initialize("itmOver", GetType(Double))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.AutoHeightMode = Xceed.Grid.AutoHeightMode.Both
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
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
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmCount")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmPrice")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmAdd")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.ForeColor = System.Drawing.Color.Crimson
        Me.celldataRowTemplate1Column13.Initialize("itmDrop")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.ForeColor = System.Drawing.Color.DodgerBlue
        Me.celldataRowTemplate1Column17.Initialize("itmOver")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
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
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmCount")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmPrice")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmAdd")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmDrop")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmOver")
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(8, 51)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Properties.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.txtSearch.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtSearch.Size = New System.Drawing.Size(387, 20)
        Me.txtSearch.TabIndex = 6
        '
        'lnkClose
        '
        Me.lnkClose.AutoSize = True
        Me.lnkClose.LinkColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.lnkClose.Location = New System.Drawing.Point(1147, 15)
        Me.lnkClose.Name = "lnkClose"
        Me.lnkClose.Size = New System.Drawing.Size(51, 13)
        Me.lnkClose.TabIndex = 7
        Me.lnkClose.TabStop = True
        Me.lnkClose.Text = "Закрыть"
        '
        'chkEnds
        '
        Me.chkEnds.Location = New System.Drawing.Point(410, 51)
        Me.chkEnds.Name = "chkEnds"
        Me.chkEnds.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.chkEnds.Properties.Appearance.Options.UseForeColor = True
        Me.chkEnds.Properties.Caption = "Только наличие"
        Me.chkEnds.Size = New System.Drawing.Size(110, 19)
        Me.chkEnds.TabIndex = 8
        '
        'ctxItems
        '
        Me.ctxItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTickets, Me.btnTicketsEnds, Me.ToolStripSeparator1, Me.btnRegisterBarcode})
        Me.ctxItems.Name = "ctxItems"
        Me.ctxItems.Size = New System.Drawing.Size(212, 98)
        '
        'btnTickets
        '
        Me.btnTickets.Name = "btnTickets"
        Me.btnTickets.Size = New System.Drawing.Size(211, 22)
        Me.btnTickets.Text = "Этикетка"
        '
        'btnTicketsEnds
        '
        Me.btnTicketsEnds.Name = "btnTicketsEnds"
        Me.btnTicketsEnds.Size = New System.Drawing.Size(211, 22)
        Me.btnTicketsEnds.Text = "Этикетки по наличию"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(208, 6)
        '
        'btnRegisterBarcode
        '
        Me.btnRegisterBarcode.Image = CType(resources.GetObject("btnRegisterBarcode.Image"), System.Drawing.Image)
        Me.btnRegisterBarcode.Name = "btnRegisterBarcode"
        Me.btnRegisterBarcode.Size = New System.Drawing.Size(211, 22)
        Me.btnRegisterBarcode.Text = "Регистрация штрих-кода"
        '
        'frmManualSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.CancelButton = Me.lnkClose
        Me.ClientSize = New System.Drawing.Size(1216, 678)
        Me.Controls.Add(Me.chkEnds)
        Me.Controls.Add(Me.lnkClose)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManualSearch"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnds.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxItems.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmCode As Xceed.Grid.Column
    Friend WithEvents itmArt As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmCount As Xceed.Grid.Column
    Friend WithEvents itmPrice As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmAdd As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents txtSearch As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lnkClose As System.Windows.Forms.LinkLabel
    Friend WithEvents itmDrop As Xceed.Grid.Column
    Friend WithEvents itmOver As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents chkEnds As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ctxItems As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnTickets As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTicketsEnds As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRegisterBarcode As System.Windows.Forms.ToolStripMenuItem
End Class
