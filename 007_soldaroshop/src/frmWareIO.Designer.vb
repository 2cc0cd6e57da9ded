<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWareIO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWareIO))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.whNumber = New Xceed.Grid.Column()
        Me.whDate = New Xceed.Grid.Column()
        Me.whID = New Xceed.Grid.Column()
        Me.itmIN = New Xceed.Grid.Column()
        Me.itmOUT = New Xceed.Grid.Column()
        Me.ordName = New Xceed.Grid.Column()
        Me.ordID = New Xceed.Grid.Column()
        Me.ordDate = New Xceed.Grid.Column()
        Me.itmBalance = New Xceed.Grid.Column()
        Me.whAuthor = New Xceed.Grid.Column()
        Me.ordAuthor = New Xceed.Grid.Column()
        Me.itmComment = New Xceed.Grid.Column()
        Me.itmDev = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column21 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column22 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column23 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column24 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column25 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column26 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column27 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column21 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column22 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column23 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column24 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column25 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column26 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column27 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ColumnManagerRow1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1121, 25)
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
        'btnRefresh
        '
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"),System.Drawing.Image)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(81, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.whNumber)
        Me.grdItems.Columns.Add(Me.whDate)
        Me.grdItems.Columns.Add(Me.whID)
        Me.grdItems.Columns.Add(Me.itmIN)
        Me.grdItems.Columns.Add(Me.itmOUT)
        Me.grdItems.Columns.Add(Me.ordName)
        Me.grdItems.Columns.Add(Me.ordID)
        Me.grdItems.Columns.Add(Me.ordDate)
        Me.grdItems.Columns.Add(Me.itmBalance)
        Me.grdItems.Columns.Add(Me.whAuthor)
        Me.grdItems.Columns.Add(Me.ordAuthor)
        Me.grdItems.Columns.Add(Me.itmComment)
        Me.grdItems.Columns.Add(Me.itmDev)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(3, 28)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = true
        Me.grdItems.RowSelectorPane.Visible = false
        Me.grdItems.Size = New System.Drawing.Size(1121, 688)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'whNumber
        '
        Me.whNumber.Title = "Документ склада"
        Me.whNumber.VisibleIndex = 0
        Me.whNumber.Width = 160
        Me.whNumber.Initialize("whNumber", GetType(String))
        '
        'whDate
        '
        Me.whDate.FormatSpecifier = "g"
        Me.whDate.Title = "Дата"
        Me.whDate.VisibleIndex = 2
        Me.whDate.Width = 84
        Me.whDate.Initialize("whDate", GetType(Date))
        '
        'whID
        '
        Me.whID.Title = "Номер"
        Me.whID.VisibleIndex = 1
        Me.whID.Width = 74
        Me.whID.Initialize("whID", GetType(Integer))
        '
        'itmIN
        '
        Me.itmIN.FormatSpecifier = "n"
        Me.itmIN.Title = "Приход"
        Me.itmIN.VisibleIndex = 5
        Me.itmIN.Width = 59
        Me.itmIN.Initialize("itmIN", GetType(Double))
        '
        'itmOUT
        '
        Me.itmOUT.FormatSpecifier = "n"
        Me.itmOUT.Title = "Расход"
        Me.itmOUT.VisibleIndex = 6
        Me.itmOUT.Width = 56
        Me.itmOUT.Initialize("itmOUT", GetType(Double))
        '
        'ordName
        '
        Me.ordName.Title = "Вид реализации"
        Me.ordName.VisibleIndex = 9
        Me.ordName.Width = 124
        Me.ordName.Initialize("ordName", GetType(String))
        '
        'ordID
        '
        Me.ordID.Title = "Номер"
        Me.ordID.VisibleIndex = 10
        Me.ordID.Width = 65
        Me.ordID.Initialize("ordID", GetType(Integer))
        '
        'ordDate
        '
        Me.ordDate.FormatSpecifier = "d"
        Me.ordDate.Title = "Дата"
        Me.ordDate.VisibleIndex = 11
        Me.ordDate.Initialize("ordDate", GetType(Date))
        '
        'itmBalance
        '
        Me.itmBalance.FormatSpecifier = "n"
        Me.itmBalance.Title = "Остаток"
        Me.itmBalance.VisibleIndex = 8
        Me.itmBalance.Initialize("itmBalance", GetType(Double))
        '
        'whAuthor
        '
        Me.whAuthor.Title = "Автор"
        Me.whAuthor.VisibleIndex = 3
        Me.whAuthor.Width = 115
        Me.whAuthor.Initialize("whAuthor", GetType(String))
        '
        'ordAuthor
        '
        Me.ordAuthor.Title = "Автор"
        Me.ordAuthor.VisibleIndex = 12
        Me.ordAuthor.Width = 108
        Me.ordAuthor.Initialize("ordAuthor", GetType(String))
        '
        'itmComment
        '
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 7
        Me.itmComment.Width = 308
        Me.itmComment.Initialize("itmComment", GetType(String))
        '
        'itmDev
        '
        Me.itmDev.Title = "Отдел"
        Me.itmDev.VisibleIndex = 4
        Me.itmDev.Initialize("itmDev", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column21)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column22)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column23)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column24)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column25)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column26)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column27)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("whNumber")
        '
        'celldataRowTemplate1Column2
        '
        Me.celldataRowTemplate1Column2.Initialize("whDate")
        '
        'celldataRowTemplate1Column21
        '
        Me.celldataRowTemplate1Column21.Initialize("whID")
        '
        'celldataRowTemplate1Column22
        '
        Me.celldataRowTemplate1Column22.Initialize("itmIN")
        '
        'celldataRowTemplate1Column23
        '
        Me.celldataRowTemplate1Column23.Initialize("itmOUT")
        '
        'celldataRowTemplate1Column24
        '
        Me.celldataRowTemplate1Column24.Initialize("ordName")
        '
        'celldataRowTemplate1Column25
        '
        Me.celldataRowTemplate1Column25.Initialize("ordID")
        '
        'celldataRowTemplate1Column26
        '
        Me.celldataRowTemplate1Column26.Initialize("ordDate")
        '
        'celldataRowTemplate1Column27
        '
        Me.celldataRowTemplate1Column27.Initialize("itmBalance")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("whAuthor")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("ordAuthor")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmComment")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmDev")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column21)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column22)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column23)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column24)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column25)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column26)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column27)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("whNumber")
        '
        'cellColumnManagerRow1Column2
        '
        Me.cellColumnManagerRow1Column2.Initialize("whDate")
        '
        'cellColumnManagerRow1Column21
        '
        Me.cellColumnManagerRow1Column21.Initialize("whID")
        '
        'cellColumnManagerRow1Column22
        '
        Me.cellColumnManagerRow1Column22.Initialize("itmIN")
        '
        'cellColumnManagerRow1Column23
        '
        Me.cellColumnManagerRow1Column23.Initialize("itmOUT")
        '
        'cellColumnManagerRow1Column24
        '
        Me.cellColumnManagerRow1Column24.Initialize("ordName")
        '
        'cellColumnManagerRow1Column25
        '
        Me.cellColumnManagerRow1Column25.Initialize("ordID")
        '
        'cellColumnManagerRow1Column26
        '
        Me.cellColumnManagerRow1Column26.Initialize("ordDate")
        '
        'cellColumnManagerRow1Column27
        '
        Me.cellColumnManagerRow1Column27.Initialize("itmBalance")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("whAuthor")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("ordAuthor")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmComment")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmDev")
        '
        'frmWareIO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1127, 719)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmWareIO"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Движения запчасти"
        Me.toolPrimary.ResumeLayout(false)
        Me.toolPrimary.PerformLayout
        CType(Me.grdItems,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dataRowTemplate1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ColumnManagerRow1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents whNumber As Xceed.Grid.Column
    Friend WithEvents whDate As Xceed.Grid.Column
    Friend WithEvents whID As Xceed.Grid.Column
    Friend WithEvents itmIN As Xceed.Grid.Column
    Friend WithEvents itmOUT As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column21 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column22 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column23 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column21 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column22 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column23 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ordName As Xceed.Grid.Column
    Friend WithEvents ordID As Xceed.Grid.Column
    Friend WithEvents ordDate As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column24 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column25 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column26 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column24 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column25 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column26 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmBalance As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column27 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column27 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents whAuthor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ordAuthor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmDev As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
End Class
