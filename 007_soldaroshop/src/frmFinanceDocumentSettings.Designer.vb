<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFinanceDocumentSettings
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.grdItems = New Xceed.Grid.GridControl
        Me.itmID = New Xceed.Grid.Column
        Me.itmName = New Xceed.Grid.Column
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        Me.tabPrimary = New System.Windows.Forms.TabControl
        Me.tapSettings = New System.Windows.Forms.TabPage
        Me.tapFiters = New System.Windows.Forms.TabPage
        Me.grdFilters = New Xceed.Grid.GridControl
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow
        Me.itmINN = New Xceed.Grid.Column
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell
        Me.itmDestINN = New Xceed.Grid.Column
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell
        Me.InsertionRow1 = New Xceed.Grid.InsertionRow
        Me.cellInsertionRow1itmINN = New Xceed.Grid.InsertionCell
        Me.cellInsertionRow1itmDestINN = New Xceed.Grid.InsertionCell
        Me.ToolStrip1.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapSettings.SuspendLayout()
        Me.tapFiters.SuspendLayout()
        CType(Me.grdFilters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsertionRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(652, 25)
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
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(3, 3)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(498, 319)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Код"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 46
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 1
        Me.itmName.Width = 244
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmName")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmName")
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.tapSettings)
        Me.tabPrimary.Controls.Add(Me.tapFiters)
        Me.tabPrimary.Location = New System.Drawing.Point(3, 31)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(652, 484)
        Me.tabPrimary.TabIndex = 2
        '
        'tapSettings
        '
        Me.tapSettings.Controls.Add(Me.grdItems)
        Me.tapSettings.Location = New System.Drawing.Point(4, 22)
        Me.tapSettings.Name = "tapSettings"
        Me.tapSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tapSettings.Size = New System.Drawing.Size(504, 325)
        Me.tapSettings.TabIndex = 0
        Me.tapSettings.Text = "Общие параметры"
        Me.tapSettings.UseVisualStyleBackColor = True
        '
        'tapFiters
        '
        Me.tapFiters.Controls.Add(Me.grdFilters)
        Me.tapFiters.Location = New System.Drawing.Point(4, 22)
        Me.tapFiters.Name = "tapFiters"
        Me.tapFiters.Padding = New System.Windows.Forms.Padding(3)
        Me.tapFiters.Size = New System.Drawing.Size(644, 458)
        Me.tapFiters.TabIndex = 1
        Me.tapFiters.Text = "Фильтры ИНН"
        Me.tapFiters.UseVisualStyleBackColor = True
        '
        'grdFilters
        '
        Me.grdFilters.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdFilters.Columns.Add(Me.itmINN)
        Me.grdFilters.Columns.Add(Me.itmDestINN)
        Me.grdFilters.DataRowTemplate = Me.dataRowTemplate2
        Me.grdFilters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdFilters.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.grdFilters.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdFilters.FooterRows.Add(Me.InsertionRow1)
        Me.grdFilters.GridLineColor = System.Drawing.Color.LightGray
        Me.grdFilters.Location = New System.Drawing.Point(3, 3)
        Me.grdFilters.Name = "grdFilters"
        Me.grdFilters.RowSelectorPane.Visible = False
        Me.grdFilters.Size = New System.Drawing.Size(638, 452)
        Me.grdFilters.TabIndex = 0
        '
        'GroupByRow2
        '
        Me.GroupByRow2.NoGroupText = "Перетащите заголовок для группировки по этому полю."
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'itmINN
        '
        Me.itmINN.Title = "Исходный ИНН"
        Me.itmINN.VisibleIndex = 0
        Me.itmINN.Width = 112
        Me.itmINN.Initialize("itmINN", GetType(String))
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("itmINN")
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("itmINN")
        '
        'itmDestINN
        '
        Me.itmDestINN.Title = "Подменный ИНН"
        Me.itmDestINN.VisibleIndex = 1
        Me.itmDestINN.Width = 116
        Me.itmDestINN.Initialize("itmDestINN", GetType(String))
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("itmDestINN")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("itmDestINN")
        '
        'InsertionRow1
        '
        Me.InsertionRow1.Cells.Add(Me.cellInsertionRow1itmINN)
        Me.InsertionRow1.Cells.Add(Me.cellInsertionRow1itmDestINN)
        Me.InsertionRow1.MinHeight = 21
        Me.InsertionRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellInsertionRow1itmINN
        '
        Me.cellInsertionRow1itmINN.Initialize("itmINN")
        '
        'cellInsertionRow1itmDestINN
        '
        Me.cellInsertionRow1itmDestINN.Initialize("itmDestINN")
        '
        'frmFinanceDocumentSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(658, 521)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFinanceDocumentSettings"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Настройка движений расчетного счета"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapSettings.ResumeLayout(False)
        Me.tapFiters.ResumeLayout(False)
        CType(Me.grdFilters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsertionRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents tabPrimary As System.Windows.Forms.TabControl
    Friend WithEvents tapSettings As System.Windows.Forms.TabPage
    Friend WithEvents tapFiters As System.Windows.Forms.TabPage
    Friend WithEvents grdFilters As Xceed.Grid.GridControl
    Friend WithEvents itmINN As Xceed.Grid.Column
    Friend WithEvents itmDestINN As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents InsertionRow1 As Xceed.Grid.InsertionRow
    Friend WithEvents cellInsertionRow1itmINN As Xceed.Grid.InsertionCell
    Friend WithEvents cellInsertionRow1itmDestINN As Xceed.Grid.InsertionCell

End Class
