<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlPersonalWorkCost
    Inherits System.Windows.Forms.UserControl

    'UserControl переопределяет метод Dispose для очистки списка компонентов.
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
        Me.chkPersonalNorms = New System.Windows.Forms.CheckBox()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.itmClass = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.itmCost = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkPersonalNorms
        '
        Me.chkPersonalNorms.AutoSize = True
        Me.chkPersonalNorms.BackColor = System.Drawing.Color.Transparent
        Me.chkPersonalNorms.Location = New System.Drawing.Point(3, 3)
        Me.chkPersonalNorms.Name = "chkPersonalNorms"
        Me.chkPersonalNorms.Size = New System.Drawing.Size(134, 17)
        Me.chkPersonalNorms.TabIndex = 3
        Me.chkPersonalNorms.Text = "Персональные цены:"
        Me.chkPersonalNorms.UseVisualStyleBackColor = False
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmClass)
        Me.grdItems.Columns.Add(Me.itmCost)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(138, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(438, 161)
        Me.grdItems.TabIndex = 4
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        '
        'itmClass
        '
        Me.itmClass.Title = "Класс"
        Me.itmClass.VisibleIndex = 0
        Me.itmClass.Width = 219
        Me.itmClass.Initialize("itmClass", GetType(String))
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmClass")
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmClass")
        '
        'itmCost
        '
        Me.itmCost.FormatSpecifier = "n"
        Me.itmCost.ReadOnly = False
        Me.itmCost.Title = "Цена за н-ч"
        Me.itmCost.VisibleIndex = 1
        Me.itmCost.Initialize("itmCost", GetType(Double))
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmCost")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.NullText = "Нет"
        Me.celldataRowTemplate1Column11.Initialize("itmCost")
        '
        'ctrlPersonalWorkCost
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.chkPersonalNorms)
        Me.Enabled = False
        Me.Name = "ctrlPersonalWorkCost"
        Me.Size = New System.Drawing.Size(577, 162)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkPersonalNorms As System.Windows.Forms.CheckBox
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmClass As Xceed.Grid.Column
    Friend WithEvents itmCost As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell

End Class
