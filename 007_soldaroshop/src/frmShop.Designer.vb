<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShop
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShop))
        Me.btnOK = New Janus.Windows.EditControls.UIButton
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.tabPrimary = New System.Windows.Forms.TabControl
        Me.tapPrimary = New System.Windows.Forms.TabPage
        Me.lnkTown = New System.Windows.Forms.LinkLabel
        Me.txtCoords = New System.Windows.Forms.TextBox
        Me.lnkFirm = New System.Windows.Forms.LinkLabel
        Me.lnkDirector = New System.Windows.Forms.LinkLabel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkIsolateEnds = New System.Windows.Forms.CheckBox
        Me.txtTelephone = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.chkIsOn = New System.Windows.Forms.CheckBox
        Me.txtShot = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tapDevisions = New System.Windows.Forms.TabPage
        Me.grdDevisions = New Xceed.Grid.GridControl
        Me.itmName = New Xceed.Grid.Column
        Me.itmType = New Xceed.Grid.Column
        Me.otdOfficial = New Xceed.Grid.Column
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell
        Me.toolPrimary = New System.Windows.Forms.ToolStrip
        Me.btnAdd = New System.Windows.Forms.ToolStripButton
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.tapMail = New System.Windows.Forms.TabPage
        Me.ctrlMail = New soldaro.pos.ctrlMailSettings
        Me.Label9 = New System.Windows.Forms.Label
        Me.tapExt = New System.Windows.Forms.TabPage
        Me.Label10 = New System.Windows.Forms.Label
        Me.numJalsania = New System.Windows.Forms.NumericUpDown
        Me.tabPrimary.SuspendLayout()
        Me.tapPrimary.SuspendLayout()
        Me.tapDevisions.SuspendLayout()
        CType(Me.grdDevisions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolPrimary.SuspendLayout()
        Me.tapMail.SuspendLayout()
        Me.tapExt.SuspendLayout()
        CType(Me.numJalsania, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(475, 418)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(394, 418)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Закрыть"
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.tapPrimary)
        Me.tabPrimary.Controls.Add(Me.tapDevisions)
        Me.tabPrimary.Controls.Add(Me.tapMail)
        Me.tabPrimary.Controls.Add(Me.tapExt)
        Me.tabPrimary.Location = New System.Drawing.Point(12, 12)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(538, 400)
        Me.tabPrimary.TabIndex = 2
        '
        'tapPrimary
        '
        Me.tapPrimary.Controls.Add(Me.lnkTown)
        Me.tapPrimary.Controls.Add(Me.txtCoords)
        Me.tapPrimary.Controls.Add(Me.lnkFirm)
        Me.tapPrimary.Controls.Add(Me.lnkDirector)
        Me.tapPrimary.Controls.Add(Me.Label7)
        Me.tapPrimary.Controls.Add(Me.Label8)
        Me.tapPrimary.Controls.Add(Me.Label6)
        Me.tapPrimary.Controls.Add(Me.chkIsolateEnds)
        Me.tapPrimary.Controls.Add(Me.txtTelephone)
        Me.tapPrimary.Controls.Add(Me.txtAddress)
        Me.tapPrimary.Controls.Add(Me.chkIsOn)
        Me.tapPrimary.Controls.Add(Me.txtShot)
        Me.tapPrimary.Controls.Add(Me.txtName)
        Me.tapPrimary.Controls.Add(Me.Label5)
        Me.tapPrimary.Controls.Add(Me.Label3)
        Me.tapPrimary.Controls.Add(Me.Label4)
        Me.tapPrimary.Controls.Add(Me.Label2)
        Me.tapPrimary.Controls.Add(Me.Label1)
        Me.tapPrimary.Location = New System.Drawing.Point(4, 22)
        Me.tapPrimary.Name = "tapPrimary"
        Me.tapPrimary.Padding = New System.Windows.Forms.Padding(3)
        Me.tapPrimary.Size = New System.Drawing.Size(530, 374)
        Me.tapPrimary.TabIndex = 0
        Me.tapPrimary.Text = "Основные сведения"
        Me.tapPrimary.UseVisualStyleBackColor = True
        '
        'lnkTown
        '
        Me.lnkTown.AutoSize = True
        Me.lnkTown.Location = New System.Drawing.Point(110, 201)
        Me.lnkTown.Name = "lnkTown"
        Me.lnkTown.Size = New System.Drawing.Size(57, 13)
        Me.lnkTown.TabIndex = 11
        Me.lnkTown.TabStop = True
        Me.lnkTown.Text = "не указан"
        '
        'txtCoords
        '
        Me.txtCoords.Location = New System.Drawing.Point(113, 228)
        Me.txtCoords.MaxLength = 30
        Me.txtCoords.Name = "txtCoords"
        Me.txtCoords.Size = New System.Drawing.Size(205, 21)
        Me.txtCoords.TabIndex = 10
        '
        'lnkFirm
        '
        Me.lnkFirm.AutoSize = True
        Me.lnkFirm.Location = New System.Drawing.Point(111, 297)
        Me.lnkFirm.Name = "lnkFirm"
        Me.lnkFirm.Size = New System.Drawing.Size(57, 13)
        Me.lnkFirm.TabIndex = 9
        Me.lnkFirm.TabStop = True
        Me.lnkFirm.Text = "не указан"
        '
        'lnkDirector
        '
        Me.lnkDirector.AutoSize = True
        Me.lnkDirector.Location = New System.Drawing.Point(111, 271)
        Me.lnkDirector.Name = "lnkDirector"
        Me.lnkDirector.Size = New System.Drawing.Size(57, 13)
        Me.lnkDirector.TabIndex = 9
        Me.lnkDirector.TabStop = True
        Me.lnkDirector.Text = "не указан"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(31, 297)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Организация:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(66, 201)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Город:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(23, 271)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Руководитель:"
        '
        'chkIsolateEnds
        '
        Me.chkIsolateEnds.AutoSize = True
        Me.chkIsolateEnds.Location = New System.Drawing.Point(114, 173)
        Me.chkIsolateEnds.Name = "chkIsolateEnds"
        Me.chkIsolateEnds.Size = New System.Drawing.Size(253, 17)
        Me.chkIsolateEnds.TabIndex = 7
        Me.chkIsolateEnds.Text = "Изолировать складские остатки по отделам"
        Me.chkIsolateEnds.UseVisualStyleBackColor = True
        '
        'txtTelephone
        '
        Me.txtTelephone.Location = New System.Drawing.Point(114, 133)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(204, 21)
        Me.txtTelephone.TabIndex = 4
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(114, 102)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(381, 21)
        Me.txtAddress.TabIndex = 3
        '
        'chkIsOn
        '
        Me.chkIsOn.AutoSize = True
        Me.chkIsOn.Location = New System.Drawing.Point(114, 79)
        Me.chkIsOn.Name = "chkIsOn"
        Me.chkIsOn.Size = New System.Drawing.Size(69, 17)
        Me.chkIsOn.TabIndex = 2
        Me.chkIsOn.Text = "Активна"
        Me.chkIsOn.UseVisualStyleBackColor = True
        '
        'txtShot
        '
        Me.txtShot.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShot.Location = New System.Drawing.Point(114, 49)
        Me.txtShot.MaxLength = 15
        Me.txtShot.Name = "txtShot"
        Me.txtShot.Size = New System.Drawing.Size(140, 21)
        Me.txtShot.TabIndex = 1
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(114, 22)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(381, 21)
        Me.txtName.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(32, 231)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Координаты:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(53, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Телефон:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(60, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Кратко:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(66, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Адрес:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Наименование:"
        '
        'tapDevisions
        '
        Me.tapDevisions.Controls.Add(Me.grdDevisions)
        Me.tapDevisions.Controls.Add(Me.toolPrimary)
        Me.tapDevisions.Location = New System.Drawing.Point(4, 22)
        Me.tapDevisions.Name = "tapDevisions"
        Me.tapDevisions.Padding = New System.Windows.Forms.Padding(3)
        Me.tapDevisions.Size = New System.Drawing.Size(530, 374)
        Me.tapDevisions.TabIndex = 1
        Me.tapDevisions.Text = "Отделы"
        Me.tapDevisions.UseVisualStyleBackColor = True
        '
        'grdDevisions
        '
        Me.grdDevisions.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdDevisions.Columns.Add(Me.itmName)
        Me.grdDevisions.Columns.Add(Me.itmType)
        Me.grdDevisions.Columns.Add(Me.otdOfficial)
        Me.grdDevisions.DataRowTemplate = Me.dataRowTemplate1
        Me.grdDevisions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDevisions.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdDevisions.GridLineColor = System.Drawing.Color.LightGray
        Me.grdDevisions.HideSelection = True
        Me.grdDevisions.Location = New System.Drawing.Point(3, 28)
        Me.grdDevisions.Name = "grdDevisions"
        Me.grdDevisions.ReadOnly = True
        Me.grdDevisions.RowSelectorPane.Visible = False
        Me.grdDevisions.Size = New System.Drawing.Size(524, 343)
        Me.grdDevisions.TabIndex = 1
        Me.grdDevisions.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 0
        Me.itmName.Width = 132
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmType
        '
        Me.itmType.Title = "Вид"
        Me.itmType.VisibleIndex = 2
        Me.itmType.Width = 122
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'otdOfficial
        '
        Me.otdOfficial.Title = "Бренд"
        Me.otdOfficial.VisibleIndex = 1
        Me.otdOfficial.Width = 211
        Me.otdOfficial.Initialize("otdOfficial", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmName")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmType")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("otdOfficial")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmName")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmType")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("otdOfficial")
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdd, Me.btnDelete, Me.ToolStripSeparator1, Me.btnRefresh})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(524, 25)
        Me.toolPrimary.TabIndex = 0
        '
        'btnAdd
        '
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(79, 22)
        Me.btnAdd.Text = "Добавить"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'tapMail
        '
        Me.tapMail.Controls.Add(Me.ctrlMail)
        Me.tapMail.Controls.Add(Me.Label9)
        Me.tapMail.Location = New System.Drawing.Point(4, 22)
        Me.tapMail.Name = "tapMail"
        Me.tapMail.Padding = New System.Windows.Forms.Padding(3)
        Me.tapMail.Size = New System.Drawing.Size(530, 374)
        Me.tapMail.TabIndex = 2
        Me.tapMail.Text = "Почта"
        Me.tapMail.UseVisualStyleBackColor = True
        '
        'ctrlMail
        '
        Me.ctrlMail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ctrlMail.Location = New System.Drawing.Point(13, 38)
        Me.ctrlMail.Name = "ctrlMail"
        Me.ctrlMail.Size = New System.Drawing.Size(504, 282)
        Me.ctrlMail.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(278, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Параметры общей электронной почты для магазина."
        '
        'tapExt
        '
        Me.tapExt.Controls.Add(Me.numJalsania)
        Me.tapExt.Controls.Add(Me.Label10)
        Me.tapExt.Location = New System.Drawing.Point(4, 22)
        Me.tapExt.Name = "tapExt"
        Me.tapExt.Padding = New System.Windows.Forms.Padding(3)
        Me.tapExt.Size = New System.Drawing.Size(530, 374)
        Me.tapExt.TabIndex = 3
        Me.tapExt.Text = "Прочее"
        Me.tapExt.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "JALSANIA ID:"
        '
        'numJalsania
        '
        Me.numJalsania.Location = New System.Drawing.Point(89, 22)
        Me.numJalsania.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numJalsania.Name = "numJalsania"
        Me.numJalsania.Size = New System.Drawing.Size(82, 21)
        Me.numJalsania.TabIndex = 1
        '
        'frmShop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(562, 453)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShop"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Подразделение"
        Me.tabPrimary.ResumeLayout(False)
        Me.tapPrimary.ResumeLayout(False)
        Me.tapPrimary.PerformLayout()
        Me.tapDevisions.ResumeLayout(False)
        Me.tapDevisions.PerformLayout()
        CType(Me.grdDevisions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        Me.tapMail.ResumeLayout(False)
        Me.tapMail.PerformLayout()
        Me.tapExt.ResumeLayout(False)
        Me.tapExt.PerformLayout()
        CType(Me.numJalsania, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents tabPrimary As System.Windows.Forms.TabControl
    Friend WithEvents tapPrimary As System.Windows.Forms.TabPage
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tapDevisions As System.Windows.Forms.TabPage
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdDevisions As Xceed.Grid.GridControl
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents chkIsOn As System.Windows.Forms.CheckBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTelephone As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents txtShot As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkIsolateEnds As System.Windows.Forms.CheckBox
    Friend WithEvents lnkDirector As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tapMail As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ctrlMail As soldaro.pos.ctrlMailSettings
    Friend WithEvents otdOfficial As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCoords As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lnkFirm As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkTown As System.Windows.Forms.LinkLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tapExt As System.Windows.Forms.TabPage
    Friend WithEvents numJalsania As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label

End Class
