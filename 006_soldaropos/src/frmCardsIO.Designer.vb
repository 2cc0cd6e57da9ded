<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCardsIO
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCardsIO))
    Me.toolPrimary = New System.Windows.Forms.ToolStrip()
    Me.btnClose = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.chkActive = New System.Windows.Forms.ToolStripButton()
    Me.grdItems = New Xceed.Grid.GridControl()
    Me.itmID = New Xceed.Grid.Column()
    Me.itmDate = New Xceed.Grid.Column()
    Me.itmActivate = New Xceed.Grid.Column()
    Me.itmIn = New Xceed.Grid.Column()
    Me.itmOut = New Xceed.Grid.Column()
    Me.itmDesc = New Xceed.Grid.Column()
    Me.itmDev = New Xceed.Grid.Column()
    Me.itmAuthor = New Xceed.Grid.Column()
    Me.itmMan = New Xceed.Grid.Column()
    Me.itmBalance = New Xceed.Grid.Column()
    Me.itmActive = New Xceed.Grid.Column()
    Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
    Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Column110 = New Xceed.Grid.DataCell()
    Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
    Me.cellSummaryRow1itmID = New Xceed.Grid.SummaryCell()
    Me.cellSummaryRow1itmDate = New Xceed.Grid.SummaryCell()
    Me.cellSummaryRow1itmActivate = New Xceed.Grid.SummaryCell()
    Me.cellSummaryRow1itmIn = New Xceed.Grid.SummaryCell()
    Me.cellSummaryRow1itmOut = New Xceed.Grid.SummaryCell()
    Me.cellSummaryRow1itmDesc = New Xceed.Grid.SummaryCell()
    Me.cellSummaryRow1itmDev = New Xceed.Grid.SummaryCell()
    Me.cellSummaryRow1itmAuthor = New Xceed.Grid.SummaryCell()
    Me.cellSummaryRow1itmMan = New Xceed.Grid.SummaryCell()
    Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell()
    Me.cellSummaryRow1Column11 = New Xceed.Grid.SummaryCell()
    Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
    Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
    Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Column110 = New Xceed.Grid.ColumnManagerCell()
    Me.itmDrop = New Xceed.Grid.Column()
    Me.cellColumnManagerRow1Column111 = New Xceed.Grid.ColumnManagerCell()
    Me.celldataRowTemplate1Column111 = New Xceed.Grid.DataCell()
    Me.cellSummaryRow1Column12 = New Xceed.Grid.SummaryCell()
    Me.toolPrimary.SuspendLayout()
    CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'toolPrimary
    '
    Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.chkActive})
    Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
    Me.toolPrimary.Name = "toolPrimary"
    Me.toolPrimary.Size = New System.Drawing.Size(1114, 25)
    Me.toolPrimary.TabIndex = 0
    Me.toolPrimary.Text = "ToolStrip1"
    '
    'btnClose
    '
    Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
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
    Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
    Me.btnRefresh.Name = "btnRefresh"
    Me.btnRefresh.Size = New System.Drawing.Size(81, 22)
    Me.btnRefresh.Text = "Обновить"
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
    '
    'chkActive
    '
    Me.chkActive.Checked = True
    Me.chkActive.CheckOnClick = True
    Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkActive.Name = "chkActive"
    Me.chkActive.Size = New System.Drawing.Size(106, 22)
    Me.chkActive.Text = "Только активные"
    '
    'grdItems
    '
    Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.grdItems.Columns.Add(Me.itmID)
    Me.grdItems.Columns.Add(Me.itmDate)
    Me.grdItems.Columns.Add(Me.itmActivate)
    Me.grdItems.Columns.Add(Me.itmIn)
    Me.grdItems.Columns.Add(Me.itmOut)
    Me.grdItems.Columns.Add(Me.itmDesc)
    Me.grdItems.Columns.Add(Me.itmDev)
    Me.grdItems.Columns.Add(Me.itmAuthor)
    Me.grdItems.Columns.Add(Me.itmMan)
    Me.grdItems.Columns.Add(Me.itmBalance)
    Me.grdItems.Columns.Add(Me.itmActive)
    Me.grdItems.Columns.Add(Me.itmDrop)
    Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
    Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
    Me.grdItems.FixedFooterRows.Add(Me.SummaryRow1)
    Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
    Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
    Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
    Me.grdItems.Location = New System.Drawing.Point(3, 28)
    Me.grdItems.Name = "grdItems"
    Me.grdItems.ReadOnly = True
    Me.grdItems.RowSelectorPane.Visible = False
    Me.grdItems.Size = New System.Drawing.Size(1114, 633)
    Me.grdItems.TabIndex = 1
    Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
    '
    'itmID
    '
    Me.itmID.Title = "Рег. №"
    Me.itmID.VisibleIndex = 0
    Me.itmID.Width = 49
    Me.itmID.Initialize("itmID", GetType(Integer))
    '
    'itmDate
    '
    Me.itmDate.FormatSpecifier = "g"
    Me.itmDate.Title = "Создано"
    Me.itmDate.VisibleIndex = 11
    Me.itmDate.Initialize("itmDate", GetType(Date))
    '
    'itmActivate
    '
    Me.itmActivate.Title = "Дата"
    Me.itmActivate.VisibleIndex = 3
    Me.itmActivate.Initialize("itmActivate", GetType(Date))
    '
    'itmIn
    '
    Me.itmIn.FormatSpecifier = "n"
    Me.itmIn.Title = "Приход"
    Me.itmIn.VisibleIndex = 4
    Me.itmIn.Width = 60
    Me.itmIn.Initialize("itmIn", GetType(Double))
    '
    'itmOut
    '
    Me.itmOut.FormatSpecifier = "n"
    Me.itmOut.Title = "Расход"
    Me.itmOut.VisibleIndex = 5
    Me.itmOut.Width = 60
    Me.itmOut.Initialize("itmOut", GetType(Double))
    '
    'itmDesc
    '
    Me.itmDesc.Title = "Описание"
    Me.itmDesc.VisibleIndex = 8
    Me.itmDesc.Width = 432
    Me.itmDesc.Initialize("itmDesc", GetType(String))
    '
    'itmDev
    '
    Me.itmDev.Title = "Подразделение"
    Me.itmDev.VisibleIndex = 9
    Me.itmDev.Width = 169
    Me.itmDev.Initialize("itmDev", GetType(String))
    '
    'itmAuthor
    '
    Me.itmAuthor.Title = "Автор"
    Me.itmAuthor.VisibleIndex = 10
    Me.itmAuthor.Initialize("itmAuthor", GetType(String))
    '
    'itmMan
    '
    Me.itmMan.Title = "Ручная операция"
    Me.itmMan.VisibleIndex = 1
    Me.itmMan.Width = 30
    Me.itmMan.Initialize("itmMan", GetType(String))
    '
    'itmBalance
    '
    Me.itmBalance.FormatSpecifier = "n"
    Me.itmBalance.Title = "Баланс"
    Me.itmBalance.VisibleIndex = 7
    Me.itmBalance.Width = 75
    Me.itmBalance.Initialize("itmBalance", GetType(Double))
    '
    'itmActive
    '
    Me.itmActive.Title = "Активна"
    Me.itmActive.Visible = False
    Me.itmActive.VisibleIndex = 2
    Me.itmActive.Width = 30
    Me.itmActive.Initialize("itmActive", GetType(String))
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
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column19)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column110)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column111)
    Me.dataRowTemplate1.MinHeight = 21
    Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
    '
    'celldataRowTemplate1Column1
    '
    Me.celldataRowTemplate1Column1.ForeColor = System.Drawing.Color.Gray
    Me.celldataRowTemplate1Column1.Initialize("itmID")
    '
    'celldataRowTemplate1Column11
    '
    Me.celldataRowTemplate1Column11.Initialize("itmDate")
    '
    'celldataRowTemplate1Column12
    '
    Me.celldataRowTemplate1Column12.Initialize("itmActivate")
    '
    'celldataRowTemplate1Column13
    '
    Me.celldataRowTemplate1Column13.Initialize("itmIn")
    '
    'celldataRowTemplate1Column14
    '
    Me.celldataRowTemplate1Column14.Initialize("itmOut")
    '
    'celldataRowTemplate1Column15
    '
    Me.celldataRowTemplate1Column15.Initialize("itmDesc")
    '
    'celldataRowTemplate1Column16
    '
    Me.celldataRowTemplate1Column16.Initialize("itmDev")
    '
    'celldataRowTemplate1Column17
    '
    Me.celldataRowTemplate1Column17.Initialize("itmAuthor")
    '
    'celldataRowTemplate1Column18
    '
    Me.celldataRowTemplate1Column18.Initialize("itmMan")
    '
    'celldataRowTemplate1Column19
    '
    Me.celldataRowTemplate1Column19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.celldataRowTemplate1Column19.Initialize("itmBalance")
    '
    'celldataRowTemplate1Column110
    '
    Me.celldataRowTemplate1Column110.Initialize("itmActive")
    '
    'SummaryRow1
    '
    Me.SummaryRow1.CanBeCurrent = False
    Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmID)
    Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDate)
    Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmActivate)
    Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmIn)
    Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmOut)
    Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDesc)
    Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDev)
    Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmAuthor)
    Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmMan)
    Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
    Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column11)
    Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column12)
    Me.SummaryRow1.MinHeight = 21
    Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
    '
    'cellSummaryRow1itmID
    '
    Me.cellSummaryRow1itmID.Initialize("itmID")
    '
    'cellSummaryRow1itmDate
    '
    Me.cellSummaryRow1itmDate.Initialize("itmDate")
    '
    'cellSummaryRow1itmActivate
    '
    Me.cellSummaryRow1itmActivate.Initialize("itmActivate")
    '
    'cellSummaryRow1itmIn
    '
    Me.cellSummaryRow1itmIn.StatFunction = Xceed.Grid.StatFunction.Sum
    Me.cellSummaryRow1itmIn.Initialize("itmIn")
    '
    'cellSummaryRow1itmOut
    '
    Me.cellSummaryRow1itmOut.StatFunction = Xceed.Grid.StatFunction.Sum
    Me.cellSummaryRow1itmOut.Initialize("itmOut")
    '
    'cellSummaryRow1itmDesc
    '
    Me.cellSummaryRow1itmDesc.Initialize("itmDesc")
    '
    'cellSummaryRow1itmDev
    '
    Me.cellSummaryRow1itmDev.Initialize("itmDev")
    '
    'cellSummaryRow1itmAuthor
    '
    Me.cellSummaryRow1itmAuthor.Initialize("itmAuthor")
    '
    'cellSummaryRow1itmMan
    '
    Me.cellSummaryRow1itmMan.Initialize("itmMan")
    '
    'cellSummaryRow1Column1
    '
    Me.cellSummaryRow1Column1.Initialize("itmBalance")
    '
    'cellSummaryRow1Column11
    '
    Me.cellSummaryRow1Column11.Initialize("itmActive")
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
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column110)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column111)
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
    Me.cellColumnManagerRow1Column12.Initialize("itmActivate")
    '
    'cellColumnManagerRow1Column13
    '
    Me.cellColumnManagerRow1Column13.Initialize("itmIn")
    '
    'cellColumnManagerRow1Column14
    '
    Me.cellColumnManagerRow1Column14.Initialize("itmOut")
    '
    'cellColumnManagerRow1Column15
    '
    Me.cellColumnManagerRow1Column15.Initialize("itmDesc")
    '
    'cellColumnManagerRow1Column16
    '
    Me.cellColumnManagerRow1Column16.Initialize("itmDev")
    '
    'cellColumnManagerRow1Column17
    '
    Me.cellColumnManagerRow1Column17.Initialize("itmAuthor")
    '
    'cellColumnManagerRow1Column18
    '
    Me.cellColumnManagerRow1Column18.Initialize("itmMan")
    '
    'cellColumnManagerRow1Column19
    '
    Me.cellColumnManagerRow1Column19.Initialize("itmBalance")
    '
    'cellColumnManagerRow1Column110
    '
    Me.cellColumnManagerRow1Column110.Initialize("itmActive")
    '
    'itmDrop
    '
    Me.itmDrop.FormatSpecifier = "n"
    Me.itmDrop.Title = "Сгорание"
    Me.itmDrop.VisibleIndex = 6
    Me.itmDrop.Width = 60
    Me.itmDrop.Initialize("itmDrop", GetType(Double))
    '
    'cellColumnManagerRow1Column111
    '
    Me.cellColumnManagerRow1Column111.Initialize("itmDrop")
    '
    'celldataRowTemplate1Column111
    '
    Me.celldataRowTemplate1Column111.Initialize("itmDrop")
    '
    'cellSummaryRow1Column12
    '
    Me.cellSummaryRow1Column12.StatFunction = Xceed.Grid.StatFunction.Sum
    Me.cellSummaryRow1Column12.Initialize("itmDrop")
    '
    'frmCardsIO
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1120, 664)
    Me.Controls.Add(Me.grdItems)
    Me.Controls.Add(Me.toolPrimary)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.Name = "frmCardsIO"
    Me.Padding = New System.Windows.Forms.Padding(3)
    Me.Text = "Бонусный счет"
    Me.toolPrimary.ResumeLayout(False)
    Me.toolPrimary.PerformLayout()
    CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
  Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents grdItems As Xceed.Grid.GridControl
  Friend WithEvents itmID As Xceed.Grid.Column
  Friend WithEvents itmDate As Xceed.Grid.Column
  Friend WithEvents itmActivate As Xceed.Grid.Column
  Friend WithEvents itmIn As Xceed.Grid.Column
  Friend WithEvents itmOut As Xceed.Grid.Column
  Friend WithEvents itmDesc As Xceed.Grid.Column
  Friend WithEvents itmDev As Xceed.Grid.Column
  Friend WithEvents itmAuthor As Xceed.Grid.Column
  Friend WithEvents itmMan As Xceed.Grid.Column
  Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
  Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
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
  Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
  Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
  Friend WithEvents cellSummaryRow1itmID As Xceed.Grid.SummaryCell
  Friend WithEvents cellSummaryRow1itmDate As Xceed.Grid.SummaryCell
  Friend WithEvents cellSummaryRow1itmActivate As Xceed.Grid.SummaryCell
  Friend WithEvents cellSummaryRow1itmIn As Xceed.Grid.SummaryCell
  Friend WithEvents cellSummaryRow1itmOut As Xceed.Grid.SummaryCell
  Friend WithEvents cellSummaryRow1itmDesc As Xceed.Grid.SummaryCell
  Friend WithEvents cellSummaryRow1itmDev As Xceed.Grid.SummaryCell
  Friend WithEvents cellSummaryRow1itmAuthor As Xceed.Grid.SummaryCell
  Friend WithEvents cellSummaryRow1itmMan As Xceed.Grid.SummaryCell
  Friend WithEvents itmBalance As Xceed.Grid.Column
  Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
  Friend WithEvents cellSummaryRow1Column1 As Xceed.Grid.SummaryCell
  Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents itmActive As Xceed.Grid.Column
  Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
  Friend WithEvents cellSummaryRow1Column11 As Xceed.Grid.SummaryCell
  Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents chkActive As System.Windows.Forms.ToolStripButton
  Friend WithEvents itmDrop As Xceed.Grid.Column
  Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
  Friend WithEvents cellSummaryRow1Column12 As Xceed.Grid.SummaryCell
  Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
End Class
