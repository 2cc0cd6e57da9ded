<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlBonus
    Inherits System.Windows.Forms.UserControl

    'Пользовательский элемент управления (UserControl) переопределяет метод Dispose для очистки списка компонентов.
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
        Me.itmName = New Xceed.Grid.Column
        Me.itmContract = New Xceed.Grid.Column
        Me.itmByOut = New Xceed.Grid.Column
        Me.itmByPayment = New Xceed.Grid.Column
        Me.itmOut = New Xceed.Grid.Column
        Me.itmActive = New Xceed.Grid.Column
        Me.itmLockIfDrop = New Xceed.Grid.Column
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow
        Me.cellSummaryRow1itmName = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmContract = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmByOut = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmByPayment = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmOut = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column11 = New Xceed.Grid.SummaryCell
        Me.lnkCreate = New System.Windows.Forms.LinkLabel
        Me.lnkLinkTo = New System.Windows.Forms.LinkLabel
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmContract)
        Me.grdItems.Columns.Add(Me.itmByOut)
        Me.grdItems.Columns.Add(Me.itmByPayment)
        Me.grdItems.Columns.Add(Me.itmOut)
        Me.grdItems.Columns.Add(Me.itmActive)
        Me.grdItems.Columns.Add(Me.itmLockIfDrop)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.FooterRows.Add(Me.SummaryRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(3, 3)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.SingleClickEdit = True
        Me.grdItems.Size = New System.Drawing.Size(554, 169)
        Me.grdItems.TabIndex = 0
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmName
        '
        Me.itmName.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 0
        Me.itmName.Width = 169
        Me.itmName.Initialize("itmName", GetType(System.String))
        '
        'itmContract
        '
        Me.itmContract.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.itmContract.Title = "Номер"
        Me.itmContract.VisibleIndex = 1
        Me.itmContract.Width = 53
        Me.itmContract.Initialize("itmContract", GetType(System.Int32))
        '
        'itmByOut
        '
        Me.itmByOut.ReadOnly = False
        Me.itmByOut.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.itmByOut.Title = "По отгрузке"
        Me.itmByOut.VisibleIndex = 2
        Me.itmByOut.Width = 70
        Me.itmByOut.Initialize("itmByOut", GetType(System.Double))
        '
        'itmByPayment
        '
        Me.itmByPayment.ReadOnly = False
        Me.itmByPayment.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.itmByPayment.Title = "По оплате"
        Me.itmByPayment.VisibleIndex = 3
        Me.itmByPayment.Width = 70
        Me.itmByPayment.Initialize("itmByPayment", GetType(System.Double))
        '
        'itmOut
        '
        Me.itmOut.ReadOnly = False
        Me.itmOut.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.itmOut.Title = "Выдача"
        Me.itmOut.VisibleIndex = 4
        Me.itmOut.Width = 70
        Me.itmOut.Initialize("itmOut", GetType(System.Double))
        '
        'itmActive
        '
        Me.itmActive.Title = "Активен"
        Me.itmActive.VisibleIndex = 6
        Me.itmActive.Width = 52
        Me.itmActive.Initialize("itmActive", GetType(System.Boolean))
        '
        'itmLockIfDrop
        '
        Me.itmLockIfDrop.Title = "Блокировка при просрочке"
        Me.itmLockIfDrop.VisibleIndex = 5
        Me.itmLockIfDrop.Width = 41
        Me.itmLockIfDrop.Initialize("itmLockIfDrop", GetType(System.Boolean))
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
        Me.celldataRowTemplate1Column1.Initialize("itmName")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmContract")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmByOut")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmByPayment")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmOut")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmActive")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmLockIfDrop")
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
        Me.cellColumnManagerRow1Column1.Initialize("itmName")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmContract")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmByOut")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmByPayment")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmOut")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmActive")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmLockIfDrop")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmName)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmContract)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmByOut)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmByPayment)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmOut)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column11)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmName
        '
        Me.cellSummaryRow1itmName.Initialize("itmName")
        '
        'cellSummaryRow1itmContract
        '
        Me.cellSummaryRow1itmContract.Initialize("itmContract")
        '
        'cellSummaryRow1itmByOut
        '
        Me.cellSummaryRow1itmByOut.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmByOut.Initialize("itmByOut")
        '
        'cellSummaryRow1itmByPayment
        '
        Me.cellSummaryRow1itmByPayment.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmByPayment.Initialize("itmByPayment")
        '
        'cellSummaryRow1itmOut
        '
        Me.cellSummaryRow1itmOut.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmOut.Initialize("itmOut")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.Initialize("itmActive")
        '
        'cellSummaryRow1Column11
        '
        Me.cellSummaryRow1Column11.Initialize("itmLockIfDrop")
        '
        'lnkCreate
        '
        Me.lnkCreate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkCreate.AutoSize = True
        Me.lnkCreate.Location = New System.Drawing.Point(3, 179)
        Me.lnkCreate.Name = "lnkCreate"
        Me.lnkCreate.Size = New System.Drawing.Size(128, 13)
        Me.lnkCreate.TabIndex = 1
        Me.lnkCreate.TabStop = True
        Me.lnkCreate.Text = "Создать бонусный счет"
        '
        'lnkLinkTo
        '
        Me.lnkLinkTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkLinkTo.AutoSize = True
        Me.lnkLinkTo.Location = New System.Drawing.Point(143, 179)
        Me.lnkLinkTo.Name = "lnkLinkTo"
        Me.lnkLinkTo.Size = New System.Drawing.Size(143, 13)
        Me.lnkLinkTo.TabIndex = 2
        Me.lnkLinkTo.TabStop = True
        Me.lnkLinkTo.Text = "Привязать существующий"
        '
        'ctrlBonus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lnkLinkTo)
        Me.Controls.Add(Me.lnkCreate)
        Me.Controls.Add(Me.grdItems)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "ctrlBonus"
        Me.Size = New System.Drawing.Size(560, 199)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmContract As Xceed.Grid.Column
    Friend WithEvents itmByOut As Xceed.Grid.Column
    Friend WithEvents itmByPayment As Xceed.Grid.Column
    Friend WithEvents itmOut As Xceed.Grid.Column
    Friend WithEvents itmActive As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmName As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmContract As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmByOut As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmByPayment As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmOut As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1Column1 As Xceed.Grid.SummaryCell
    Friend WithEvents itmLockIfDrop As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellSummaryRow1Column11 As Xceed.Grid.SummaryCell
    Friend WithEvents lnkCreate As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkLinkTo As System.Windows.Forms.LinkLabel

End Class
