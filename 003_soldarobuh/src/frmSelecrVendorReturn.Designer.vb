<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelecrVendorReturn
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
        Me.grdItems = New Xceed.Grid.GridControl
        Me.itmID = New Xceed.Grid.Column
        Me.itmDate = New Xceed.Grid.Column
        Me.itmSrcDoc = New Xceed.Grid.Column
        Me.intSrcNum = New Xceed.Grid.Column
        Me.itnSrcDate = New Xceed.Grid.Column
        Me.itmDoc = New Xceed.Grid.Column
        Me.itmDocNum = New Xceed.Grid.Column
        Me.itmDocDate = New Xceed.Grid.Column
        Me.itmSum = New Xceed.Grid.Column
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
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow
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
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmSrcDoc)
        Me.grdItems.Columns.Add(Me.intSrcNum)
        Me.grdItems.Columns.Add(Me.itnSrcDate)
        Me.grdItems.Columns.Add(Me.itmDoc)
        Me.grdItems.Columns.Add(Me.itmDocNum)
        Me.grdItems.Columns.Add(Me.itmDocDate)
        Me.grdItems.Columns.Add(Me.itmSum)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(12, 12)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(895, 488)
        Me.grdItems.TabIndex = 0
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 72
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "d"
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 1
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmSrcDoc
        '
        Me.itmSrcDoc.Title = "Накладная"
        Me.itmSrcDoc.VisibleIndex = 3
        Me.itmSrcDoc.Initialize("itmSrcDoc", GetType(Integer))
        '
        'intSrcNum
        '
        Me.intSrcNum.Title = "Номер"
        Me.intSrcNum.VisibleIndex = 4
        Me.intSrcNum.Initialize("intSrcNum", GetType(String))
        '
        'itnSrcDate
        '
        Me.itnSrcDate.FormatSpecifier = "d"
        Me.itnSrcDate.Title = "Дата"
        Me.itnSrcDate.VisibleIndex = 5
        Me.itnSrcDate.Initialize("itnSrcDate", GetType(Date))
        '
        'itmDoc
        '
        Me.itmDoc.Title = "Счет-фактура"
        Me.itmDoc.VisibleIndex = 6
        Me.itmDoc.Initialize("itmDoc", GetType(Integer))
        '
        'itmDocNum
        '
        Me.itmDocNum.Title = "Номер"
        Me.itmDocNum.VisibleIndex = 7
        Me.itmDocNum.Initialize("itmDocNum", GetType(String))
        '
        'itmDocDate
        '
        Me.itmDocDate.FormatSpecifier = "d"
        Me.itmDocDate.Title = "Дата"
        Me.itmDocDate.VisibleIndex = 8
        Me.itmDocDate.Initialize("itmDocDate", GetType(Date))
        '
        'itmSum
        '
        Me.itmSum.FormatSpecifier = "n"
        Me.itmSum.Title = "Сумма"
        Me.itmSum.VisibleIndex = 2
        Me.itmSum.Initialize("itmSum", GetType(Double))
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
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmDate")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmSrcDoc")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("intSrcNum")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itnSrcDate")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmDoc")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmDocNum")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmDocDate")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmSum")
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
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmSrcDoc")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("intSrcNum")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itnSrcDate")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmDoc")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmDocNum")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmDocDate")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmSum")
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(832, 515)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmSelecrVendorReturn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(919, 550)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grdItems)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelecrVendorReturn"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents itmSrcDoc As Xceed.Grid.Column
    Friend WithEvents intSrcNum As Xceed.Grid.Column
    Friend WithEvents itnSrcDate As Xceed.Grid.Column
    Friend WithEvents itmDoc As Xceed.Grid.Column
    Friend WithEvents itmDocNum As Xceed.Grid.Column
    Friend WithEvents itmDocDate As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmSum As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
End Class
