<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWareCheckCloserMoving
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmCode = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmInDoc = New Xceed.Grid.Column()
        Me.itmFact = New Xceed.Grid.Column()
        Me.itmToDrop = New Xceed.Grid.Column()
        Me.itmBack = New Xceed.Grid.Column()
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
        Me.itmComment = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.itmOver = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(1088, 522)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "Завершить"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(1007, 522)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmInDoc)
        Me.grdItems.Columns.Add(Me.itmFact)
        Me.grdItems.Columns.Add(Me.itmToDrop)
        Me.grdItems.Columns.Add(Me.itmBack)
        Me.grdItems.Columns.Add(Me.itmComment)
        Me.grdItems.Columns.Add(Me.itmOver)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(12, 11)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1151, 498)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmCode
        '
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 0
        Me.itmCode.Width = 67
        Me.itmCode.Initialize("itmCode", GetType(Integer))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 1
        Me.itmName.Width = 357
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmInDoc
        '
        Me.itmInDoc.Title = "По документу"
        Me.itmInDoc.VisibleIndex = 2
        Me.itmInDoc.Width = 81
        Me.itmInDoc.Initialize("itmInDoc", GetType(Double))
        '
        'itmFact
        '
        Me.itmFact.Title = "Фактически"
        Me.itmFact.VisibleIndex = 3
        Me.itmFact.Width = 84
        Me.itmFact.Initialize("itmFact", GetType(Double))
        '
        'itmToDrop
        '
        Me.itmToDrop.Title = "К списанию"
        Me.itmToDrop.VisibleIndex = 4
        Me.itmToDrop.Width = 87
        Me.itmToDrop.Initialize("itmToDrop", GetType(Double))
        '
        'itmBack
        '
        Me.itmBack.Title = "Недостача"
        Me.itmBack.VisibleIndex = 5
        Me.itmBack.Width = 77
        Me.itmBack.Initialize("itmBack", GetType(Double))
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
        Me.celldataRowTemplate1Column12.Initialize("itmInDoc")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmFact")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmToDrop")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmBack")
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
        Me.cellColumnManagerRow1Column12.Initialize("itmInDoc")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmFact")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmToDrop")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmBack")
        '
        'itmComment
        '
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 7
        Me.itmComment.Width = 301
        Me.itmComment.Initialize("itmComment", GetType(String))
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmComment")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmComment")
        '
        'itmOver
        '
        Me.itmOver.Title = "Излишки"
        Me.itmOver.VisibleIndex = 6
        Me.itmOver.Width = 73
        Me.itmOver.Initialize("itmOver", GetType(Double))
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmOver")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmOver")
        '
        'frmWareCheckCloserMoving
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(1175, 557)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWareCheckCloserMoving"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Обработка расхождений"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmCode As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmInDoc As Xceed.Grid.Column
    Friend WithEvents itmFact As Xceed.Grid.Column
    Friend WithEvents itmToDrop As Xceed.Grid.Column
    Friend WithEvents itmBack As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmOver As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
End Class
