<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWareJournalTradeIn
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWareJournalTradeIn))
        toolPrimary = New ToolStrip()
        btnClose = New ToolStripButton()
        ToolStripSeparator1 = New ToolStripSeparator()
        btnRefresh = New ToolStripButton()
        grdItems = New Xceed.Grid.GridControl()
        itmID = New Xceed.Grid.Column()
        itmDate = New Xceed.Grid.Column()
        itmClient = New Xceed.Grid.Column()
        itmSum = New Xceed.Grid.Column()
        itmCompleted = New Xceed.Grid.Column()
        itmComment = New Xceed.Grid.Column()
        itmAuthor = New Xceed.Grid.Column()
        itmTiaID = New Xceed.Grid.Column()
        dataRowTemplate1 = New Xceed.Grid.DataRow()
        celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        SummaryRow1 = New Xceed.Grid.SummaryRow()
        cellSummaryRow1itmID = New Xceed.Grid.SummaryCell()
        cellSummaryRow1itmDate = New Xceed.Grid.SummaryCell()
        cellSummaryRow1itmClient = New Xceed.Grid.SummaryCell()
        cellSummaryRow1itmSum = New Xceed.Grid.SummaryCell()
        cellSummaryRow1itmCompleted = New Xceed.Grid.SummaryCell()
        cellSummaryRow1itmComment = New Xceed.Grid.SummaryCell()
        cellSummaryRow1itmAuthor = New Xceed.Grid.SummaryCell()
        cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell()
        GroupByRow1 = New Xceed.Grid.GroupByRow()
        ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        itmWH = New Xceed.Grid.Column()
        cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
        celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
        cellSummaryRow1Column11 = New Xceed.Grid.SummaryCell()
        toolPrimary.SuspendLayout()
        CType(grdItems, ComponentModel.ISupportInitialize).BeginInit()
        CType(dataRowTemplate1, ComponentModel.ISupportInitialize).BeginInit()
        CType(SummaryRow1, ComponentModel.ISupportInitialize).BeginInit()
        CType(ColumnManagerRow1, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' toolPrimary
        ' 
        toolPrimary.Items.AddRange(New ToolStripItem() {btnClose, ToolStripSeparator1, btnRefresh})
        toolPrimary.Location = New Point(3, 3)
        toolPrimary.Name = "toolPrimary"
        toolPrimary.Size = New Size(1272, 25)
        toolPrimary.TabIndex = 0
        toolPrimary.Text = "ToolStrip1"
        ' 
        ' btnClose
        ' 
        btnClose.Name = "btnClose"
        btnClose.Size = New Size(57, 22)
        btnClose.Text = "Закрыть"
        ' 
        ' ToolStripSeparator1
        ' 
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New Size(6, 25)
        ' 
        ' btnRefresh
        ' 
        btnRefresh.DisplayStyle = ToolStripItemDisplayStyle.Image
        btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), Image)
        btnRefresh.Name = "btnRefresh"
        btnRefresh.Size = New Size(23, 22)
        btnRefresh.Text = "Обновить"
        ' 
        ' grdItems
        ' 
        grdItems.BorderStyle = BorderStyle.None
        grdItems.Columns.Add(itmID)
        grdItems.Columns.Add(itmDate)
        grdItems.Columns.Add(itmClient)
        grdItems.Columns.Add(itmSum)
        grdItems.Columns.Add(itmCompleted)
        grdItems.Columns.Add(itmComment)
        grdItems.Columns.Add(itmAuthor)
        grdItems.Columns.Add(itmTiaID)
        grdItems.Columns.Add(itmWH)
        grdItems.DataRowTemplate = dataRowTemplate1
        grdItems.Dock = DockStyle.Fill
        grdItems.FixedFooterRows.Add(SummaryRow1)
        grdItems.FixedHeaderRows.Add(GroupByRow1)
        grdItems.FixedHeaderRows.Add(ColumnManagerRow1)
        grdItems.GridLineColor = Color.LightGray
        grdItems.HideSelection = True
        grdItems.Location = New Point(3, 28)
        grdItems.Name = "grdItems"
        grdItems.ReadOnly = True
        grdItems.RowSelectorPane.Visible = False
        grdItems.Size = New Size(1272, 419)
        grdItems.TabIndex = 1
        grdItems.Trimming = StringTrimming.EllipsisCharacter
        ' 
        ' itmID
        ' 
        itmID.Title = "Рег. №"
        itmID.VisibleIndex = 0
        itmID.Width = 55
        itmID.Initialize("itmID", GetType(Integer))
        ' 
        ' itmDate
        ' 
        itmDate.Title = "Дата"
        itmDate.VisibleIndex = 2
        itmDate.Width = 93
        itmDate.Initialize("itmDate", GetType(DateTime))
        ' 
        ' itmClient
        ' 
        itmClient.Title = "Продавец"
        itmClient.VisibleIndex = 6
        itmClient.Width = 293
        itmClient.Initialize("itmClient", GetType(String))
        ' 
        ' itmSum
        ' 
        itmSum.FormatSpecifier = "n"
        itmSum.Title = "Сумма"
        itmSum.VisibleIndex = 4
        itmSum.Width = 89
        itmSum.Initialize("itmSum", GetType(Double))
        ' 
        ' itmCompleted
        ' 
        itmCompleted.Title = "Проведен"
        itmCompleted.VisibleIndex = 3
        itmCompleted.Initialize("itmCompleted", GetType(DateTime))
        ' 
        ' itmComment
        ' 
        itmComment.Title = "Комментарий"
        itmComment.VisibleIndex = 7
        itmComment.Width = 266
        itmComment.Initialize("itmComment", GetType(String))
        ' 
        ' itmAuthor
        ' 
        itmAuthor.Title = "Автор"
        itmAuthor.VisibleIndex = 8
        itmAuthor.Initialize("itmAuthor", GetType(String))
        ' 
        ' itmTiaID
        ' 
        itmTiaID.Title = "Рег. № автомобиля"
        itmTiaID.VisibleIndex = 5
        itmTiaID.Width = 61
        itmTiaID.Initialize("itmTiaID", GetType(Integer))
        ' 
        ' dataRowTemplate1
        ' 
        CType(dataRowTemplate1, Xceed.Grid.CellRow).Cells.Add(celldataRowTemplate1Column1)
        CType(dataRowTemplate1, Xceed.Grid.CellRow).Cells.Add(celldataRowTemplate1Column11)
        CType(dataRowTemplate1, Xceed.Grid.CellRow).Cells.Add(celldataRowTemplate1Column12)
        CType(dataRowTemplate1, Xceed.Grid.CellRow).Cells.Add(celldataRowTemplate1Column13)
        CType(dataRowTemplate1, Xceed.Grid.CellRow).Cells.Add(celldataRowTemplate1Column14)
        CType(dataRowTemplate1, Xceed.Grid.CellRow).Cells.Add(celldataRowTemplate1Column15)
        CType(dataRowTemplate1, Xceed.Grid.CellRow).Cells.Add(celldataRowTemplate1Column16)
        CType(dataRowTemplate1, Xceed.Grid.CellRow).Cells.Add(celldataRowTemplate1Column17)
        CType(dataRowTemplate1, Xceed.Grid.CellRow).Cells.Add(celldataRowTemplate1Column18)
        CType(dataRowTemplate1, Xceed.Grid.Row).MinHeight = 21
        CType(dataRowTemplate1, Xceed.Grid.GridElement).VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        ' 
        ' celldataRowTemplate1Column1
        ' 
        celldataRowTemplate1Column1.Initialize("itmID")
        ' 
        ' celldataRowTemplate1Column11
        ' 
        celldataRowTemplate1Column11.Initialize("itmDate")
        ' 
        ' celldataRowTemplate1Column12
        ' 
        celldataRowTemplate1Column12.Initialize("itmClient")
        ' 
        ' celldataRowTemplate1Column13
        ' 
        celldataRowTemplate1Column13.Initialize("itmSum")
        ' 
        ' celldataRowTemplate1Column14
        ' 
        celldataRowTemplate1Column14.Initialize("itmCompleted")
        ' 
        ' celldataRowTemplate1Column15
        ' 
        celldataRowTemplate1Column15.Initialize("itmComment")
        ' 
        ' celldataRowTemplate1Column16
        ' 
        celldataRowTemplate1Column16.Initialize("itmAuthor")
        ' 
        ' celldataRowTemplate1Column17
        ' 
        celldataRowTemplate1Column17.Initialize("itmTiaID")
        ' 
        ' SummaryRow1
        ' 
        CType(SummaryRow1, Xceed.Grid.Row).CanBeCurrent = False
        CType(SummaryRow1, Xceed.Grid.CellRow).Cells.Add(cellSummaryRow1itmID)
        CType(SummaryRow1, Xceed.Grid.CellRow).Cells.Add(cellSummaryRow1itmDate)
        CType(SummaryRow1, Xceed.Grid.CellRow).Cells.Add(cellSummaryRow1itmClient)
        CType(SummaryRow1, Xceed.Grid.CellRow).Cells.Add(cellSummaryRow1itmSum)
        CType(SummaryRow1, Xceed.Grid.CellRow).Cells.Add(cellSummaryRow1itmCompleted)
        CType(SummaryRow1, Xceed.Grid.CellRow).Cells.Add(cellSummaryRow1itmComment)
        CType(SummaryRow1, Xceed.Grid.CellRow).Cells.Add(cellSummaryRow1itmAuthor)
        CType(SummaryRow1, Xceed.Grid.CellRow).Cells.Add(cellSummaryRow1Column1)
        CType(SummaryRow1, Xceed.Grid.CellRow).Cells.Add(cellSummaryRow1Column11)
        CType(SummaryRow1, Xceed.Grid.Row).MinHeight = 21
        CType(SummaryRow1, Xceed.Grid.GridElement).VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        ' 
        ' cellSummaryRow1itmID
        ' 
        cellSummaryRow1itmID.Initialize("itmID")
        ' 
        ' cellSummaryRow1itmDate
        ' 
        cellSummaryRow1itmDate.Initialize("itmDate")
        ' 
        ' cellSummaryRow1itmClient
        ' 
        cellSummaryRow1itmClient.Initialize("itmClient")
        ' 
        ' cellSummaryRow1itmSum
        ' 
        cellSummaryRow1itmSum.StatFunction = Xceed.Grid.StatFunction.Sum
        cellSummaryRow1itmSum.Initialize("itmSum")
        ' 
        ' cellSummaryRow1itmCompleted
        ' 
        cellSummaryRow1itmCompleted.Initialize("itmCompleted")
        ' 
        ' cellSummaryRow1itmComment
        ' 
        cellSummaryRow1itmComment.Initialize("itmComment")
        ' 
        ' cellSummaryRow1itmAuthor
        ' 
        cellSummaryRow1itmAuthor.Initialize("itmAuthor")
        ' 
        ' cellSummaryRow1Column1
        ' 
        cellSummaryRow1Column1.Initialize("itmTiaID")
        ' 
        ' GroupByRow1
        ' 
        GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        ' 
        ' ColumnManagerRow1
        ' 
        CType(ColumnManagerRow1, Xceed.Grid.CellRow).Cells.Add(cellColumnManagerRow1Column1)
        CType(ColumnManagerRow1, Xceed.Grid.CellRow).Cells.Add(cellColumnManagerRow1Column11)
        CType(ColumnManagerRow1, Xceed.Grid.CellRow).Cells.Add(cellColumnManagerRow1Column12)
        CType(ColumnManagerRow1, Xceed.Grid.CellRow).Cells.Add(cellColumnManagerRow1Column13)
        CType(ColumnManagerRow1, Xceed.Grid.CellRow).Cells.Add(cellColumnManagerRow1Column14)
        CType(ColumnManagerRow1, Xceed.Grid.CellRow).Cells.Add(cellColumnManagerRow1Column15)
        CType(ColumnManagerRow1, Xceed.Grid.CellRow).Cells.Add(cellColumnManagerRow1Column16)
        CType(ColumnManagerRow1, Xceed.Grid.CellRow).Cells.Add(cellColumnManagerRow1Column17)
        CType(ColumnManagerRow1, Xceed.Grid.CellRow).Cells.Add(cellColumnManagerRow1Column18)
        ' 
        ' cellColumnManagerRow1Column1
        ' 
        cellColumnManagerRow1Column1.Initialize("itmID")
        ' 
        ' cellColumnManagerRow1Column11
        ' 
        cellColumnManagerRow1Column11.Initialize("itmDate")
        ' 
        ' cellColumnManagerRow1Column12
        ' 
        cellColumnManagerRow1Column12.Initialize("itmClient")
        ' 
        ' cellColumnManagerRow1Column13
        ' 
        cellColumnManagerRow1Column13.Initialize("itmSum")
        ' 
        ' cellColumnManagerRow1Column14
        ' 
        cellColumnManagerRow1Column14.Initialize("itmCompleted")
        ' 
        ' cellColumnManagerRow1Column15
        ' 
        cellColumnManagerRow1Column15.Initialize("itmComment")
        ' 
        ' cellColumnManagerRow1Column16
        ' 
        cellColumnManagerRow1Column16.Initialize("itmAuthor")
        ' 
        ' cellColumnManagerRow1Column17
        ' 
        cellColumnManagerRow1Column17.Initialize("itmTiaID")
        ' 
        ' itmWH
        ' 
        itmWH.Title = "Подразделение"
        itmWH.VisibleIndex = 1
        itmWH.Initialize("itmWH", GetType(String))
        ' 
        ' cellColumnManagerRow1Column18
        ' 
        cellColumnManagerRow1Column18.Initialize("itmWH")
        ' 
        ' celldataRowTemplate1Column18
        ' 
        celldataRowTemplate1Column18.Initialize("itmWH")
        ' 
        ' cellSummaryRow1Column11
        ' 
        cellSummaryRow1Column11.Initialize("itmWH")
        ' 
        ' frmWareJournalTradeIn
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1278, 450)
        Controls.Add(grdItems)
        Controls.Add(toolPrimary)
        Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(204))
        Name = "frmWareJournalTradeIn"
        Padding = New Padding(3)
        Text = "Журнал приходов Trade-In"
        toolPrimary.ResumeLayout(False)
        toolPrimary.PerformLayout()
        CType(grdItems, ComponentModel.ISupportInitialize).EndInit()
        CType(dataRowTemplate1, ComponentModel.ISupportInitialize).EndInit()
        CType(SummaryRow1, ComponentModel.ISupportInitialize).EndInit()
        CType(ColumnManagerRow1, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents toolPrimary As ToolStrip
    Friend WithEvents btnClose As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents itmClient As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmSum As Xceed.Grid.Column
    Friend WithEvents itmCompleted As Xceed.Grid.Column
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As ToolStripButton
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDate As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmClient As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmSum As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmCompleted As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmComment As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmAuthor As Xceed.Grid.SummaryCell
    Friend WithEvents itmTiaID As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmWH As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column11 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
End Class
