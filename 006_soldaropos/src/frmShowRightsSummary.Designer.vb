<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowRightsSummary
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
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.itmManager = New Xceed.Grid.Column
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        Me.itmDevision = New Xceed.Grid.Column
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        Me.itmGroup = New Xceed.Grid.Column
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell
        Me.itmRightSetting = New Xceed.Grid.Column
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell
        Me.itmSource = New Xceed.Grid.Column
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.itmOtdel = New Xceed.Grid.Column
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell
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
        Me.grdItems.Columns.Add(Me.itmManager)
        Me.grdItems.Columns.Add(Me.itmDevision)
        Me.grdItems.Columns.Add(Me.itmGroup)
        Me.grdItems.Columns.Add(Me.itmRightSetting)
        Me.grdItems.Columns.Add(Me.itmSource)
        Me.grdItems.Columns.Add(Me.itmOtdel)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(12, 29)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        '
        '
        '
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(879, 483)
        Me.grdItems.TabIndex = 0
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        '
        'itmManager
        '
        Me.itmManager.Title = "Сотрудник"
        Me.itmManager.VisibleIndex = 0
        Me.itmManager.Width = 209
        '
        '
        '
        Me.itmManager.Initialize("itmManager", GetType(String))
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmManager")
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmManager")
        '
        'itmDevision
        '
        Me.itmDevision.Title = "Подразделение"
        Me.itmDevision.VisibleIndex = 1
        Me.itmDevision.Width = 142
        '
        '
        '
        Me.itmDevision.Initialize("itmDevision", GetType(String))
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmDevision")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmDevision")
        '
        'itmGroup
        '
        Me.itmGroup.Title = "Группа"
        Me.itmGroup.VisibleIndex = 3
        Me.itmGroup.Width = 117
        '
        '
        '
        Me.itmGroup.Initialize("itmGroup", GetType(String))
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmGroup")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmGroup")
        '
        'itmRightSetting
        '
        Me.itmRightSetting.Title = "Значение"
        Me.itmRightSetting.VisibleIndex = 5
        Me.itmRightSetting.Width = 136
        '
        '
        '
        Me.itmRightSetting.Initialize("itmRightSetting", GetType(String))
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmRightSetting")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmRightSetting")
        '
        'itmSource
        '
        Me.itmSource.Title = "Источник"
        Me.itmSource.VisibleIndex = 4
        '
        '
        '
        Me.itmSource.Initialize("itmSource", GetType(String))
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmSource")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmSource")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(295, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Субъекты для которых явно определно право доступа:"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(816, 518)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'itmOtdel
        '
        Me.itmOtdel.Title = "Отдел"
        Me.itmOtdel.VisibleIndex = 2
        Me.itmOtdel.Width = 134
        '
        '
        '
        Me.itmOtdel.Initialize("itmOtdel", GetType(String))
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmOtdel")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmOtdel")
        '
        'frmShowRightsSummary
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(903, 553)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grdItems)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShowRightsSummary"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Состояние разрешений"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmManager As Xceed.Grid.Column
    Friend WithEvents itmDevision As Xceed.Grid.Column
    Friend WithEvents itmGroup As Xceed.Grid.Column
    Friend WithEvents itmRightSetting As Xceed.Grid.Column
    Friend WithEvents itmSource As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents itmOtdel As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
End Class
