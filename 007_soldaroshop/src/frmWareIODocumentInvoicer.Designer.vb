<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWareIODocumentInvoicer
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
        Me.toolPrimary = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.grdItems = New Xceed.Grid.GridControl
        Me.itmCode = New Xceed.Grid.Column
        Me.itmArt = New Xceed.Grid.Column
        Me.itmName = New Xceed.Grid.Column
        Me.itmDevision = New Xceed.Grid.Column
        Me.itmIn = New Xceed.Grid.Column
        Me.itmPrice = New Xceed.Grid.Column
        Me.itmSumm = New Xceed.Grid.Column
        Me.itmType = New Xceed.Grid.Column
        Me.itmOut = New Xceed.Grid.Column
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1itmCode = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1itmArt = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1itmName = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1itmDevision = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1itmIn = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1itmPrice = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1itmSumm = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1itmType = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1itmOut = New Xceed.Grid.DataCell
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.Group1 = New Xceed.Grid.Group
        Me.GroupManagerRow1 = New Xceed.Grid.GroupManagerRow
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtComment = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, _
                Me.ToolStripSeparator1})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1185, 25)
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
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmArt)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmDevision)
        Me.grdItems.Columns.Add(Me.itmIn)
        Me.grdItems.Columns.Add(Me.itmPrice)
        Me.grdItems.Columns.Add(Me.itmSumm)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmOut)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.GroupTemplates.Add(Me.Group1)
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(3, 148)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1185, 326)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmCode
        '
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 1
        Me.itmCode.Width = 74
        Me.itmCode.Initialize("itmCode", GetType(Integer))
        '
        'itmArt
        '
        Me.itmArt.Title = "Артикул"
        Me.itmArt.VisibleIndex = 2
        Me.itmArt.Initialize("itmArt", GetType(String))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 3
        Me.itmName.Width = 343
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmDevision
        '
        Me.itmDevision.Title = "Отдел"
        Me.itmDevision.VisibleIndex = 8
        Me.itmDevision.Width = 98
        Me.itmDevision.Initialize("itmDevision", GetType(String))
        '
        'itmIn
        '
        Me.itmIn.Title = "Приход"
        Me.itmIn.VisibleIndex = 4
        Me.itmIn.Width = 65
        Me.itmIn.Initialize("itmIn", GetType(Double))
        '
        'itmPrice
        '
        Me.itmPrice.FormatSpecifier = "n"
        Me.itmPrice.Title = "Цена"
        Me.itmPrice.VisibleIndex = 6
        Me.itmPrice.Width = 81
        Me.itmPrice.Initialize("itmPrice", GetType(Double))
        '
        'itmSumm
        '
        Me.itmSumm.FormatSpecifier = "n"
        Me.itmSumm.Title = "Сумма"
        Me.itmSumm.VisibleIndex = 7
        Me.itmSumm.Width = 88
        Me.itmSumm.Initialize("itmSumm", GetType(Double))
        '
        'itmType
        '
        Me.itmType.Title = "Тип"
        Me.itmType.Visible = False
        Me.itmType.VisibleIndex = 0
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmOut
        '
        Me.itmOut.FormatSpecifier = "n"
        Me.itmOut.Title = "Расход"
        Me.itmOut.VisibleIndex = 5
        Me.itmOut.Width = 65
        Me.itmOut.Initialize("itmOut", GetType(Double))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1itmCode)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1itmArt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1itmName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1itmDevision)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1itmIn)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1itmPrice)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1itmSumm)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1itmType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1itmOut)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1itmCode
        '
        Me.celldataRowTemplate1itmCode.Initialize("itmCode")
        '
        'celldataRowTemplate1itmArt
        '
        Me.celldataRowTemplate1itmArt.Initialize("itmArt")
        '
        'celldataRowTemplate1itmName
        '
        Me.celldataRowTemplate1itmName.Initialize("itmName")
        '
        'celldataRowTemplate1itmDevision
        '
        Me.celldataRowTemplate1itmDevision.Initialize("itmDevision")
        '
        'celldataRowTemplate1itmIn
        '
        Me.celldataRowTemplate1itmIn.Initialize("itmIn")
        '
        'celldataRowTemplate1itmPrice
        '
        Me.celldataRowTemplate1itmPrice.Initialize("itmPrice")
        '
        'celldataRowTemplate1itmSumm
        '
        Me.celldataRowTemplate1itmSumm.Initialize("itmSumm")
        '
        'celldataRowTemplate1itmType
        '
        Me.celldataRowTemplate1itmType.Initialize("itmType")
        '
        'celldataRowTemplate1itmOut
        '
        Me.celldataRowTemplate1itmOut.Initialize("itmOut")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'Group1
        '
        Me.Group1.GroupBy = "itmType"
        Me.Group1.HeaderRows.Add(Me.GroupManagerRow1)
        Me.Group1.SideMargin.Visible = False
        Me.Group1.SideMargin.Width = 0
        '
        'GroupManagerRow1
        '
        Me.GroupManagerRow1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupManagerRow1.MinHeight = 21
        Me.GroupManagerRow1.TitleFormat = "%ColumnTitle% : %GroupTitle% - %DataRowCount% эл."
        Me.GroupManagerRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtComment)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1185, 120)
        Me.Panel1.TabIndex = 2
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(114, 90)
        Me.txtComment.MaxLength = 200
        Me.txtComment.Name = "txtComment"
        Me.txtComment.ReadOnly = True
        Me.txtComment.Size = New System.Drawing.Size(709, 21)
        Me.txtComment.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(111, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "нет данных"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(111, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "нет данных"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(111, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "нет данных"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(111, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "нет данных"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(27, 93)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Комментарий:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(34, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Контрагент:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(51, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Договор:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(44, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Документ:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Пакет проверки:"
        '
        'frmWareIODocumentInvoicer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1191, 477)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmWareIODocumentInvoicer"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Документ отдела снабжения"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmCode As Xceed.Grid.Column
    Friend WithEvents itmArt As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmDevision As Xceed.Grid.Column
    Friend WithEvents itmIn As Xceed.Grid.Column
    Friend WithEvents itmPrice As Xceed.Grid.Column
    Friend WithEvents itmSumm As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Group1 As Xceed.Grid.Group
    Friend WithEvents GroupManagerRow1 As Xceed.Grid.GroupManagerRow
    Friend WithEvents itmOut As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1itmCode As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1itmArt As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1itmName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1itmDevision As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1itmIn As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1itmPrice As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1itmSumm As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1itmType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1itmOut As Xceed.Grid.DataCell
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
