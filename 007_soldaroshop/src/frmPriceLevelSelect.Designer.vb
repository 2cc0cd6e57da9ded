<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPriceLevelSelect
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
    Me.dataRowTemplate1 = New Xceed.Grid.DataRow
    Me.GroupByRow1 = New Xceed.Grid.GroupByRow
    Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
    Me.itmID = New Xceed.Grid.Column
    Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
    Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
    Me.itmName = New Xceed.Grid.Column
    Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
    Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
    CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'btnCancel
    '
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Location = New System.Drawing.Point(527, 355)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(75, 23)
    Me.btnCancel.TabIndex = 0
    Me.btnCancel.Text = "Отмена"
    Me.btnCancel.UseVisualStyleBackColor = True
    '
    'grdItems
    '
    Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.grdItems.Columns.Add(Me.itmID)
    Me.grdItems.Columns.Add(Me.itmName)
    Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
    Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
    Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
    Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
    Me.grdItems.Location = New System.Drawing.Point(12, 12)
    Me.grdItems.Name = "grdItems"
    Me.grdItems.ReadOnly = True
    Me.grdItems.RowSelectorPane.Visible = False
    Me.grdItems.Size = New System.Drawing.Size(590, 337)
    Me.grdItems.TabIndex = 1
    Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
    '
    'dataRowTemplate1
    '
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
    Me.dataRowTemplate1.MinHeight = 21
    Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
    '
    'GroupByRow1
    '
    Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
    '
    'ColumnManagerRow1
    '
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
    '
    'itmID
    '
    Me.itmID.Title = "Рег. №"
    Me.itmID.VisibleIndex = 0
    Me.itmID.Width = 44
    Me.itmID.Initialize("itmID", GetType(Integer))
    '
    'cellColumnManagerRow1Column1
    '
    Me.cellColumnManagerRow1Column1.Initialize("itmID")
    '
    'celldataRowTemplate1Column1
    '
    Me.celldataRowTemplate1Column1.Initialize("itmID")
    '
    'itmName
    '
    Me.itmName.Title = "Наименование"
    Me.itmName.VisibleIndex = 1
    Me.itmName.Width = 502
    Me.itmName.Initialize("itmName", GetType(String))
    '
    'cellColumnManagerRow1Column11
    '
    Me.cellColumnManagerRow1Column11.Initialize("itmName")
    '
    'celldataRowTemplate1Column11
    '
    Me.celldataRowTemplate1Column11.Initialize("itmName")
    '
    'frmPriceLevelSelect
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(614, 390)
    Me.ControlBox = False
    Me.Controls.Add(Me.grdItems)
    Me.Controls.Add(Me.btnCancel)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmPriceLevelSelect"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Уровень цен на сайте"
    CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents grdItems As Xceed.Grid.GridControl
  Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
  Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
  Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
  Friend WithEvents itmID As Xceed.Grid.Column
  Friend WithEvents itmName As Xceed.Grid.Column
  Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
  Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
End Class
