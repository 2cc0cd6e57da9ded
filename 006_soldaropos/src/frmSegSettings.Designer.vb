<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSegSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSegSettings))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.colParamName = New Xceed.Grid.Column()
        Me.col1 = New Xceed.Grid.Column()
        Me.col2 = New Xceed.Grid.Column()
        Me.col3 = New Xceed.Grid.Column()
        Me.col4 = New Xceed.Grid.Column()
        Me.dataRow = New Xceed.Grid.DataRow()
        Me.itmWarehouse = New Xceed.Grid.DataCell()
        Me.itmDevision = New Xceed.Grid.DataCell()
        Me.itmManager = New Xceed.Grid.DataCell()
        Me.itmPhone = New Xceed.Grid.DataCell()
        Me.celldataRowColumn1 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSave})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(583, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(23, 22)
        Me.btnSave.Text = "Сохранить"
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.colParamName)
        Me.grdItems.Columns.Add(Me.col1)
        Me.grdItems.Columns.Add(Me.col2)
        Me.grdItems.Columns.Add(Me.col3)
        Me.grdItems.Columns.Add(Me.col4)
        Me.grdItems.DataRowTemplate = Me.dataRow
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(12, 28)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(559, 308)
        Me.grdItems.TabIndex = 4
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'colParamName
        '
        Me.colParamName.ReadOnly = True
        Me.colParamName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colParamName.Title = "Параметр"
        Me.colParamName.VisibleIndex = 0
        Me.colParamName.Width = 165
        Me.colParamName.Initialize("itmParamName", GetType(String))
        '
        'col1
        '
        Me.col1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.col1.ReadOnly = True
        Me.col1.SortDirection = Xceed.Grid.SortDirection.None
        Me.col1.Title = "1"
        Me.col1.VisibleIndex = 1
        Me.col1.Width = 92
        Me.col1.Initialize("itm1", GetType(Integer))
        '
        'col2
        '
        Me.col2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.col2.ReadOnly = True
        Me.col2.SortDirection = Xceed.Grid.SortDirection.None
        Me.col2.Title = "2"
        Me.col2.VisibleIndex = 2
        Me.col2.Width = 89
        Me.col2.Initialize("itm2", GetType(Integer))
        '
        'col3
        '
        Me.col3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.col3.ReadOnly = True
        Me.col3.SortDirection = Xceed.Grid.SortDirection.None
        Me.col3.Title = "3"
        Me.col3.VisibleIndex = 3
        Me.col3.Width = 82
        Me.col3.Initialize("itm3", GetType(Integer))
        '
        'col4
        '
        Me.col4.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.col4.SortDirection = Xceed.Grid.SortDirection.None
        Me.col4.Title = "4"
        Me.col4.VisibleIndex = 4
        Me.col4.Initialize("itm4", GetType(Integer))
        '
        'dataRow
        '
        Me.dataRow.AutoHeightMode = Xceed.Grid.AutoHeightMode.AllContent
        Me.dataRow.Cells.Add(Me.itmWarehouse)
        Me.dataRow.Cells.Add(Me.itmDevision)
        Me.dataRow.Cells.Add(Me.itmManager)
        Me.dataRow.Cells.Add(Me.itmPhone)
        Me.dataRow.Cells.Add(Me.celldataRowColumn1)
        Me.dataRow.MinHeight = 21
        Me.dataRow.ReadOnly = False
        Me.dataRow.RowSelector.Visible = False
        Me.dataRow.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'itmWarehouse
        '
        Me.itmWarehouse.Initialize("itmParamName")
        '
        'itmDevision
        '
        Me.itmDevision.ReadOnly = False
        Me.itmDevision.Initialize("itm1")
        '
        'itmManager
        '
        Me.itmManager.ReadOnly = False
        Me.itmManager.Initialize("itm2")
        '
        'itmPhone
        '
        Me.itmPhone.ReadOnly = False
        Me.itmPhone.Initialize("itm3")
        '
        'celldataRowColumn1
        '
        Me.celldataRowColumn1.ReadOnly = False
        Me.celldataRowColumn1.Initialize("itm4")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ColumnManagerRow1.Height = 27
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmParamName")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itm1")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itm2")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itm3")
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itm4")
        '
        'frmSegSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(583, 348)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmSegSettings"
        Me.Text = "Параметры сегментации бонусных карт"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents colParamName As Xceed.Grid.Column
    Friend WithEvents col1 As Xceed.Grid.Column
    Friend WithEvents col2 As Xceed.Grid.Column
    Friend WithEvents col3 As Xceed.Grid.Column
    Friend WithEvents col4 As Xceed.Grid.Column
    Friend WithEvents dataRow As Xceed.Grid.DataRow
    Friend WithEvents itmWarehouse As Xceed.Grid.DataCell
    Friend WithEvents itmDevision As Xceed.Grid.DataCell
    Friend WithEvents itmManager As Xceed.Grid.DataCell
    Friend WithEvents itmPhone As Xceed.Grid.DataCell
    Friend WithEvents celldataRowColumn1 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
End Class
