<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRevisionJournal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRevisionJournal))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmRevision = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmShop = New Xceed.Grid.Column()
        Me.itmDev = New Xceed.Grid.Column()
        Me.itmLocked = New Xceed.Grid.Column()
        Me.itmClosed = New Xceed.Grid.Column()
        Me.itmCloser = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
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
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkActiveOnly = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.btnDelete, Me.ToolStripSeparator3, Me.chkActiveOnly})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1144, 25)
        Me.ToolStrip1.TabIndex = 0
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
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(71, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmRevision)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmShop)
        Me.grdItems.Columns.Add(Me.itmDev)
        Me.grdItems.Columns.Add(Me.itmLocked)
        Me.grdItems.Columns.Add(Me.itmClosed)
        Me.grdItems.Columns.Add(Me.itmCloser)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(3, 28)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1144, 584)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmRevision
        '
        Me.itmRevision.Title = "Номер"
        Me.itmRevision.VisibleIndex = 0
        Me.itmRevision.Width = 57
        Me.itmRevision.Initialize("itmRevision", GetType(Integer))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "d"
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 1
        Me.itmDate.Width = 81
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 2
        Me.itmName.Width = 286
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmShop
        '
        Me.itmShop.Title = "Подразделение"
        Me.itmShop.VisibleIndex = 3
        Me.itmShop.Width = 115
        Me.itmShop.Initialize("itmShop", GetType(String))
        '
        'itmDev
        '
        Me.itmDev.Title = "Отдел"
        Me.itmDev.VisibleIndex = 4
        Me.itmDev.Width = 116
        Me.itmDev.Initialize("itmDev", GetType(String))
        '
        'itmLocked
        '
        Me.itmLocked.FormatSpecifier = "d"
        Me.itmLocked.Title = "Заблокировано"
        Me.itmLocked.VisibleIndex = 6
        Me.itmLocked.Width = 89
        Me.itmLocked.Initialize("itmLocked", GetType(Date))
        '
        'itmClosed
        '
        Me.itmClosed.FormatSpecifier = "d"
        Me.itmClosed.Title = "Закрыта"
        Me.itmClosed.VisibleIndex = 7
        Me.itmClosed.Width = 89
        Me.itmClosed.Initialize("itmClosed", GetType(Date))
        '
        'itmCloser
        '
        Me.itmCloser.Title = "Закрыл"
        Me.itmCloser.VisibleIndex = 8
        Me.itmCloser.Width = 115
        Me.itmCloser.Initialize("itmCloser", GetType(String))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 5
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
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
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmRevision")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmDate")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmName")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmShop")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmDev")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmLocked")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmClosed")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmCloser")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmAuthor")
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
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmRevision")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmName")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmShop")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmDev")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmLocked")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmClosed")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmCloser")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmAuthor")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'chkActiveOnly
        '
        Me.chkActiveOnly.Checked = True
        Me.chkActiveOnly.CheckOnClick = True
        Me.chkActiveOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActiveOnly.Name = "chkActiveOnly"
        Me.chkActiveOnly.Size = New System.Drawing.Size(106, 22)
        Me.chkActiveOnly.Text = "Только активные"
        '
        'frmRevisionJournal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1150, 615)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmRevisionJournal"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Журнал инвентаризаций"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btnClose As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmRevision As Xceed.Grid.Column
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmShop As Xceed.Grid.Column
    Friend WithEvents itmDev As Xceed.Grid.Column
    Friend WithEvents itmLocked As Xceed.Grid.Column
    Friend WithEvents itmClosed As Xceed.Grid.Column
    Friend WithEvents itmCloser As Xceed.Grid.Column
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btnDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents chkActiveOnly As ToolStripButton
End Class
