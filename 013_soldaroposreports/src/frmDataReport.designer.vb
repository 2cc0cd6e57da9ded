<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataReport
    Inherits DevExpress.XtraEditors.XtraForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataReport))
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
        Me.tapMain = New DevExpress.XtraTab.XtraTabPage()
        Me.cmbMode = New System.Windows.Forms.ComboBox()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tapSQL = New DevExpress.XtraTab.XtraTabPage()
        Me.txtSQL = New DevExpress.XtraEditors.MemoEdit()
        Me.toolSQL = New System.Windows.Forms.ToolStrip()
        Me.mnuParams = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tapParams = New DevExpress.XtraTab.XtraTabPage()
        Me.grdParams = New Xceed.Grid.GridControl()
        Me.parType = New Xceed.Grid.Column()
        Me.parTitle = New Xceed.Grid.Column()
        Me.parCode = New Xceed.Grid.Column()
        Me.parPos = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.mnuAddParam = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.tapRights = New DevExpress.XtraTab.XtraTabPage()
        Me.grdAccess = New Xceed.Grid.GridControl()
        Me.itmName = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.toolAccess = New System.Windows.Forms.ToolStrip()
        Me.btnAdd = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnAddUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAddRole = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDeleteAcc = New System.Windows.Forms.ToolStripButton()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapMain.SuspendLayout()
        Me.tapSQL.SuspendLayout()
        CType(Me.txtSQL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolSQL.SuspendLayout()
        Me.tapParams.SuspendLayout()
        CType(Me.grdParams, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.tapRights.SuspendLayout()
        CType(Me.grdAccess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolAccess.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Location = New System.Drawing.Point(12, 12)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedTabPage = Me.tapMain
        Me.tabPrimary.Size = New System.Drawing.Size(813, 566)
        Me.tabPrimary.TabIndex = 0
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapMain, Me.tapSQL, Me.tapParams, Me.tapRights})
        '
        'tapMain
        '
        Me.tapMain.Controls.Add(Me.cmbMode)
        Me.tapMain.Controls.Add(Me.txtTitle)
        Me.tapMain.Controls.Add(Me.Label2)
        Me.tapMain.Controls.Add(Me.Label1)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Size = New System.Drawing.Size(811, 541)
        Me.tapMain.Text = "Общее"
        '
        'cmbMode
        '
        Me.cmbMode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.FormattingEnabled = True
        Me.cmbMode.Items.AddRange(New Object() {"Экспорт табличных данных", "Заполнение шаблона"})
        Me.cmbMode.Location = New System.Drawing.Point(117, 49)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.Size = New System.Drawing.Size(673, 21)
        Me.cmbMode.TabIndex = 2
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(117, 22)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(673, 21)
        Me.txtTitle.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(68, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Режим:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Наименование:"
        '
        'tapSQL
        '
        Me.tapSQL.Controls.Add(Me.txtSQL)
        Me.tapSQL.Controls.Add(Me.toolSQL)
        Me.tapSQL.Name = "tapSQL"
        Me.tapSQL.Padding = New System.Windows.Forms.Padding(6)
        Me.tapSQL.Size = New System.Drawing.Size(811, 541)
        Me.tapSQL.Text = "Запрос"
        '
        'txtSQL
        '
        Me.txtSQL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSQL.Location = New System.Drawing.Point(6, 31)
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.Properties.Appearance.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtSQL.Properties.Appearance.Options.UseFont = True
        Me.txtSQL.Properties.WordWrap = False
        Me.txtSQL.Size = New System.Drawing.Size(799, 504)
        Me.txtSQL.TabIndex = 0
        '
        'toolSQL
        '
        Me.toolSQL.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuParams})
        Me.toolSQL.Location = New System.Drawing.Point(6, 6)
        Me.toolSQL.Name = "toolSQL"
        Me.toolSQL.Size = New System.Drawing.Size(799, 25)
        Me.toolSQL.TabIndex = 1
        Me.toolSQL.Text = "ToolStrip2"
        '
        'mnuParams
        '
        Me.mnuParams.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuParams.Name = "mnuParams"
        Me.mnuParams.Size = New System.Drawing.Size(84, 22)
        Me.mnuParams.Text = "Параметры"
        '
        'tapParams
        '
        Me.tapParams.Controls.Add(Me.grdParams)
        Me.tapParams.Controls.Add(Me.ToolStrip1)
        Me.tapParams.Name = "tapParams"
        Me.tapParams.Padding = New System.Windows.Forms.Padding(3)
        Me.tapParams.Size = New System.Drawing.Size(811, 541)
        Me.tapParams.Text = "Параметры"
        '
        'grdParams
        '
        Me.grdParams.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdParams.Columns.Add(Me.parType)
        Me.grdParams.Columns.Add(Me.parTitle)
        Me.grdParams.Columns.Add(Me.parCode)
        Me.grdParams.Columns.Add(Me.parPos)
        Me.grdParams.DataRowTemplate = Me.dataRowTemplate1
        Me.grdParams.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdParams.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdParams.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdParams.GridLineColor = System.Drawing.Color.LightGray
        Me.grdParams.HideSelection = True
        Me.grdParams.Location = New System.Drawing.Point(3, 28)
        Me.grdParams.Name = "grdParams"
        Me.grdParams.ReadOnly = True
        Me.grdParams.RowSelectorPane.Visible = False
        Me.grdParams.Size = New System.Drawing.Size(805, 510)
        Me.grdParams.TabIndex = 1
        Me.grdParams.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'parType
        '
        Me.parType.Title = "Тип"
        Me.parType.VisibleIndex = 2
        Me.parType.Initialize("parType", GetType(String))
        '
        'parTitle
        '
        Me.parTitle.Title = "Наименование"
        Me.parTitle.VisibleIndex = 0
        Me.parTitle.Width = 203
        Me.parTitle.Initialize("parTitle", GetType(String))
        '
        'parCode
        '
        Me.parCode.Title = "Код"
        Me.parCode.VisibleIndex = 1
        Me.parCode.Initialize("parCode", GetType(String))
        '
        'parPos
        '
        Me.parPos.Title = "Позиция"
        Me.parPos.VisibleIndex = 3
        Me.parPos.Width = 50
        Me.parPos.Initialize("parPos", GetType(Integer))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("parType")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("parTitle")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("parCode")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("parPos")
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
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("parType")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("parTitle")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("parCode")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("parPos")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddParam, Me.btnDelete})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(805, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'mnuAddParam
        '
        Me.mnuAddParam.Image = CType(resources.GetObject("mnuAddParam.Image"), System.Drawing.Image)
        Me.mnuAddParam.Name = "mnuAddParam"
        Me.mnuAddParam.Size = New System.Drawing.Size(88, 22)
        Me.mnuAddParam.Text = "Добавить"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'tapRights
        '
        Me.tapRights.Controls.Add(Me.grdAccess)
        Me.tapRights.Controls.Add(Me.toolAccess)
        Me.tapRights.Name = "tapRights"
        Me.tapRights.Padding = New System.Windows.Forms.Padding(3)
        Me.tapRights.Size = New System.Drawing.Size(811, 541)
        Me.tapRights.Text = "Доступ"
        '
        'grdAccess
        '
        Me.grdAccess.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdAccess.Columns.Add(Me.itmName)
        Me.grdAccess.DataRowTemplate = Me.dataRowTemplate2
        Me.grdAccess.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdAccess.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdAccess.GridLineColor = System.Drawing.Color.LightGray
        Me.grdAccess.HideSelection = True
        Me.grdAccess.Location = New System.Drawing.Point(3, 28)
        Me.grdAccess.Name = "grdAccess"
        Me.grdAccess.ReadOnly = True
        Me.grdAccess.RowSelectorPane.Visible = False
        Me.grdAccess.Size = New System.Drawing.Size(805, 510)
        Me.grdAccess.TabIndex = 1
        Me.grdAccess.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmName
        '
        Me.itmName.Title = "Сотрудник"
        Me.itmName.VisibleIndex = 0
        Me.itmName.Width = 564
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("itmName")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("itmName")
        '
        'toolAccess
        '
        Me.toolAccess.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdd, Me.btnDeleteAcc})
        Me.toolAccess.Location = New System.Drawing.Point(3, 3)
        Me.toolAccess.Name = "toolAccess"
        Me.toolAccess.Size = New System.Drawing.Size(805, 25)
        Me.toolAccess.TabIndex = 0
        Me.toolAccess.Text = "ToolStrip2"
        '
        'btnAdd
        '
        Me.btnAdd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddUser, Me.btnAddRole})
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(88, 22)
        Me.btnAdd.Text = "Добавить"
        '
        'btnAddUser
        '
        Me.btnAddUser.Name = "btnAddUser"
        Me.btnAddUser.Size = New System.Drawing.Size(133, 22)
        Me.btnAddUser.Text = "Сотрудник"
        '
        'btnAddRole
        '
        Me.btnAddRole.Name = "btnAddRole"
        Me.btnAddRole.Size = New System.Drawing.Size(133, 22)
        Me.btnAddRole.Text = "Роль"
        '
        'btnDeleteAcc
        '
        Me.btnDeleteAcc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDeleteAcc.Image = CType(resources.GetObject("btnDeleteAcc.Image"), System.Drawing.Image)
        Me.btnDeleteAcc.Name = "btnDeleteAcc"
        Me.btnDeleteAcc.Size = New System.Drawing.Size(23, 22)
        Me.btnDeleteAcc.Text = "Удалить"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(748, 584)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(667, 584)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Закрыть"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmDataReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(837, 619)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tabPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MinimizeBox = False
        Me.Name = "frmDataReport"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Редактирование выгрузки"
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapMain.ResumeLayout(False)
        Me.tapMain.PerformLayout()
        Me.tapSQL.ResumeLayout(False)
        Me.tapSQL.PerformLayout()
        CType(Me.txtSQL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolSQL.ResumeLayout(False)
        Me.toolSQL.PerformLayout()
        Me.tapParams.ResumeLayout(False)
        Me.tapParams.PerformLayout()
        CType(Me.grdParams, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tapRights.ResumeLayout(False)
        Me.tapRights.PerformLayout()
        CType(Me.grdAccess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolAccess.ResumeLayout(False)
        Me.toolAccess.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapMain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapSQL As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtSQL As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tapParams As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapRights As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grdParams As Xceed.Grid.GridControl
    Friend WithEvents parType As Xceed.Grid.Column
    Friend WithEvents parTitle As Xceed.Grid.Column
    Friend WithEvents parCode As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents parPos As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents mnuAddParam As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSQL As System.Windows.Forms.ToolStrip
    Friend WithEvents mnuParams As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents grdAccess As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents toolAccess As System.Windows.Forms.ToolStrip
    Friend WithEvents btnDeleteAcc As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnAddUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAddRole As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
