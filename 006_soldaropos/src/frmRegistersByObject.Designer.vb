<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistersByObject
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
		Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
		Me.btnClose = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.grdItems = New Xceed.Grid.GridControl()
		Me.itmDate = New Xceed.Grid.Column()
		Me.itmYear = New Xceed.Grid.Column()
		Me.itmQuater = New Xceed.Grid.Column()
		Me.itmMonth = New Xceed.Grid.Column()
		Me.itmSchet = New Xceed.Grid.Column()
		Me.itmDeb = New Xceed.Grid.Column()
		Me.itmCred = New Xceed.Grid.Column()
		Me.itmDescription = New Xceed.Grid.Column()
		Me.itmCont = New Xceed.Grid.Column()
		Me.itmClient = New Xceed.Grid.Column()
		Me.itmFirm = New Xceed.Grid.Column()
		Me.itmCreated = New Xceed.Grid.Column()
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
		Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell()
		Me.celldataRowTemplate1Column110 = New Xceed.Grid.DataCell()
		Me.celldataRowTemplate1Column111 = New Xceed.Grid.DataCell()
		Me.celldataRowTemplate1Column112 = New Xceed.Grid.DataCell()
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
		Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell()
		Me.cellColumnManagerRow1Column110 = New Xceed.Grid.ColumnManagerCell()
		Me.cellColumnManagerRow1Column111 = New Xceed.Grid.ColumnManagerCell()
		Me.cellColumnManagerRow1Column112 = New Xceed.Grid.ColumnManagerCell()
		Me.ToolStrip1.SuspendLayout()
		CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'ToolStrip1
		'
		Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1})
		Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
		Me.ToolStrip1.Name = "ToolStrip1"
		Me.ToolStrip1.Size = New System.Drawing.Size(1142, 25)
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
		Me.grdItems.Columns.Add(Me.itmDate)
		Me.grdItems.Columns.Add(Me.itmYear)
		Me.grdItems.Columns.Add(Me.itmQuater)
		Me.grdItems.Columns.Add(Me.itmMonth)
		Me.grdItems.Columns.Add(Me.itmSchet)
		Me.grdItems.Columns.Add(Me.itmDeb)
		Me.grdItems.Columns.Add(Me.itmCred)
		Me.grdItems.Columns.Add(Me.itmDescription)
		Me.grdItems.Columns.Add(Me.itmCont)
		Me.grdItems.Columns.Add(Me.itmClient)
		Me.grdItems.Columns.Add(Me.itmFirm)
		Me.grdItems.Columns.Add(Me.itmCreated)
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
		Me.grdItems.Size = New System.Drawing.Size(1142, 324)
		Me.grdItems.TabIndex = 0
		Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
		'
		'itmDate
		'
		Me.itmDate.Title = "Дата"
		Me.itmDate.VisibleIndex = 0
		Me.itmDate.Width = 84
		Me.itmDate.Initialize("itmDate", GetType(Date))
		'
		'itmYear
		'
		Me.itmYear.Title = "Год"
		Me.itmYear.VisibleIndex = 2
		Me.itmYear.Width = 60
		Me.itmYear.Initialize("itmYear", GetType(Integer))
		'
		'itmQuater
		'
		Me.itmQuater.Title = "Квартал"
		Me.itmQuater.VisibleIndex = 3
		Me.itmQuater.Width = 35
		Me.itmQuater.Initialize("itmQuater", GetType(Integer))
		'
		'itmMonth
		'
		Me.itmMonth.Title = "Месяц"
		Me.itmMonth.VisibleIndex = 4
		Me.itmMonth.Width = 34
		Me.itmMonth.Initialize("itmMonth", GetType(Integer))
		'
		'itmSchet
		'
		Me.itmSchet.Title = "Счет"
		Me.itmSchet.VisibleIndex = 5
		Me.itmSchet.Width = 61
		Me.itmSchet.Initialize("itmSchet", GetType(String))
		'
		'itmDeb
		'
		Me.itmDeb.FormatSpecifier = "n"
		Me.itmDeb.Title = "Дебет"
		Me.itmDeb.VisibleIndex = 6
		Me.itmDeb.Width = 83
		Me.itmDeb.Initialize("itmDeb", GetType(Double))
		'
		'itmCred
		'
		Me.itmCred.FormatSpecifier = "n"
		Me.itmCred.Title = "Кредит"
		Me.itmCred.VisibleIndex = 7
		Me.itmCred.Width = 82
		Me.itmCred.Initialize("itmCred", GetType(Double))
		'
		'itmDescription
		'
		Me.itmDescription.Title = "Описание"
		Me.itmDescription.VisibleIndex = 8
		Me.itmDescription.Width = 175
		Me.itmDescription.Initialize("itmDescription", GetType(String))
		'
		'itmCont
		'
		Me.itmCont.Title = "Договор"
		Me.itmCont.VisibleIndex = 9
		Me.itmCont.Width = 61
		Me.itmCont.Initialize("itmCont", GetType(Integer))
		'
		'itmClient
		'
		Me.itmClient.Title = "Контрагент"
		Me.itmClient.VisibleIndex = 10
		Me.itmClient.Width = 125
		Me.itmClient.Initialize("itmClient", GetType(String))
		'
		'itmFirm
		'
		Me.itmFirm.Title = "Предприятие"
		Me.itmFirm.VisibleIndex = 1
		Me.itmFirm.Width = 113
		Me.itmFirm.Initialize("itmFirm", GetType(String))
		'
		'itmCreated
		'
		Me.itmCreated.FormatSpecifier = "g"
		Me.itmCreated.Title = "Создана"
		Me.itmCreated.VisibleIndex = 11
		Me.itmCreated.Initialize("itmCreated", GetType(Date))
		'
		'itmAuthor
		'
		Me.itmAuthor.Title = "Автор"
		Me.itmAuthor.VisibleIndex = 12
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
		Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column19)
		Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column110)
		Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column111)
		Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column112)
		Me.dataRowTemplate1.MinHeight = 21
		Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
		'
		'celldataRowTemplate1Column1
		'
		Me.celldataRowTemplate1Column1.Initialize("itmDate")
		'
		'celldataRowTemplate1Column11
		'
		Me.celldataRowTemplate1Column11.Initialize("itmYear")
		'
		'celldataRowTemplate1Column12
		'
		Me.celldataRowTemplate1Column12.Initialize("itmQuater")
		'
		'celldataRowTemplate1Column13
		'
		Me.celldataRowTemplate1Column13.Initialize("itmMonth")
		'
		'celldataRowTemplate1Column14
		'
		Me.celldataRowTemplate1Column14.Initialize("itmSchet")
		'
		'celldataRowTemplate1Column15
		'
		Me.celldataRowTemplate1Column15.Initialize("itmDeb")
		'
		'celldataRowTemplate1Column16
		'
		Me.celldataRowTemplate1Column16.Initialize("itmCred")
		'
		'celldataRowTemplate1Column17
		'
		Me.celldataRowTemplate1Column17.Initialize("itmDescription")
		'
		'celldataRowTemplate1Column18
		'
		Me.celldataRowTemplate1Column18.Initialize("itmCont")
		'
		'celldataRowTemplate1Column19
		'
		Me.celldataRowTemplate1Column19.Initialize("itmClient")
		'
		'celldataRowTemplate1Column110
		'
		Me.celldataRowTemplate1Column110.Initialize("itmFirm")
		'
		'celldataRowTemplate1Column111
		'
		Me.celldataRowTemplate1Column111.Initialize("itmCreated")
		'
		'celldataRowTemplate1Column112
		'
		Me.celldataRowTemplate1Column112.Initialize("itmAuthor")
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
		Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
		Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column110)
		Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column111)
		Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column112)
		'
		'cellColumnManagerRow1Column1
		'
		Me.cellColumnManagerRow1Column1.Initialize("itmDate")
		'
		'cellColumnManagerRow1Column11
		'
		Me.cellColumnManagerRow1Column11.Initialize("itmYear")
		'
		'cellColumnManagerRow1Column12
		'
		Me.cellColumnManagerRow1Column12.Initialize("itmQuater")
		'
		'cellColumnManagerRow1Column13
		'
		Me.cellColumnManagerRow1Column13.Initialize("itmMonth")
		'
		'cellColumnManagerRow1Column14
		'
		Me.cellColumnManagerRow1Column14.Initialize("itmSchet")
		'
		'cellColumnManagerRow1Column15
		'
		Me.cellColumnManagerRow1Column15.Initialize("itmDeb")
		'
		'cellColumnManagerRow1Column16
		'
		Me.cellColumnManagerRow1Column16.Initialize("itmCred")
		'
		'cellColumnManagerRow1Column17
		'
		Me.cellColumnManagerRow1Column17.Initialize("itmDescription")
		'
		'cellColumnManagerRow1Column18
		'
		Me.cellColumnManagerRow1Column18.Initialize("itmCont")
		'
		'cellColumnManagerRow1Column19
		'
		Me.cellColumnManagerRow1Column19.Initialize("itmClient")
		'
		'cellColumnManagerRow1Column110
		'
		Me.cellColumnManagerRow1Column110.Initialize("itmFirm")
		'
		'cellColumnManagerRow1Column111
		'
		Me.cellColumnManagerRow1Column111.Initialize("itmCreated")
		'
		'cellColumnManagerRow1Column112
		'
		Me.cellColumnManagerRow1Column112.Initialize("itmAuthor")
		'
		'frmRegistersByObject
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(1148, 355)
		Me.ControlBox = False
		Me.Controls.Add(Me.grdItems)
		Me.Controls.Add(Me.ToolStrip1)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmRegistersByObject"
		Me.Padding = New System.Windows.Forms.Padding(3)
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Проводки"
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
	Friend WithEvents itmDate As Xceed.Grid.Column
	Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
	Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
	Friend WithEvents itmYear As Xceed.Grid.Column
	Friend WithEvents itmQuater As Xceed.Grid.Column
	Friend WithEvents itmMonth As Xceed.Grid.Column
	Friend WithEvents itmSchet As Xceed.Grid.Column
	Friend WithEvents itmDeb As Xceed.Grid.Column
	Friend WithEvents itmCred As Xceed.Grid.Column
	Friend WithEvents itmDescription As Xceed.Grid.Column
	Friend WithEvents itmCont As Xceed.Grid.Column
	Friend WithEvents itmClient As Xceed.Grid.Column
	Friend WithEvents itmFirm As Xceed.Grid.Column
	Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
	Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
	Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
	Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
	Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
	Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
	Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
	Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
	Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
	Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
	Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
	Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
	Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
	Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
	Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
	Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
	Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
	Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
	Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
	Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
	Friend WithEvents itmCreated As Xceed.Grid.Column
	Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
	Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
	Friend WithEvents itmAuthor As Xceed.Grid.Column
	Friend WithEvents celldataRowTemplate1Column112 As Xceed.Grid.DataCell
	Friend WithEvents cellColumnManagerRow1Column112 As Xceed.Grid.ColumnManagerCell
End Class
