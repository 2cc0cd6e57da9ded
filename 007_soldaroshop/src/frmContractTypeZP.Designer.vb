<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractTypeZP
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContractTypeZP))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.tapMain = New System.Windows.Forms.TabPage()
        Me.chkUnlim = New System.Windows.Forms.CheckBox()
        Me.calTill = New System.Windows.Forms.DateTimePicker()
        Me.lnkClient = New System.Windows.Forms.LinkLabel()
        Me.cmbUser = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.disDiscounts = New ctrlContractDiscounts()
        Me.tapWorks = New System.Windows.Forms.TabPage()
        Me.CtrlPersonalWorkCost1 = New ctrlPersonalWorkCost()
        Me.toolPrimary.SuspendLayout
        Me.tabPrimary.SuspendLayout
        Me.tapMain.SuspendLayout
        Me.TabPage2.SuspendLayout
        Me.tapWorks.SuspendLayout
        Me.SuspendLayout
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSave})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(536, 25)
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
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"),System.Drawing.Image)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(23, 22)
        Me.btnSave.Text = "Сохранить"
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.tapMain)
        Me.tabPrimary.Controls.Add(Me.TabPage2)
        Me.tabPrimary.Controls.Add(Me.tapWorks)
        Me.tabPrimary.Location = New System.Drawing.Point(6, 31)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(530, 289)
        Me.tabPrimary.TabIndex = 1
        '
        'tapMain
        '
        Me.tapMain.Controls.Add(Me.chkUnlim)
        Me.tapMain.Controls.Add(Me.calTill)
        Me.tapMain.Controls.Add(Me.lnkClient)
        Me.tapMain.Controls.Add(Me.cmbUser)
        Me.tapMain.Controls.Add(Me.Label2)
        Me.tapMain.Controls.Add(Me.Label3)
        Me.tapMain.Controls.Add(Me.Label1)
        Me.tapMain.Location = New System.Drawing.Point(4, 22)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tapMain.Size = New System.Drawing.Size(522, 263)
        Me.tapMain.TabIndex = 0
        Me.tapMain.Text = "Общее"
        Me.tapMain.UseVisualStyleBackColor = true
        '
        'chkUnlim
        '
        Me.chkUnlim.AutoSize = true
        Me.chkUnlim.Location = New System.Drawing.Point(105, 113)
        Me.chkUnlim.Name = "chkUnlim"
        Me.chkUnlim.Size = New System.Drawing.Size(161, 17)
        Me.chkUnlim.TabIndex = 5
        Me.chkUnlim.Text = "Неограниченные списания"
        Me.chkUnlim.UseVisualStyleBackColor = true
        '
        'calTill
        '
        Me.calTill.Checked = false
        Me.calTill.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calTill.Location = New System.Drawing.Point(104, 75)
        Me.calTill.Name = "calTill"
        Me.calTill.ShowCheckBox = true
        Me.calTill.Size = New System.Drawing.Size(117, 21)
        Me.calTill.TabIndex = 4
        '
        'lnkClient
        '
        Me.lnkClient.AutoSize = true
        Me.lnkClient.Location = New System.Drawing.Point(102, 15)
        Me.lnkClient.Name = "lnkClient"
        Me.lnkClient.Size = New System.Drawing.Size(60, 13)
        Me.lnkClient.TabIndex = 3
        Me.lnkClient.TabStop = true
        Me.lnkClient.Text = "не выбран"
        '
        'cmbUser
        '
        Me.cmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUser.FormattingEnabled = true
        Me.cmbUser.Location = New System.Drawing.Point(105, 37)
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.Size = New System.Drawing.Size(390, 21)
        Me.cmbUser.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(6, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Проводки через:"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(16, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Действует до:"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(16, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Пользователь:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.disDiscounts)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(522, 263)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Стоимость"
        Me.TabPage2.UseVisualStyleBackColor = true
        '
        'disDiscounts
        '
        Me.disDiscounts.Contract = Nothing
        Me.disDiscounts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.disDiscounts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.disDiscounts.Location = New System.Drawing.Point(3, 3)
        Me.disDiscounts.Name = "disDiscounts"
        Me.disDiscounts.Size = New System.Drawing.Size(516, 257)
        Me.disDiscounts.TabIndex = 0
        '
        'tapWorks
        '
        Me.tapWorks.Controls.Add(Me.CtrlPersonalWorkCost1)
        Me.tapWorks.Location = New System.Drawing.Point(4, 22)
        Me.tapWorks.Name = "tapWorks"
        Me.tapWorks.Padding = New System.Windows.Forms.Padding(3)
        Me.tapWorks.Size = New System.Drawing.Size(522, 263)
        Me.tapWorks.TabIndex = 2
        Me.tapWorks.Text = "Услуги"
        Me.tapWorks.UseVisualStyleBackColor = true
        '
        'CtrlPersonalWorkCost1
        '
        Me.CtrlPersonalWorkCost1.BackColor = System.Drawing.Color.Transparent
        Me.CtrlPersonalWorkCost1.Enabled = false
        Me.CtrlPersonalWorkCost1.Location = New System.Drawing.Point(6, 6)
        Me.CtrlPersonalWorkCost1.Name = "CtrlPersonalWorkCost1"
        Me.CtrlPersonalWorkCost1.Size = New System.Drawing.Size(510, 251)
        Me.CtrlPersonalWorkCost1.TabIndex = 3
        '
        'frmContractTypeZP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(542, 326)
        Me.ControlBox = false
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmContractTypeZP"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Отгрузки в счет заработной платы"
        Me.toolPrimary.ResumeLayout(false)
        Me.toolPrimary.PerformLayout
        Me.tabPrimary.ResumeLayout(false)
        Me.tapMain.ResumeLayout(false)
        Me.tapMain.PerformLayout
        Me.TabPage2.ResumeLayout(false)
        Me.tapWorks.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tabPrimary As System.Windows.Forms.TabControl
    Friend WithEvents tapMain As System.Windows.Forms.TabPage
    Friend WithEvents cmbUser As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents disDiscounts As ctrlContractDiscounts
    Friend WithEvents lnkClient As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents calTill As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkUnlim As System.Windows.Forms.CheckBox
    Friend WithEvents tapWorks As System.Windows.Forms.TabPage
    Friend WithEvents CtrlPersonalWorkCost1 As ctrlPersonalWorkCost
End Class
