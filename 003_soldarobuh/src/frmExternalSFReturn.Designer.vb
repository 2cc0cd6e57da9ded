<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExternalSFReturn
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExternalSFReturn))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAccept = New System.Windows.Forms.ToolStripButton()
        Me.btnUnAccept = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIN = New System.Windows.Forms.TextBox()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lnkContract = New System.Windows.Forms.LinkLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.chkEDO = New System.Windows.Forms.CheckBox()
        Me.calApply = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grdLinks = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmDev = New Xceed.Grid.Column()
        Me.itmSumm = New Xceed.Grid.Column()
        Me.itmComment = New Xceed.Grid.Column()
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
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmName = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDev = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmSumm = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell()
        Me.toolLinks = New System.Windows.Forms.ToolStrip()
        Me.btnAddReclamation = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ctrlNalogs = New soldaro.buh.ctrlInvoiceNalogs()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CtrlExternalAttachments1 = New soldaro.buh.ctrlExternalAttachments()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolLinks.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator2, Me.btnAccept, Me.btnUnAccept})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(814, 25)
        Me.toolPrimary.TabIndex = 0
        Me.toolPrimary.Text = "ToolStrip1"
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(57, 22)
        Me.btnClose.Text = "Закрыть"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(23, 22)
        Me.btnSave.Text = "Сохранить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnAccept
        '
        Me.btnAccept.Image = CType(resources.GetObject("btnAccept.Image"), System.Drawing.Image)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(135, 22)
        Me.btnAccept.Text = "Провести документ"
        '
        'btnUnAccept
        '
        Me.btnUnAccept.Image = CType(resources.GetObject("btnUnAccept.Image"), System.Drawing.Image)
        Me.btnUnAccept.Name = "btnUnAccept"
        Me.btnUnAccept.Size = New System.Drawing.Size(136, 22)
        Me.btnUnAccept.Text = "Снять с проведения"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Входящий номер:"
        '
        'txtIN
        '
        Me.txtIN.Location = New System.Drawing.Point(119, 37)
        Me.txtIN.MaxLength = 50
        Me.txtIN.Name = "txtIN"
        Me.txtIN.Size = New System.Drawing.Size(136, 21)
        Me.txtIN.TabIndex = 2
        '
        'calDate
        '
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDate.Location = New System.Drawing.Point(286, 37)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(93, 21)
        Me.calDate.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(261, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "от"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(59, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Договор:"
        '
        'lnkContract
        '
        Me.lnkContract.AutoEllipsis = True
        Me.lnkContract.Location = New System.Drawing.Point(116, 112)
        Me.lnkContract.Name = "lnkContract"
        Me.lnkContract.Size = New System.Drawing.Size(494, 34)
        Me.lnkContract.TabIndex = 4
        Me.lnkContract.TabStop = True
        Me.lnkContract.Text = "не указан"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(35, 294)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Комментарий:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(119, 291)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(695, 21)
        Me.txtComment.TabIndex = 6
        '
        'chkEDO
        '
        Me.chkEDO.AutoSize = True
        Me.chkEDO.Location = New System.Drawing.Point(119, 87)
        Me.chkEDO.Name = "chkEDO"
        Me.chkEDO.Size = New System.Drawing.Size(131, 17)
        Me.chkEDO.TabIndex = 7
        Me.chkEDO.Text = "Получен электронно"
        Me.chkEDO.UseVisualStyleBackColor = True
        '
        'calApply
        '
        Me.calApply.Checked = False
        Me.calApply.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calApply.Location = New System.Drawing.Point(515, 34)
        Me.calApply.Name = "calApply"
        Me.calApply.ShowCheckBox = True
        Me.calApply.Size = New System.Drawing.Size(95, 21)
        Me.calApply.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(453, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "К зачету:"
        '
        'grdLinks
        '
        Me.grdLinks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdLinks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdLinks.Columns.Add(Me.itmID)
        Me.grdLinks.Columns.Add(Me.itmName)
        Me.grdLinks.Columns.Add(Me.itmDev)
        Me.grdLinks.Columns.Add(Me.itmSumm)
        Me.grdLinks.Columns.Add(Me.itmComment)
        Me.grdLinks.DataRowTemplate = Me.dataRowTemplate1
        Me.grdLinks.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdLinks.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdLinks.FooterRows.Add(Me.SummaryRow1)
        Me.grdLinks.GridLineColor = System.Drawing.Color.LightGray
        Me.grdLinks.HideSelection = True
        Me.grdLinks.Location = New System.Drawing.Point(6, 374)
        Me.grdLinks.Name = "grdLinks"
        Me.grdLinks.ReadOnly = True
        Me.grdLinks.RowSelectorPane.Visible = False
        Me.grdLinks.Size = New System.Drawing.Size(811, 304)
        Me.grdLinks.TabIndex = 13
        Me.grdLinks.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 71
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 1
        Me.itmName.Width = 248
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmDev
        '
        Me.itmDev.Title = "Подразделение"
        Me.itmDev.VisibleIndex = 2
        Me.itmDev.Width = 152
        Me.itmDev.Initialize("itmDev", GetType(String))
        '
        'itmSumm
        '
        Me.itmSumm.FormatSpecifier = "n"
        Me.itmSumm.Title = "Сумма"
        Me.itmSumm.VisibleIndex = 3
        Me.itmSumm.Initialize("itmSumm", GetType(Double))
        '
        'itmComment
        '
        Me.itmComment.ReadOnly = False
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 4
        Me.itmComment.Width = 207
        Me.itmComment.Initialize("itmComment", GetType(String))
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
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmName")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmDev")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmSumm")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmComment")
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
        Me.cellColumnManagerRow1Column11.Initialize("itmName")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmDev")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmSumm")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmComment")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmID)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmName)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDev)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmSumm)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmID
        '
        Me.cellSummaryRow1itmID.Initialize("itmID")
        '
        'cellSummaryRow1itmName
        '
        Me.cellSummaryRow1itmName.Initialize("itmName")
        '
        'cellSummaryRow1itmDev
        '
        Me.cellSummaryRow1itmDev.Initialize("itmDev")
        '
        'cellSummaryRow1itmSumm
        '
        Me.cellSummaryRow1itmSumm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cellSummaryRow1itmSumm.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmSumm.Initialize("itmSumm")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.Initialize("itmComment")
        '
        'toolLinks
        '
        Me.toolLinks.Dock = System.Windows.Forms.DockStyle.None
        Me.toolLinks.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddReclamation, Me.btnDelete})
        Me.toolLinks.Location = New System.Drawing.Point(3, 344)
        Me.toolLinks.Name = "toolLinks"
        Me.toolLinks.Size = New System.Drawing.Size(114, 25)
        Me.toolLinks.TabIndex = 14
        Me.toolLinks.Text = "ToolStrip1"
        '
        'btnAddReclamation
        '
        Me.btnAddReclamation.Image = CType(resources.GetObject("btnAddReclamation.Image"), System.Drawing.Image)
        Me.btnAddReclamation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAddReclamation.Name = "btnAddReclamation"
        Me.btnAddReclamation.Size = New System.Drawing.Size(79, 22)
        Me.btnAddReclamation.Text = "Добавить"
        Me.btnAddReclamation.ToolTipText = "Добавить рекламацию"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'ctrlNalogs
        '
        Me.ctrlNalogs.CanMinus = False
        Me.ctrlNalogs.Location = New System.Drawing.Point(119, 134)
        Me.ctrlNalogs.Name = "ctrlNalogs"
        Me.ctrlNalogs.OnlyNoNDS = False
        Me.ctrlNalogs.Size = New System.Drawing.Size(695, 149)
        Me.ctrlNalogs.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(71, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Сумма:"
        '
        'CtrlExternalAttachments1
        '
        Me.CtrlExternalAttachments1.AutoSize = True
        Me.CtrlExternalAttachments1.Location = New System.Drawing.Point(47, 315)
        Me.CtrlExternalAttachments1.Name = "CtrlExternalAttachments1"
        Me.CtrlExternalAttachments1.Size = New System.Drawing.Size(145, 21)
        Me.CtrlExternalAttachments1.TabIndex = 17
        '
        'frmExternalSFReturn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 687)
        Me.ControlBox = False
        Me.Controls.Add(Me.CtrlExternalAttachments1)
        Me.Controls.Add(Me.ctrlNalogs)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.toolLinks)
        Me.Controls.Add(Me.grdLinks)
        Me.Controls.Add(Me.calApply)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.chkEDO)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lnkContract)
        Me.Controls.Add(Me.calDate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtIN)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExternalSFReturn"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Счет-фактура по возвратам"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdLinks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolLinks.ResumeLayout(False)
        Me.toolLinks.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIN As System.Windows.Forms.TextBox
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lnkContract As System.Windows.Forms.LinkLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkEDO As System.Windows.Forms.CheckBox
    Friend WithEvents btnAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUnAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents calApply As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents grdLinks As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmDev As Xceed.Grid.Column
    Friend WithEvents itmSumm As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents toolLinks As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAddReclamation As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmName As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDev As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmSumm As Xceed.Grid.SummaryCell
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellSummaryRow1Column1 As Xceed.Grid.SummaryCell
    Friend WithEvents ctrlNalogs As soldaro.buh.ctrlInvoiceNalogs
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CtrlExternalAttachments1 As soldaro.buh.ctrlExternalAttachments
End Class
