<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTradeinSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTradeinSettings))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tabMessages = New DevExpress.XtraTab.XtraTabPage()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.colSel = New Xceed.Grid.Column()
        Me.colWarehouse = New Xceed.Grid.Column()
        Me.colDevision = New Xceed.Grid.Column()
        Me.colManager = New Xceed.Grid.Column()
        Me.colPhone = New Xceed.Grid.Column()
        Me.dataRow = New Xceed.Grid.DataRow()
        Me.itmSel = New Xceed.Grid.DataCell()
        Me.itmWarehouse = New Xceed.Grid.DataCell()
        Me.itmDevision = New Xceed.Grid.DataCell()
        Me.itmManager = New Xceed.Grid.DataCell()
        Me.itmPhone = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabMessages.SuspendLayout()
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
        Me.ToolStrip1.Size = New System.Drawing.Size(682, 25)
        Me.ToolStrip1.TabIndex = 2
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
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.Location = New System.Drawing.Point(15, 28)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabMessages
        Me.XtraTabControl1.Size = New System.Drawing.Size(655, 390)
        Me.XtraTabControl1.TabIndex = 3
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabMessages})
        '
        'tabMessages
        '
        Me.tabMessages.Controls.Add(Me.grdItems)
        Me.tabMessages.Controls.Add(Me.Label1)
        Me.tabMessages.Name = "tabMessages"
        Me.tabMessages.Size = New System.Drawing.Size(649, 362)
        Me.tabMessages.Text = "Рассылка сообщений"
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.colSel)
        Me.grdItems.Columns.Add(Me.colWarehouse)
        Me.grdItems.Columns.Add(Me.colDevision)
        Me.grdItems.Columns.Add(Me.colManager)
        Me.grdItems.Columns.Add(Me.colPhone)
        Me.grdItems.DataRowTemplate = Me.dataRow
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(17, 40)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(613, 300)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'colSel
        '
        Me.colSel.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSel.Title = "Выбран"
        Me.colSel.VisibleIndex = 0
        Me.colSel.Width = 36
        Me.colSel.Initialize("itmSel", GetType(Boolean))
        '
        'colWarehouse
        '
        Me.colWarehouse.ReadOnly = True
        Me.colWarehouse.SortDirection = Xceed.Grid.SortDirection.None
        Me.colWarehouse.Title = "Отделение"
        Me.colWarehouse.VisibleIndex = 1
        Me.colWarehouse.Width = 165
        Me.colWarehouse.Initialize("itmWarehouse", GetType(String))
        '
        'colDevision
        '
        Me.colDevision.ReadOnly = True
        Me.colDevision.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDevision.Title = "Подразделение"
        Me.colDevision.VisibleIndex = 2
        Me.colDevision.Initialize("itmDevision", GetType(String))
        '
        'colManager
        '
        Me.colManager.ReadOnly = True
        Me.colManager.SortDirection = Xceed.Grid.SortDirection.None
        Me.colManager.Title = "Руководитель"
        Me.colManager.VisibleIndex = 3
        Me.colManager.Width = 155
        Me.colManager.Initialize("itmManager", GetType(String))
        '
        'colPhone
        '
        Me.colPhone.ReadOnly = True
        Me.colPhone.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPhone.Title = "Телефон"
        Me.colPhone.VisibleIndex = 4
        Me.colPhone.Width = 126
        Me.colPhone.Initialize("itmPhone", GetType(String))
        '
        'dataRow
        '
        Me.dataRow.AutoHeightMode = Xceed.Grid.AutoHeightMode.VisibleCellsWidth
        Me.dataRow.Cells.Add(Me.itmSel)
        Me.dataRow.Cells.Add(Me.itmWarehouse)
        Me.dataRow.Cells.Add(Me.itmDevision)
        Me.dataRow.Cells.Add(Me.itmManager)
        Me.dataRow.Cells.Add(Me.itmPhone)
        Me.dataRow.MinHeight = 21
        Me.dataRow.ReadOnly = False
        Me.dataRow.RowSelector.Visible = False
        Me.dataRow.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'itmSel
        '
        Me.itmSel.Initialize("itmSel")
        '
        'itmWarehouse
        '
        Me.itmWarehouse.Initialize("itmWarehouse")
        '
        'itmDevision
        '
        Me.itmDevision.Initialize("itmDevision")
        '
        'itmManager
        '
        Me.itmManager.Initialize("itmManager")
        '
        'itmPhone
        '
        Me.itmPhone.Initialize("itmPhone")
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
        Me.cellColumnManagerRow1Column1.Initialize("itmSel")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmWarehouse")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmDevision")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmManager")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmPhone")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Руководители Trade-in"
        '
        'frmTradeinSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(682, 430)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmTradeinSettings"
        Me.Text = "Параметры модуля трейдин"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabMessages.ResumeLayout(False)
        Me.tabMessages.PerformLayout()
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
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabMessages As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents colSel As Xceed.Grid.Column
    Friend WithEvents colWarehouse As Xceed.Grid.Column
    Friend WithEvents colDevision As Xceed.Grid.Column
    Friend WithEvents colManager As Xceed.Grid.Column
    Friend WithEvents dataRow As Xceed.Grid.DataRow
    Friend WithEvents itmSel As Xceed.Grid.DataCell
    Friend WithEvents itmWarehouse As Xceed.Grid.DataCell
    Friend WithEvents itmDevision As Xceed.Grid.DataCell
    Friend WithEvents itmManager As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colPhone As Xceed.Grid.Column
    Friend WithEvents itmPhone As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
End Class
