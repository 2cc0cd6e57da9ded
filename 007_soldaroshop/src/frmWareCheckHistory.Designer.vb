<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWareCheckHistory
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
		Me.btnOK = New System.Windows.Forms.Button()
		Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
		Me.tapHistory = New DevExpress.XtraTab.XtraTabPage()
		Me.tapLogistics = New DevExpress.XtraTab.XtraTabPage()
		Me.itmDate = New Xceed.Grid.Column()
		Me.itmUser = New Xceed.Grid.Column()
		Me.itmCount = New Xceed.Grid.Column()
		Me.itmComp = New Xceed.Grid.Column()
		Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
		Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
		Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
		Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
		Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
		Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
		Me.cellSummaryRow1itmDate = New Xceed.Grid.SummaryCell()
		Me.cellSummaryRow1itmUser = New Xceed.Grid.SummaryCell()
		Me.cellSummaryRow1itmCount = New Xceed.Grid.SummaryCell()
		Me.cellSummaryRow1itmComp = New Xceed.Grid.SummaryCell()
		Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
		Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
		Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
		Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
		Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
		Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
		Me.grdItems = New Xceed.Grid.GridControl()
		Me.CtrlCheckWMSLinks1 = New soldaro.shop.ctrlCheckWMSLinks()
		CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tabPrimary.SuspendLayout()
		Me.tapHistory.SuspendLayout()
		Me.tapLogistics.SuspendLayout()
		CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'btnOK
		'
		Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnOK.Location = New System.Drawing.Point(715, 434)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(75, 23)
		Me.btnOK.TabIndex = 0
		Me.btnOK.Text = "OK"
		Me.btnOK.UseVisualStyleBackColor = True
		'
		'tabPrimary
		'
		Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tabPrimary.Location = New System.Drawing.Point(12, 12)
		Me.tabPrimary.Name = "tabPrimary"
		Me.tabPrimary.SelectedTabPage = Me.tapHistory
		Me.tabPrimary.Size = New System.Drawing.Size(778, 416)
		Me.tabPrimary.TabIndex = 2
		Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapHistory, Me.tapLogistics})
		'
		'tapHistory
		'
		Me.tapHistory.Controls.Add(Me.grdItems)
		Me.tapHistory.Name = "tapHistory"
		Me.tapHistory.Padding = New System.Windows.Forms.Padding(3)
		Me.tapHistory.Size = New System.Drawing.Size(776, 391)
		Me.tapHistory.Text = "История"
		'
		'tapLogistics
		'
		Me.tapLogistics.Controls.Add(Me.CtrlCheckWMSLinks1)
		Me.tapLogistics.Name = "tapLogistics"
		Me.tapLogistics.Padding = New System.Windows.Forms.Padding(3)
		Me.tapLogistics.Size = New System.Drawing.Size(776, 391)
		Me.tapLogistics.Text = "Логистика"
		'
		'itmDate
		'
		Me.itmDate.FormatSpecifier = "g"
		Me.itmDate.Title = "Дата, время"
		Me.itmDate.VisibleIndex = 0
		Me.itmDate.Width = 112
		Me.itmDate.Initialize("itmDate", GetType(Date))
		'
		'itmUser
		'
		Me.itmUser.Title = "Пользователь"
		Me.itmUser.VisibleIndex = 2
		Me.itmUser.Width = 193
		Me.itmUser.Initialize("itmUser", GetType(String))
		'
		'itmCount
		'
		Me.itmCount.Title = "Кол-во"
		Me.itmCount.VisibleIndex = 1
		Me.itmCount.Width = 63
		Me.itmCount.Initialize("itmCount", GetType(Double))
		'
		'itmComp
		'
		Me.itmComp.Title = "Компьютер"
		Me.itmComp.VisibleIndex = 3
		Me.itmComp.Width = 128
		Me.itmComp.Initialize("itmComp", GetType(String))
		'
		'dataRowTemplate1
		'
		Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
		Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
		Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
		Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
		Me.dataRowTemplate1.MinHeight = 21
		Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
		'
		'celldataRowTemplate1Column1
		'
		Me.celldataRowTemplate1Column1.Initialize("itmDate")
		'
		'celldataRowTemplate1Column11
		'
		Me.celldataRowTemplate1Column11.Initialize("itmUser")
		'
		'celldataRowTemplate1Column12
		'
		Me.celldataRowTemplate1Column12.Initialize("itmCount")
		'
		'celldataRowTemplate1Column13
		'
		Me.celldataRowTemplate1Column13.Initialize("itmComp")
		'
		'SummaryRow1
		'
		Me.SummaryRow1.CanBeCurrent = False
		Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDate)
		Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmUser)
		Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCount)
		Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmComp)
		Me.SummaryRow1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.SummaryRow1.MinHeight = 21
		Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
		'
		'cellSummaryRow1itmDate
		'
		Me.cellSummaryRow1itmDate.Initialize("itmDate")
		'
		'cellSummaryRow1itmUser
		'
		Me.cellSummaryRow1itmUser.Initialize("itmUser")
		'
		'cellSummaryRow1itmCount
		'
		Me.cellSummaryRow1itmCount.StatFunction = Xceed.Grid.StatFunction.Sum
		Me.cellSummaryRow1itmCount.Initialize("itmCount")
		'
		'cellSummaryRow1itmComp
		'
		Me.cellSummaryRow1itmComp.Initialize("itmComp")
		'
		'GroupByRow1
		'
		Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этом полю"
		'
		'ColumnManagerRow1
		'
		Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
		Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
		Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
		Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
		'
		'cellColumnManagerRow1Column1
		'
		Me.cellColumnManagerRow1Column1.Initialize("itmDate")
		'
		'cellColumnManagerRow1Column11
		'
		Me.cellColumnManagerRow1Column11.Initialize("itmUser")
		'
		'cellColumnManagerRow1Column12
		'
		Me.cellColumnManagerRow1Column12.Initialize("itmCount")
		'
		'cellColumnManagerRow1Column13
		'
		Me.cellColumnManagerRow1Column13.Initialize("itmComp")
		'
		'grdItems
		'
		Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.grdItems.Columns.Add(Me.itmDate)
		Me.grdItems.Columns.Add(Me.itmUser)
		Me.grdItems.Columns.Add(Me.itmCount)
		Me.grdItems.Columns.Add(Me.itmComp)
		Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
		Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
		Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
		Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
		Me.grdItems.FooterRows.Add(Me.SummaryRow1)
		Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
		Me.grdItems.Location = New System.Drawing.Point(3, 3)
		Me.grdItems.Name = "grdItems"
		Me.grdItems.ReadOnly = True
		Me.grdItems.RowSelectorPane.Visible = False
		Me.grdItems.SelectionMode = System.Windows.Forms.SelectionMode.None
		Me.grdItems.Size = New System.Drawing.Size(770, 385)
		Me.grdItems.TabIndex = 1
		Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
		'
		'CtrlCheckWMSLinks1
		'
		Me.CtrlCheckWMSLinks1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.CtrlCheckWMSLinks1.Location = New System.Drawing.Point(3, 3)
		Me.CtrlCheckWMSLinks1.Name = "CtrlCheckWMSLinks1"
		Me.CtrlCheckWMSLinks1.Size = New System.Drawing.Size(770, 385)
		Me.CtrlCheckWMSLinks1.TabIndex = 0
		'
		'frmWareCheckHistory
		'
		Me.AcceptButton = Me.btnOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.btnOK
		Me.ClientSize = New System.Drawing.Size(802, 469)
		Me.ControlBox = False
		Me.Controls.Add(Me.tabPrimary)
		Me.Controls.Add(Me.btnOK)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmWareCheckHistory"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "История"
		CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
		Me.tabPrimary.ResumeLayout(False)
		Me.tapHistory.ResumeLayout(False)
		Me.tapLogistics.ResumeLayout(False)
		CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
	Friend WithEvents tapHistory As DevExpress.XtraTab.XtraTabPage
	Friend WithEvents tapLogistics As DevExpress.XtraTab.XtraTabPage
	Friend WithEvents grdItems As Xceed.Grid.GridControl
	Friend WithEvents itmDate As Xceed.Grid.Column
	Friend WithEvents itmUser As Xceed.Grid.Column
	Friend WithEvents itmCount As Xceed.Grid.Column
	Friend WithEvents itmComp As Xceed.Grid.Column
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
	Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
	Friend WithEvents cellSummaryRow1itmDate As Xceed.Grid.SummaryCell
	Friend WithEvents cellSummaryRow1itmUser As Xceed.Grid.SummaryCell
	Friend WithEvents cellSummaryRow1itmCount As Xceed.Grid.SummaryCell
	Friend WithEvents cellSummaryRow1itmComp As Xceed.Grid.SummaryCell
	Friend WithEvents CtrlCheckWMSLinks1 As soldaro.shop.ctrlCheckWMSLinks
End Class
