<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlDevisionManagers
    Inherits System.Windows.Forms.UserControl

    'UserControl переопределяет метод Dispose для очистки списка компонентов.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlDevisionManagers))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnAdd = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.itmManager = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.itmRole = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.itmBegins = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.itmEnds = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdd, Me.btnDelete, Me.ToolStripSeparator1, Me.btnRefresh})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(491, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnAdd
        '
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(79, 22)
        Me.btnAdd.Text = "Добавить"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmManager)
        Me.grdItems.Columns.Add(Me.itmRole)
        Me.grdItems.Columns.Add(Me.itmBegins)
        Me.grdItems.Columns.Add(Me.itmEnds)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 25)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(491, 248)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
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
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.AutoHeightMode = Xceed.Grid.AutoHeightMode.DisplayContent
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.ReadOnly = True
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'itmManager
        '
        Me.itmManager.Title = "Сотрудник"
        Me.itmManager.VisibleIndex = 0
        Me.itmManager.Width = 131
        Me.itmManager.Initialize("itmManager", GetType(String))
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmManager")
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmManager")
        '
        'itmRole
        '
        Me.itmRole.Title = "Ответственность"
        Me.itmRole.VisibleIndex = 1
        Me.itmRole.Width = 222
        Me.itmRole.Initialize("itmRole", GetType(String))
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmRole")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmRole")
        '
        'itmBegins
        '
        Me.itmBegins.FormatSpecifier = "d"
        Me.itmBegins.Title = "Начало"
        Me.itmBegins.VisibleIndex = 2
        Me.itmBegins.Width = 85
        Me.itmBegins.Initialize("itmBegins", GetType(Date))
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmBegins")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmBegins")
        '
        'itmEnds
        '
        Me.itmEnds.FormatSpecifier = "d"
        Me.itmEnds.Title = "Срок"
        Me.itmEnds.VisibleIndex = 3
        Me.itmEnds.Width = 85
        Me.itmEnds.Initialize("itmEnds", GetType(Date))
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmEnds")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmEnds")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'ctrlDevisionManagers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "ctrlDevisionManagers"
        Me.Size = New System.Drawing.Size(491, 273)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmManager As Xceed.Grid.Column
    Friend WithEvents itmRole As Xceed.Grid.Column
    Friend WithEvents itmBegins As Xceed.Grid.Column
    Friend WithEvents itmEnds As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton

End Class
