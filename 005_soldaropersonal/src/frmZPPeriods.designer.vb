<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmZPPeriods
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
        Me.toolPrimary = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.grdItems = New Xceed.Grid.GridControl
        Me.itmYear = New Xceed.Grid.Column
        Me.itmMonth = New Xceed.Grid.Column
        Me.itmSummIn = New Xceed.Grid.Column
        Me.itmSummOut = New Xceed.Grid.Column
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell
        Me.grdDetails = New Xceed.Grid.DetailGrid
        Me.itmPoint = New Xceed.Grid.Column
        Me.itmIn = New Xceed.Grid.Column
        Me.itmOut = New Xceed.Grid.Column
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell
        Me.grdDevision = New Xceed.Grid.DetailGrid
        Me.itmDevision = New Xceed.Grid.Column
        Me.itmManIn = New Xceed.Grid.Column
        Me.itmManOut = New Xceed.Grid.Column
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate3Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate3Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate3Column12 = New Xceed.Grid.DataCell
        Me.grdManagers = New Xceed.Grid.DetailGrid
        Me.itmManager = New Xceed.Grid.Column
        Me.itmMngIn = New Xceed.Grid.Column
        Me.itmMngOut = New Xceed.Grid.Column
        Me.itmDolgn = New Xceed.Grid.Column
        Me.dataRowTemplate4 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate4Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate4Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate4Column12 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate4Column13 = New Xceed.Grid.DataCell
        Me.detailGridTemplate1 = New Xceed.Grid.DetailGrid
        Me.itmFound = New Xceed.Grid.Column
        Me.itmFndIn = New Xceed.Grid.Column
        Me.itmFndOut = New Xceed.Grid.Column
        Me.dataRowTemplate5 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate5Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate5Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate5Column12 = New Xceed.Grid.DataCell
        Me.ColumnManagerRow5 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow5Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow5Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow5Column12 = New Xceed.Grid.ColumnManagerCell
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow4Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow4Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow4Column12 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow4Column13 = New Xceed.Grid.ColumnManagerCell
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow3Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow3Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow3Column12 = New Xceed.Grid.ColumnManagerCell
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDevision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdManagers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1120, 25)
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
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmYear)
        Me.grdItems.Columns.Add(Me.itmMonth)
        Me.grdItems.Columns.Add(Me.itmSummIn)
        Me.grdItems.Columns.Add(Me.itmSummOut)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.DetailGridTemplates.Add(Me.grdDetails)
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(3, 28)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1120, 693)
        Me.grdItems.TabIndex = 5
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmYear
        '
        Me.itmYear.HorizontalAlignment = CType(0, Xceed.Grid.HorizontalAlignment)
        Me.itmYear.Title = "Год"
        Me.itmYear.VisibleIndex = 0
        Me.itmYear.Width = 86
        Me.itmYear.Initialize("itmYear", GetType(Integer))
        '
        'itmMonth
        '
        Me.itmMonth.Title = "Месяц"
        Me.itmMonth.VisibleIndex = 1
        Me.itmMonth.Width = 130
        Me.itmMonth.Initialize("itmMonth", GetType(String))
        '
        'itmSummIn
        '
        Me.itmSummIn.FormatSpecifier = "n"
        Me.itmSummIn.Title = "Начислено"
        Me.itmSummIn.VisibleIndex = 2
        Me.itmSummIn.Width = 90
        Me.itmSummIn.Initialize("itmSummIn", GetType(Double))
        '
        'itmSummOut
        '
        Me.itmSummOut.FormatSpecifier = "n"
        Me.itmSummOut.Title = "Удержано"
        Me.itmSummOut.VisibleIndex = 3
        Me.itmSummOut.Width = 93
        Me.itmSummOut.Initialize("itmSummOut", GetType(Double))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmYear")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmMonth")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmSummIn")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmSummOut")
        '
        'grdDetails
        '
        Me.grdDetails.Collapsed = True
        Me.grdDetails.Columns.Add(Me.itmPoint)
        Me.grdDetails.Columns.Add(Me.itmIn)
        Me.grdDetails.Columns.Add(Me.itmOut)
        Me.grdDetails.DataRowTemplate = Me.dataRowTemplate2
        Me.grdDetails.DetailGridTemplates.Add(Me.grdDevision)
        Me.grdDetails.HeaderRows.Add(Me.ColumnManagerRow2)
        '
        'itmPoint
        '
        Me.itmPoint.Title = "Точка"
        Me.itmPoint.VisibleIndex = 0
        Me.itmPoint.Width = 178
        Me.itmPoint.Initialize("itmPoint", GetType(String))
        '
        'itmIn
        '
        Me.itmIn.FormatSpecifier = "n"
        Me.itmIn.Title = "Приход"
        Me.itmIn.VisibleIndex = 1
        Me.itmIn.Initialize("itmIn", GetType(Double))
        '
        'itmOut
        '
        Me.itmOut.FormatSpecifier = "n"
        Me.itmOut.Title = "Расход"
        Me.itmOut.VisibleIndex = 2
        Me.itmOut.Initialize("itmOut", GetType(Double))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("itmPoint")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("itmIn")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("itmOut")
        '
        'grdDevision
        '
        Me.grdDevision.Collapsed = True
        Me.grdDevision.Columns.Add(Me.itmDevision)
        Me.grdDevision.Columns.Add(Me.itmManIn)
        Me.grdDevision.Columns.Add(Me.itmManOut)
        Me.grdDevision.DataRowTemplate = Me.dataRowTemplate3
        Me.grdDevision.DetailGridTemplates.Add(Me.grdManagers)
        Me.grdDevision.HeaderRows.Add(Me.ColumnManagerRow3)
        '
        'itmDevision
        '
        Me.itmDevision.Title = "Отдел"
        Me.itmDevision.VisibleIndex = 0
        Me.itmDevision.Width = 135
        Me.itmDevision.Initialize("itmDevision", GetType(String))
        '
        'itmManIn
        '
        Me.itmManIn.FormatSpecifier = "n"
        Me.itmManIn.Title = "Начислено"
        Me.itmManIn.VisibleIndex = 1
        Me.itmManIn.Initialize("itmManIn", GetType(Double))
        '
        'itmManOut
        '
        Me.itmManOut.FormatSpecifier = "n"
        Me.itmManOut.Title = "Удержано"
        Me.itmManOut.VisibleIndex = 2
        Me.itmManOut.Initialize("itmManOut", GetType(Double))
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column1)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column11)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column12)
        Me.dataRowTemplate3.MinHeight = 21
        Me.dataRowTemplate3.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate3Column1
        '
        Me.celldataRowTemplate3Column1.Initialize("itmDevision")
        '
        'celldataRowTemplate3Column11
        '
        Me.celldataRowTemplate3Column11.Initialize("itmManIn")
        '
        'celldataRowTemplate3Column12
        '
        Me.celldataRowTemplate3Column12.Initialize("itmManOut")
        '
        'grdManagers
        '
        Me.grdManagers.Collapsed = True
        Me.grdManagers.Columns.Add(Me.itmManager)
        Me.grdManagers.Columns.Add(Me.itmMngIn)
        Me.grdManagers.Columns.Add(Me.itmMngOut)
        Me.grdManagers.Columns.Add(Me.itmDolgn)
        Me.grdManagers.DataRowTemplate = Me.dataRowTemplate4
        Me.grdManagers.DetailGridTemplates.Add(Me.detailGridTemplate1)
        Me.grdManagers.HeaderRows.Add(Me.ColumnManagerRow4)
        '
        'itmManager
        '
        Me.itmManager.Title = "Сотрудник"
        Me.itmManager.VisibleIndex = 0
        Me.itmManager.Width = 187
        Me.itmManager.Initialize("itmManager", GetType(String))
        '
        'itmMngIn
        '
        Me.itmMngIn.FormatSpecifier = "n"
        Me.itmMngIn.Title = "Начислено"
        Me.itmMngIn.VisibleIndex = 3
        Me.itmMngIn.Initialize("itmMngIn", GetType(Double))
        '
        'itmMngOut
        '
        Me.itmMngOut.Title = "Удержано"
        Me.itmMngOut.VisibleIndex = 2
        Me.itmMngOut.Initialize("itmMngOut", GetType(Double))
        '
        'itmDolgn
        '
        Me.itmDolgn.Title = "Должность"
        Me.itmDolgn.VisibleIndex = 1
        Me.itmDolgn.Width = 174
        Me.itmDolgn.Initialize("itmDolgn", GetType(String))
        '
        'dataRowTemplate4
        '
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column1)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column11)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column12)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column13)
        Me.dataRowTemplate4.MinHeight = 21
        Me.dataRowTemplate4.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate4Column1
        '
        Me.celldataRowTemplate4Column1.Initialize("itmManager")
        '
        'celldataRowTemplate4Column11
        '
        Me.celldataRowTemplate4Column11.Initialize("itmMngIn")
        '
        'celldataRowTemplate4Column12
        '
        Me.celldataRowTemplate4Column12.Initialize("itmMngOut")
        '
        'celldataRowTemplate4Column13
        '
        Me.celldataRowTemplate4Column13.Initialize("itmDolgn")
        '
        'detailGridTemplate1
        '
        Me.detailGridTemplate1.Collapsed = True
        Me.detailGridTemplate1.Columns.Add(Me.itmFound)
        Me.detailGridTemplate1.Columns.Add(Me.itmFndIn)
        Me.detailGridTemplate1.Columns.Add(Me.itmFndOut)
        Me.detailGridTemplate1.DataRowTemplate = Me.dataRowTemplate5
        Me.detailGridTemplate1.HeaderRows.Add(Me.ColumnManagerRow5)
        '
        'itmFound
        '
        Me.itmFound.Title = "Статья"
        Me.itmFound.VisibleIndex = 0
        Me.itmFound.Width = 155
        Me.itmFound.Initialize("itmFound", GetType(String))
        '
        'itmFndIn
        '
        Me.itmFndIn.FormatSpecifier = "n"
        Me.itmFndIn.Title = "Начислено"
        Me.itmFndIn.VisibleIndex = 1
        Me.itmFndIn.Initialize("itmFndIn", GetType(Double))
        '
        'itmFndOut
        '
        Me.itmFndOut.FormatSpecifier = "n"
        Me.itmFndOut.Title = "Удержано"
        Me.itmFndOut.VisibleIndex = 2
        Me.itmFndOut.Initialize("itmFndOut", GetType(Double))
        '
        'dataRowTemplate5
        '
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column1)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column11)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column12)
        Me.dataRowTemplate5.MinHeight = 21
        Me.dataRowTemplate5.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate5Column1
        '
        Me.celldataRowTemplate5Column1.Initialize("itmFound")
        '
        'celldataRowTemplate5Column11
        '
        Me.celldataRowTemplate5Column11.Initialize("itmFndIn")
        '
        'celldataRowTemplate5Column12
        '
        Me.celldataRowTemplate5Column12.Initialize("itmFndOut")
        '
        'ColumnManagerRow5
        '
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column1)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column11)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column12)
        '
        'cellColumnManagerRow5Column1
        '
        Me.cellColumnManagerRow5Column1.Initialize("itmFound")
        '
        'cellColumnManagerRow5Column11
        '
        Me.cellColumnManagerRow5Column11.Initialize("itmFndIn")
        '
        'cellColumnManagerRow5Column12
        '
        Me.cellColumnManagerRow5Column12.Initialize("itmFndOut")
        '
        'ColumnManagerRow4
        '
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column1)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column11)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column12)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column13)
        '
        'cellColumnManagerRow4Column1
        '
        Me.cellColumnManagerRow4Column1.Initialize("itmManager")
        '
        'cellColumnManagerRow4Column11
        '
        Me.cellColumnManagerRow4Column11.Initialize("itmMngIn")
        '
        'cellColumnManagerRow4Column12
        '
        Me.cellColumnManagerRow4Column12.Initialize("itmMngOut")
        '
        'cellColumnManagerRow4Column13
        '
        Me.cellColumnManagerRow4Column13.Initialize("itmDolgn")
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column1)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column11)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column12)
        '
        'cellColumnManagerRow3Column1
        '
        Me.cellColumnManagerRow3Column1.Initialize("itmDevision")
        '
        'cellColumnManagerRow3Column11
        '
        Me.cellColumnManagerRow3Column11.Initialize("itmManIn")
        '
        'cellColumnManagerRow3Column12
        '
        Me.cellColumnManagerRow3Column12.Initialize("itmManOut")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column12)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("itmPoint")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("itmIn")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("itmOut")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        Me.GroupByRow1.Visible = False
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmYear")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmMonth")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmSummIn")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmSummOut")
        '
        'frmZPPeriods
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1126, 724)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmZPPeriods"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Журнал начислений"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDevision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdManagers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmYear As Xceed.Grid.Column
    Friend WithEvents itmMonth As Xceed.Grid.Column
    Friend WithEvents itmSummIn As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents grdDetails As Xceed.Grid.DetailGrid
    Friend WithEvents itmPoint As Xceed.Grid.Column
    Friend WithEvents itmIn As Xceed.Grid.Column
    Friend WithEvents itmOut As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmSummOut As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents grdDevision As Xceed.Grid.DetailGrid
    Friend WithEvents itmDevision As Xceed.Grid.Column
    Friend WithEvents itmManIn As Xceed.Grid.Column
    Friend WithEvents itmManOut As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate3Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column12 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow3Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents grdManagers As Xceed.Grid.DetailGrid
    Friend WithEvents itmManager As Xceed.Grid.Column
    Friend WithEvents itmMngIn As Xceed.Grid.Column
    Friend WithEvents itmMngOut As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate4 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate4Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column12 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow4 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow4Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents detailGridTemplate1 As Xceed.Grid.DetailGrid
    Friend WithEvents itmFound As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate5 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate5Column1 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow5 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow5Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmFndIn As Xceed.Grid.Column
    Friend WithEvents itmFndOut As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate5Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate5Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow5Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow5Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmDolgn As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate4Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow4Column13 As Xceed.Grid.ColumnManagerCell
End Class
