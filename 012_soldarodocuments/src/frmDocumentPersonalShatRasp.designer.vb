<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentPersonalShatRasp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocumentPersonalShatRasp))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSigned = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbYear = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbMonth = New System.Windows.Forms.ComboBox()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.colID = New Xceed.Grid.Column()
        Me.colName = New Xceed.Grid.Column()
        Me.colDevision = New Xceed.Grid.Column()
        Me.itmMode = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.rowColumns = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2colID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2colName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellrowColumnsColumn1 = New Xceed.Grid.ColumnManagerCell()
        Me.ValueRow1 = New Xceed.Grid.ValueRow()
        Me.cellValueRow1colID = New Xceed.Grid.ValueCell()
        Me.cellValueRow1colName = New Xceed.Grid.ValueCell()
        Me.cellValueRow1Column1 = New Xceed.Grid.ValueCell()
        Me.cellValueRow1Column11 = New Xceed.Grid.ValueCell()
        Me.Group1 = New Xceed.Grid.Group()
        Me.GroupManagerRow1 = New Xceed.Grid.GroupManagerRow()
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
        Me.tapRasp = New DevExpress.XtraTab.XtraTabPage()
        Me.tapChain = New DevExpress.XtraTab.XtraTabPage()
        Me.SignFlowControl1 = New soldaro.documents.ext.SignFlowControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblFirm = New System.Windows.Forms.Label()
        Me.itmDolgn = New Xceed.Grid.Column()
        Me.cellValueRow1Column12 = New Xceed.Grid.ValueCell()
        Me.cellrowColumnsColumn11 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rowColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValueRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapRasp.SuspendLayout()
        Me.tapChain.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSigned})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(997, 25)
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
        'btnSigned
        '
        Me.btnSigned.Image = CType(resources.GetObject("btnSigned.Image"), System.Drawing.Image)
        Me.btnSigned.Name = "btnSigned"
        Me.btnSigned.Size = New System.Drawing.Size(86, 22)
        Me.btnSigned.Text = "Подписать"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(73, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Год:"
        '
        'cmbYear
        '
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.FormattingEnabled = True
        Me.cmbYear.Location = New System.Drawing.Point(109, 34)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(121, 21)
        Me.cmbYear.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(62, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Месяц:"
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.FormattingEnabled = True
        Me.cmbMonth.Location = New System.Drawing.Point(109, 61)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(121, 21)
        Me.cmbMonth.TabIndex = 3
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.colID)
        Me.grdItems.Columns.Add(Me.colName)
        Me.grdItems.Columns.Add(Me.colDevision)
        Me.grdItems.Columns.Add(Me.itmMode)
        Me.grdItems.Columns.Add(Me.itmDolgn)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.ErrorBehaviors = CType(256, Xceed.Grid.ErrorBehaviors)
        Me.grdItems.FixedHeaderRows.Add(Me.rowColumns)
        Me.grdItems.FixedHeaderRows.Add(Me.ValueRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.GroupTemplates.Add(Me.Group1)
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(3, 3)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.grdItems.ShowFocusRectangle = True
        Me.grdItems.Size = New System.Drawing.Size(983, 424)
        Me.grdItems.TabIndex = 4
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'colID
        '
        Me.colID.Title = "Таб. №"
        Me.colID.VisibleIndex = 0
        Me.colID.Width = 46
        Me.colID.Initialize("colID", GetType(Integer))
        '
        'colName
        '
        Me.colName.ReadOnly = True
        Me.colName.Title = "Сотрудник"
        Me.colName.VisibleIndex = 2
        Me.colName.Width = 119
        Me.colName.Initialize("colName", GetType(String))
        '
        'colDevision
        '
        Me.colDevision.ReadOnly = True
        Me.colDevision.Title = "Отдел"
        Me.colDevision.Visible = False
        Me.colDevision.VisibleIndex = 1
        Me.colDevision.Width = 103
        Me.colDevision.Initialize("colDevision", GetType(String))
        '
        'itmMode
        '
        Me.itmMode.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.itmMode.MaxWidth = 25
        Me.itmMode.MinWidth = 25
        Me.itmMode.Title = ""
        Me.itmMode.VisibleIndex = 4
        Me.itmMode.Width = 25
        Me.itmMode.Initialize("itmMode", GetType(Global.System.Drawing.Image))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Height = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Middle
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("colID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("colName")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("colDevision")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmMode")
        '
        'rowColumns
        '
        Me.rowColumns.Cells.Add(Me.cellColumnManagerRow2colID)
        Me.rowColumns.Cells.Add(Me.cellColumnManagerRow2colName)
        Me.rowColumns.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.rowColumns.Cells.Add(Me.cellrowColumnsColumn1)
        Me.rowColumns.Cells.Add(Me.cellrowColumnsColumn11)
        '
        'cellColumnManagerRow2colID
        '
        Me.cellColumnManagerRow2colID.Initialize("colID")
        '
        'cellColumnManagerRow2colName
        '
        Me.cellColumnManagerRow2colName.Initialize("colName")
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("colDevision")
        '
        'cellrowColumnsColumn1
        '
        Me.cellrowColumnsColumn1.Initialize("itmMode")
        '
        'ValueRow1
        '
        Me.ValueRow1.CanBeCurrent = False
        Me.ValueRow1.Cells.Add(Me.cellValueRow1colID)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1colName)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1Column1)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1Column11)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1Column12)
        Me.ValueRow1.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ValueRow1.ForeColor = System.Drawing.Color.Gray
        Me.ValueRow1.ReadOnly = True
        '
        'cellValueRow1colID
        '
        Me.cellValueRow1colID.Initialize("colID")
        '
        'cellValueRow1colName
        '
        Me.cellValueRow1colName.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Right
        Me.cellValueRow1colName.Value = "День недели"
        Me.cellValueRow1colName.Initialize("colName")
        '
        'cellValueRow1Column1
        '
        Me.cellValueRow1Column1.Initialize("colDevision")
        '
        'cellValueRow1Column11
        '
        Me.cellValueRow1Column11.Initialize("itmMode")
        '
        'Group1
        '
        Me.Group1.GroupBy = "colDevision"
        Me.Group1.HeaderRows.Add(Me.GroupManagerRow1)
        Me.Group1.SideMargin.Visible = False
        '
        'GroupManagerRow1
        '
        Me.GroupManagerRow1.CanBeCurrent = False
        Me.GroupManagerRow1.CanBeSelected = False
        Me.GroupManagerRow1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupManagerRow1.Height = 21
        Me.GroupManagerRow1.TitleFormat = "%GroupTitle%"
        Me.GroupManagerRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Middle
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Location = New System.Drawing.Point(9, 131)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedTabPage = Me.tapRasp
        Me.tabPrimary.Size = New System.Drawing.Size(991, 455)
        Me.tabPrimary.TabIndex = 5
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapRasp, Me.tapChain})
        '
        'tapRasp
        '
        Me.tapRasp.Controls.Add(Me.grdItems)
        Me.tapRasp.Name = "tapRasp"
        Me.tapRasp.Padding = New System.Windows.Forms.Padding(3)
        Me.tapRasp.Size = New System.Drawing.Size(989, 430)
        Me.tapRasp.Text = "Расписание"
        '
        'tapChain
        '
        Me.tapChain.Controls.Add(Me.SignFlowControl1)
        Me.tapChain.Name = "tapChain"
        Me.tapChain.Padding = New System.Windows.Forms.Padding(6)
        Me.tapChain.Size = New System.Drawing.Size(989, 430)
        Me.tapChain.Text = "Цепочка согласования"
        '
        'SignFlowControl1
        '
        Me.SignFlowControl1.AutoSize = True
        Me.SignFlowControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SignFlowControl1.Location = New System.Drawing.Point(6, 6)
        Me.SignFlowControl1.Name = "SignFlowControl1"
        Me.SignFlowControl1.Size = New System.Drawing.Size(977, 418)
        Me.SignFlowControl1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Предприятие:"
        '
        'lblFirm
        '
        Me.lblFirm.AutoSize = True
        Me.lblFirm.Location = New System.Drawing.Point(106, 99)
        Me.lblFirm.Name = "lblFirm"
        Me.lblFirm.Size = New System.Drawing.Size(24, 13)
        Me.lblFirm.TabIndex = 1
        Me.lblFirm.Text = "н/д"
        '
        'itmDolgn
        '
        Me.itmDolgn.Title = "Должность"
        Me.itmDolgn.VisibleIndex = 3
        Me.itmDolgn.Width = 150
        Me.itmDolgn.Initialize("itmDolgn", GetType(String))
        '
        'cellValueRow1Column12
        '
        Me.cellValueRow1Column12.Initialize("itmDolgn")
        '
        'cellrowColumnsColumn11
        '
        Me.cellrowColumnsColumn11.Initialize("itmDolgn")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmDolgn")
        '
        'frmDocumentPersonalShatRasp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1003, 592)
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.cmbMonth)
        Me.Controls.Add(Me.cmbYear)
        Me.Controls.Add(Me.lblFirm)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmDocumentPersonalShatRasp"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Штатное расписание"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rowColumns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValueRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapRasp.ResumeLayout(False)
        Me.tapChain.ResumeLayout(False)
        Me.tapChain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents colID As Xceed.Grid.Column
    Friend WithEvents colName As Xceed.Grid.Column
    Friend WithEvents colDevision As Xceed.Grid.Column
    Friend WithEvents itmMode As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents rowColumns As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2colID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2colName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellrowColumnsColumn1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ValueRow1 As Xceed.Grid.ValueRow
    Friend WithEvents cellValueRow1colID As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1colName As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1Column1 As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1Column11 As Xceed.Grid.ValueCell
    Friend WithEvents Group1 As Xceed.Grid.Group
    Friend WithEvents GroupManagerRow1 As Xceed.Grid.GroupManagerRow
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapRasp As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapChain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SignFlowControl1 As soldaro.documents.ext.SignFlowControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblFirm As System.Windows.Forms.Label
    Friend WithEvents btnSigned As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmDolgn As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellrowColumnsColumn11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellValueRow1Column12 As Xceed.Grid.ValueCell

End Class
