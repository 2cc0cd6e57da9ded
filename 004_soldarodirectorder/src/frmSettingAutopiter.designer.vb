<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettingAutopiter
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
        Me.grdLogins = New Xceed.Grid.GridControl()
        Me.itmPoint = New Xceed.Grid.Column()
        Me.itmLogin = New Xceed.Grid.Column()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.tapLogins = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.grdPrices = New Xceed.Grid.GridControl()
        Me.itmPrice = New Xceed.Grid.Column()
        Me.itmDiscount = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.InsertionRow1 = New Xceed.Grid.InsertionRow()
        Me.cellInsertionRow1itmPrice = New Xceed.Grid.InsertionCell()
        Me.cellInsertionRow1itmDiscount = New Xceed.Grid.InsertionCell()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2itmPoint = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2itmLogin = New Xceed.Grid.DataCell()
        CType(Me.grdLogins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapLogins.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.grdPrices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsertionRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdLogins
        '
        Me.grdLogins.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdLogins.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdLogins.Columns.Add(Me.itmPoint)
        Me.grdLogins.Columns.Add(Me.itmLogin)
        Me.grdLogins.DataRowTemplate = Me.dataRowTemplate2
        Me.grdLogins.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdLogins.GridLineColor = System.Drawing.Color.LightGray
        Me.grdLogins.Location = New System.Drawing.Point(3, 3)
        Me.grdLogins.Name = "grdLogins"
        Me.grdLogins.ReadOnly = True
        Me.grdLogins.RowSelectorPane.Visible = False
        Me.grdLogins.Size = New System.Drawing.Size(455, 314)
        Me.grdLogins.TabIndex = 0
        Me.grdLogins.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmPoint
        '
        Me.itmPoint.Title = "Торговая точка"
        Me.itmPoint.VisibleIndex = 0
        Me.itmPoint.Width = 269
        Me.itmPoint.Initialize("itmPoint", GetType(String))
        '
        'itmLogin
        '
        Me.itmLogin.ReadOnly = False
        Me.itmLogin.Title = "Логин"
        Me.itmLogin.VisibleIndex = 1
        Me.itmLogin.Initialize("itmLogin", GetType(String))
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmPoint")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmLogin")
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.tapLogins)
        Me.tabPrimary.Controls.Add(Me.TabPage1)
        Me.tabPrimary.Location = New System.Drawing.Point(9, 7)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(472, 346)
        Me.tabPrimary.TabIndex = 1
        '
        'tapLogins
        '
        Me.tapLogins.Controls.Add(Me.grdLogins)
        Me.tapLogins.Location = New System.Drawing.Point(4, 22)
        Me.tapLogins.Name = "tapLogins"
        Me.tapLogins.Padding = New System.Windows.Forms.Padding(3)
        Me.tapLogins.Size = New System.Drawing.Size(464, 320)
        Me.tapLogins.TabIndex = 0
        Me.tapLogins.Text = "Привязка паролей"
        Me.tapLogins.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.grdPrices)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(464, 320)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Сетка наценки"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'grdPrices
        '
        Me.grdPrices.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPrices.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdPrices.Columns.Add(Me.itmPrice)
        Me.grdPrices.Columns.Add(Me.itmDiscount)
        Me.grdPrices.DataRowTemplate = Me.dataRowTemplate1
        Me.grdPrices.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdPrices.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdPrices.FooterRows.Add(Me.InsertionRow1)
        Me.grdPrices.GridLineColor = System.Drawing.Color.LightGray
        Me.grdPrices.Location = New System.Drawing.Point(6, 6)
        Me.grdPrices.Name = "grdPrices"
        Me.grdPrices.Size = New System.Drawing.Size(452, 308)
        Me.grdPrices.TabIndex = 0
        '
        'itmPrice
        '
        Me.itmPrice.FormatSpecifier = "n"
        Me.itmPrice.Title = "Цена"
        Me.itmPrice.VisibleIndex = 0
        Me.itmPrice.Initialize("itmPrice", GetType(Double))
        '
        'itmDiscount
        '
        Me.itmDiscount.FormatSpecifier = "n"
        Me.itmDiscount.Title = "Наценка"
        Me.itmDiscount.VisibleIndex = 1
        Me.itmDiscount.Initialize("itmDiscount", GetType(Double))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmPrice")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmDiscount")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("itmPrice")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("itmDiscount")
        '
        'InsertionRow1
        '
        Me.InsertionRow1.Cells.Add(Me.cellInsertionRow1itmPrice)
        Me.InsertionRow1.Cells.Add(Me.cellInsertionRow1itmDiscount)
        Me.InsertionRow1.MinHeight = 21
        Me.InsertionRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellInsertionRow1itmPrice
        '
        Me.cellInsertionRow1itmPrice.Initialize("itmPrice")
        '
        'cellInsertionRow1itmDiscount
        '
        Me.cellInsertionRow1itmDiscount.Initialize("itmDiscount")
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(400, 359)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "ОК"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(319, 359)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2itmPoint)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2itmLogin)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2itmPoint
        '
        Me.celldataRowTemplate2itmPoint.Initialize("itmPoint")
        '
        'celldataRowTemplate2itmLogin
        '
        Me.celldataRowTemplate2itmLogin.Initialize("itmLogin")
        '
        'frmSettingAutopiter
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(487, 394)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tabPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettingAutopiter"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Настройка каталога иномарок"
        CType(Me.grdLogins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapLogins.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.grdPrices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsertionRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdLogins As Xceed.Grid.GridControl
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmPoint As Xceed.Grid.Column
    Friend WithEvents itmLogin As Xceed.Grid.Column
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents tabPrimary As System.Windows.Forms.TabControl
    Friend WithEvents tapLogins As System.Windows.Forms.TabPage
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents grdPrices As Xceed.Grid.GridControl
    Friend WithEvents itmPrice As Xceed.Grid.Column
    Friend WithEvents itmDiscount As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents InsertionRow1 As Xceed.Grid.InsertionRow
    Friend WithEvents cellInsertionRow1itmPrice As Xceed.Grid.InsertionCell
    Friend WithEvents cellInsertionRow1itmDiscount As Xceed.Grid.InsertionCell
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2itmPoint As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2itmLogin As Xceed.Grid.DataCell
End Class
