<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmOrderContextShowWareMovings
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
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmCode = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmCount = New Xceed.Grid.Column()
        Me.itmPrice = New Xceed.Grid.Column()
        Me.itmDevision = New Xceed.Grid.Column()
        Me.itmOtd = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.itmSum = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmCode = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmName = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmCount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmPrice = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDevision = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmOtd = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmSum = New Xceed.Grid.SummaryCell()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Location = New System.Drawing.Point(817, 552)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmPrice)
        Me.grdItems.Columns.Add(Me.itmDevision)
        Me.grdItems.Columns.Add(Me.itmOtd)
        Me.grdItems.Columns.Add(Me.itmSum)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.FooterRows.Add(Me.SummaryRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(11, 9)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(882, 527)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmCode
        '
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 0
        Me.itmCode.Width = 59
        Me.itmCode.Initialize("itmCode", GetType(Integer))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 1
        Me.itmName.Width = 310
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmCount
        '
        Me.itmCount.FormatSpecifier = "n"
        Me.itmCount.Title = "Кол-во"
        Me.itmCount.VisibleIndex = 2
        Me.itmCount.Width = 77
        Me.itmCount.Initialize("itmCount", GetType(Double))
        '
        'itmPrice
        '
        Me.itmPrice.FormatSpecifier = "n"
        Me.itmPrice.Title = "Цена"
        Me.itmPrice.VisibleIndex = 3
        Me.itmPrice.Width = 78
        Me.itmPrice.Initialize("itmPrice", GetType(Double))
        '
        'itmDevision
        '
        Me.itmDevision.Title = "Подразделение"
        Me.itmDevision.VisibleIndex = 5
        Me.itmDevision.Initialize("itmDevision", GetType(String))
        '
        'itmOtd
        '
        Me.itmOtd.Title = "Отдел"
        Me.itmOtd.VisibleIndex = 6
        Me.itmOtd.Width = 122
        Me.itmOtd.Initialize("itmOtd", GetType(String))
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
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmCode")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmName")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmCount")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmPrice")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmDevision")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmOtd")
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
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmCode")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmName")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmCount")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmPrice")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmDevision")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmOtd")
        '
        'itmSum
        '
        Me.itmSum.FormatSpecifier = "n"
        Me.itmSum.Title = "Сумма"
        Me.itmSum.VisibleIndex = 4
        Me.itmSum.Initialize("itmSum", GetType(Double))
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmSum")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmSum")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCode)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmName)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCount)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmPrice)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDevision)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmOtd)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmSum)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmCode
        '
        Me.cellSummaryRow1itmCode.Initialize("itmCode")
        '
        'cellSummaryRow1itmName
        '
        Me.cellSummaryRow1itmName.StatFunction = Xceed.Grid.StatFunction.Count
        Me.cellSummaryRow1itmName.Initialize("itmName")
        '
        'cellSummaryRow1itmCount
        '
        Me.cellSummaryRow1itmCount.Initialize("itmCount")
        '
        'cellSummaryRow1itmPrice
        '
        Me.cellSummaryRow1itmPrice.Initialize("itmPrice")
        '
        'cellSummaryRow1itmDevision
        '
        Me.cellSummaryRow1itmDevision.Initialize("itmDevision")
        '
        'cellSummaryRow1itmOtd
        '
        Me.cellSummaryRow1itmOtd.Initialize("itmOtd")
        '
        'cellSummaryRow1itmSum
        '
        Me.cellSummaryRow1itmSum.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmSum.Initialize("itmSum")
        '
        'frmOrderContextShowWareMovings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(904, 587)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrderContextShowWareMovings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Проводки по складу"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As Button
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmCode As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmCount As Xceed.Grid.Column
    Friend WithEvents itmPrice As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmDevision As Xceed.Grid.Column
    Friend WithEvents itmOtd As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmSum As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmCode As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmName As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmCount As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmPrice As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDevision As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmOtd As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmSum As Xceed.Grid.SummaryCell
End Class
