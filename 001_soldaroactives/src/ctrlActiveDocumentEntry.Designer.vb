<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlActiveDocumentEntry
    Inherits System.Windows.Forms.UserControl

    'UserControl requires a Dispose override to clean up its component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents mnuAdd As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnBrowse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmCount As Xceed.Grid.Column
    Friend WithEvents itmPrice As Xceed.Grid.Column
    Friend WithEvents itmSum As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlActiveDocumentEntry))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.mnuAdd = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnBrowse = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmCount = New Xceed.Grid.Column()
        Me.itmPrice = New Xceed.Grid.Column()
        Me.itmSum = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdd, Me.btnDelete, Me.ToolStripSeparator2, Me.btnRefresh})
        Me.toolPrimary.Location = New System.Drawing.Point(0, 0)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1162, 25)
        Me.toolPrimary.TabIndex = 0
        Me.toolPrimary.Text = "ToolStrip1"
        '
        'mnuAdd
        '
        Me.mnuAdd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnBrowse, Me.ToolStripSeparator1})
        Me.mnuAdd.Image = CType(resources.GetObject("mnuAdd.Image"), System.Drawing.Image)
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(88, 22)
        Me.mnuAdd.Text = "Добавить"
        '
        'btnBrowse
        '
        Me.btnBrowse.Image = CType(resources.GetObject("btnBrowse.Image"), System.Drawing.Image)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(180, 22)
        Me.btnBrowse.Text = "Из каталога"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(177, 6)
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmPrice)
        Me.grdItems.Columns.Add(Me.itmSum)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 25)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1162, 366)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Код"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 63
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmType
        '
        Me.itmType.Title = "Вид"
        Me.itmType.VisibleIndex = 1
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 2
        Me.itmName.Width = 353
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmCount
        '
        Me.itmCount.ReadOnly = False
        Me.itmCount.Title = "Кол-во"
        Me.itmCount.VisibleIndex = 3
        Me.itmCount.Width = 52
        Me.itmCount.Initialize("itmCount", GetType(Double))
        '
        'itmPrice
        '
        Me.itmPrice.FormatSpecifier = "n"
        Me.itmPrice.ReadOnly = False
        Me.itmPrice.Title = "Цена"
        Me.itmPrice.VisibleIndex = 4
        Me.itmPrice.Width = 74
        Me.itmPrice.Initialize("itmPrice", GetType(Double))
        '
        'itmSum
        '
        Me.itmSum.FormatSpecifier = "n"
        Me.itmSum.Title = "Сумма"
        Me.itmSum.VisibleIndex = 5
        Me.itmSum.Initialize("itmSum", GetType(Double))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmType")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmName")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmCount")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmPrice")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmSum")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmType")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmName")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmCount")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmPrice")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmSum")
        '
        'ctrlActiveDocumentEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.toolPrimary)
        Me.Name = "ctrlActiveDocumentEntry"
        Me.Size = New System.Drawing.Size(1162, 391)
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
