<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectKKMContract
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
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmBalance = New Xceed.Grid.Column()
        Me.itmTitle = New Xceed.Grid.Column()
        Me.itmFirm = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmBalance)
        Me.grdItems.Columns.Add(Me.itmTitle)
        Me.grdItems.Columns.Add(Me.itmFirm)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(12, 11)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.grdItems.Size = New System.Drawing.Size(805, 321)
        Me.grdItems.TabIndex = 0
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 59
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmType
        '
        Me.itmType.Title = "Вид"
        Me.itmType.VisibleIndex = 3
        Me.itmType.Width = 126
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmBalance
        '
        Me.itmBalance.FormatSpecifier = "n"
        Me.itmBalance.Title = "Баланс"
        Me.itmBalance.VisibleIndex = 1
        Me.itmBalance.Width = 101
        Me.itmBalance.Initialize("itmBalance", GetType(Double))
        '
        'itmTitle
        '
        Me.itmTitle.Title = "Наименование"
        Me.itmTitle.VisibleIndex = 2
        Me.itmTitle.Width = 279
        Me.itmTitle.Initialize("itmTitle", GetType(String))
        '
        'itmFirm
        '
        Me.itmFirm.Title = "Предприятие"
        Me.itmFirm.VisibleIndex = 4
        Me.itmFirm.Width = 215
        Me.itmFirm.Initialize("itmFirm", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.ForeColor = System.Drawing.Color.DimGray
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmType")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column12.Initialize("itmBalance")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmTitle")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmFirm")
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
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmType")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmBalance")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmTitle")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmFirm")
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(742, 338)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmSelectKKMContract
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(829, 373)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grdItems)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectKKMContract"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Укажите кассовый договор/сейф"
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
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents itmBalance As Xceed.Grid.Column
    Friend WithEvents itmTitle As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmFirm As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
End Class
