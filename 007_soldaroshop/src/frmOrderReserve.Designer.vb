<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrderReserve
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
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grdItems = New Xceed.Grid.GridControl
        Me.itmDevision = New Xceed.Grid.Column
        Me.itmCode = New Xceed.Grid.Column
        Me.itmName = New Xceed.Grid.Column
        Me.itmCount = New Xceed.Grid.Column
        Me.itmDost = New Xceed.Grid.Column
        Me.itmStatus = New Xceed.Grid.Column
        Me.itmStatusDate = New Xceed.Grid.Column
        Me.itmAuthor = New Xceed.Grid.Column
        Me.itmComment = New Xceed.Grid.Column
        Me.itmMyEnd = New Xceed.Grid.Column
        Me.itmEnd = New Xceed.Grid.Column
        Me.itmTransit = New Xceed.Grid.Column
        Me.itmReserve = New Xceed.Grid.Column
        Me.imFree = New Xceed.Grid.Column
        Me.itmReserveStatus = New Xceed.Grid.Column
        Me.itmOrdered = New Xceed.Grid.Column
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column110 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column111 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column112 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column113 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column114 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column115 = New Xceed.Grid.DataCell
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column110 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column111 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column112 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column113 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column114 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column115 = New Xceed.Grid.ColumnManagerCell
        Me.btnReserve = New System.Windows.Forms.Button
        Me.btnUnReserve = New System.Windows.Forms.Button
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(1213, 467)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Закрыть"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmDevision)
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmDost)
        Me.grdItems.Columns.Add(Me.itmStatus)
        Me.grdItems.Columns.Add(Me.itmStatusDate)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmComment)
        Me.grdItems.Columns.Add(Me.itmMyEnd)
        Me.grdItems.Columns.Add(Me.itmEnd)
        Me.grdItems.Columns.Add(Me.itmTransit)
        Me.grdItems.Columns.Add(Me.itmReserve)
        Me.grdItems.Columns.Add(Me.imFree)
        Me.grdItems.Columns.Add(Me.itmReserveStatus)
        Me.grdItems.Columns.Add(Me.itmOrdered)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.ErrorBehaviors = CType(256, Xceed.Grid.ErrorBehaviors)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(12, 12)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1276, 449)
        Me.grdItems.TabIndex = 3
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmDevision
        '
        Me.itmDevision.Title = "Текущее положение резерва"
        Me.itmDevision.VisibleIndex = 6
        Me.itmDevision.Width = 115
        Me.itmDevision.Initialize("itmDevision", GetType(String))
        '
        'itmCode
        '
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 0
        Me.itmCode.Width = 49
        Me.itmCode.Initialize("itmCode", GetType(Integer))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 1
        Me.itmName.Width = 299
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmCount
        '
        Me.itmCount.Title = "Кол-во"
        Me.itmCount.VisibleIndex = 4
        Me.itmCount.Width = 55
        Me.itmCount.Initialize("itmCount", GetType(Double))
        '
        'itmDost
        '
        Me.itmDost.Title = "Доставка"
        Me.itmDost.VisibleIndex = 11
        Me.itmDost.Width = 88
        Me.itmDost.Initialize("itmDost", GetType(String))
        '
        'itmStatus
        '
        Me.itmStatus.Title = "Статус"
        Me.itmStatus.VisibleIndex = 12
        Me.itmStatus.Width = 83
        Me.itmStatus.Initialize("itmStatus", GetType(String))
        '
        'itmStatusDate
        '
        Me.itmStatusDate.FormatSpecifier = "g"
        Me.itmStatusDate.Title = "Дата"
        Me.itmStatusDate.VisibleIndex = 13
        Me.itmStatusDate.Width = 96
        Me.itmStatusDate.Initialize("itmStatusDate", GetType(Date))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 15
        Me.itmAuthor.Width = 77
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmComment
        '
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 14
        Me.itmComment.Initialize("itmComment", GetType(String))
        '
        'itmMyEnd
        '
        Me.itmMyEnd.Title = "Мой остаток"
        Me.itmMyEnd.VisibleIndex = 2
        Me.itmMyEnd.Width = 51
        Me.itmMyEnd.Initialize("itmMyEnd", GetType(Double))
        '
        'itmEnd
        '
        Me.itmEnd.Title = "Остаток"
        Me.itmEnd.VisibleIndex = 7
        Me.itmEnd.Width = 51
        Me.itmEnd.Initialize("itmEnd", GetType(Double))
        '
        'itmTransit
        '
        Me.itmTransit.Title = "Транзит"
        Me.itmTransit.VisibleIndex = 8
        Me.itmTransit.Width = 46
        Me.itmTransit.Initialize("itmTransit", GetType(Double))
        '
        'itmReserve
        '
        Me.itmReserve.Title = "Резерв"
        Me.itmReserve.VisibleIndex = 9
        Me.itmReserve.Width = 49
        Me.itmReserve.Initialize("itmReserve", GetType(Double))
        '
        'imFree
        '
        Me.imFree.Title = "Свободно"
        Me.imFree.VisibleIndex = 10
        Me.imFree.Width = 50
        Me.imFree.Initialize("imFree", GetType(Double))
        '
        'itmReserveStatus
        '
        Me.itmReserveStatus.Title = "Статус резеврирования"
        Me.itmReserveStatus.VisibleIndex = 5
        Me.itmReserveStatus.Width = 21
        Me.itmReserveStatus.WordWrap = False
        Me.itmReserveStatus.Initialize("itmReserveStatus", GetType(System.Drawing.Image))
        '
        'itmOrdered
        '
        Me.itmOrdered.Title = "Заявка поставщику"
        Me.itmOrdered.VisibleIndex = 3
        Me.itmOrdered.Width = 56
        Me.itmOrdered.Initialize("itmOrdered", GetType(Integer))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.AutoHeightMode = CType(2, Xceed.Grid.AutoHeightMode)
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
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column113)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column114)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column115)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.WordWrap = False
        Me.celldataRowTemplate1Column1.Initialize("itmDevision")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmCode")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmName")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column13.Initialize("itmCount")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.WordWrap = False
        Me.celldataRowTemplate1Column14.Initialize("itmDost")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.WordWrap = False
        Me.celldataRowTemplate1Column15.Initialize("itmStatus")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmStatusDate")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.WordWrap = False
        Me.celldataRowTemplate1Column17.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.WordWrap = False
        Me.celldataRowTemplate1Column18.Initialize("itmComment")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmMyEnd")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column110.Initialize("itmEnd")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column111.Initialize("itmTransit")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column112.Initialize("itmReserve")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column113.Initialize("imFree")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmReserveStatus")
        '
        'celldataRowTemplate1Column115
        '
        Me.celldataRowTemplate1Column115.Initialize("itmOrdered")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column113)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column114)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column115)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmDevision")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmCode")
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
        Me.cellColumnManagerRow1Column14.Initialize("itmDost")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmStatus")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmStatusDate")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmComment")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmMyEnd")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmEnd")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmTransit")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmReserve")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("imFree")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmReserveStatus")
        '
        'cellColumnManagerRow1Column115
        '
        Me.cellColumnManagerRow1Column115.Initialize("itmOrdered")
        '
        'btnReserve
        '
        Me.btnReserve.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReserve.Location = New System.Drawing.Point(994, 467)
        Me.btnReserve.Name = "btnReserve"
        Me.btnReserve.Size = New System.Drawing.Size(116, 23)
        Me.btnReserve.TabIndex = 2
        Me.btnReserve.Text = "Зарезервировать"
        Me.btnReserve.UseVisualStyleBackColor = True
        '
        'btnUnReserve
        '
        Me.btnUnReserve.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUnReserve.Location = New System.Drawing.Point(1116, 467)
        Me.btnUnReserve.Name = "btnUnReserve"
        Me.btnUnReserve.Size = New System.Drawing.Size(91, 23)
        Me.btnUnReserve.TabIndex = 1
        Me.btnUnReserve.Text = "Снять резерв"
        Me.btnUnReserve.UseVisualStyleBackColor = True
        '
        'frmOrderReserve
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(1301, 502)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.btnUnReserve)
        Me.Controls.Add(Me.btnReserve)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrderReserve"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Резеврирвоание"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmDevision As Xceed.Grid.Column
    Friend WithEvents itmCode As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmCount As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmDost As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmStatus As Xceed.Grid.Column
    Friend WithEvents itmStatusDate As Xceed.Grid.Column
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnReserve As System.Windows.Forms.Button
    Friend WithEvents btnUnReserve As System.Windows.Forms.Button
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmMyEnd As Xceed.Grid.Column
    Friend WithEvents itmEnd As Xceed.Grid.Column
    Friend WithEvents itmTransit As Xceed.Grid.Column
    Friend WithEvents itmReserve As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column112 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column112 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents imFree As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column113 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column113 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmReserveStatus As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column114 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column114 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmOrdered As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column115 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column115 As Xceed.Grid.ColumnManagerCell
End Class
