<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWareIOShops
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
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmOrder = New Xceed.Grid.Column()
        Me.itmWH = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmComment = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmOrder = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmWH = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1097, 25)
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
        Me.grdItems.Columns.Add(Me.itmOrder)
        Me.grdItems.Columns.Add(Me.itmWH)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmComment)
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
        Me.grdItems.Size = New System.Drawing.Size(1097, 703)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmOrder
        '
        Me.itmOrder.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmOrder.Title = "Тип движения"
        Me.itmOrder.VisibleIndex = 0
        Me.itmOrder.Width = 128
        Me.itmOrder.Initialize("itmOrder", GetType(String))
        '
        'itmWH
        '
        Me.itmWH.Title = "Номер"
        Me.itmWH.VisibleIndex = 3
        Me.itmWH.Width = 75
        Me.itmWH.Initialize("itmWH", GetType(Integer))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "g"
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 4
        Me.itmDate.Width = 81
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmType
        '
        Me.itmType.Title = "Вид"
        Me.itmType.VisibleIndex = 1
        Me.itmType.Width = 146
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmComment
        '
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 2
        Me.itmComment.Width = 208
        Me.itmComment.Initialize("itmComment", GetType(String))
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
        Me.celldataRowTemplate1Column1.Initialize("itmOrder")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmWH")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmDate")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmType")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmComment")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmOrder)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmWH)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDate)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmType)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmOrder
        '
        Me.cellSummaryRow1itmOrder.Initialize("itmOrder")
        '
        'cellSummaryRow1itmWH
        '
        Me.cellSummaryRow1itmWH.Initialize("itmWH")
        '
        'cellSummaryRow1itmDate
        '
        Me.cellSummaryRow1itmDate.Initialize("itmDate")
        '
        'cellSummaryRow1itmType
        '
        Me.cellSummaryRow1itmType.Initialize("itmType")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.Initialize("itmComment")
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
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmOrder")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmWH")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmType")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmComment")
        '
        'frmWareIOShops
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1103, 734)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmWareIOShops"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Движение товара по складам"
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
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmOrder As Xceed.Grid.Column
    Friend WithEvents itmWH As Xceed.Grid.Column
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmOrder As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmWH As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDate As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmType As Xceed.Grid.SummaryCell
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
End Class
