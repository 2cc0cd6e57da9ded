<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkTypeFixed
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCode = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDesc = New DevExpress.XtraEditors.TextEdit()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.tapPrimary = New System.Windows.Forms.TabPage()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.chkNotAllowClient = New System.Windows.Forms.CheckBox()
        Me.workMaterialNeed = New System.Windows.Forms.ComboBox()
        Me.numRealTime = New System.Windows.Forms.NumericUpDown()
        Me.numTime = New System.Windows.Forms.NumericUpDown()
        Me.numCount = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapPrimary.SuspendLayout()
        CType(Me.numRealTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Наименование:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(87, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Код:"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(124, 44)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Properties.MaxLength = 50
        Me.txtCode.Size = New System.Drawing.Size(141, 20)
        Me.txtCode.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(58, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Описание:"
        '
        'txtDesc
        '
        Me.txtDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDesc.Location = New System.Drawing.Point(124, 70)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Properties.MaxLength = 2000
        Me.txtDesc.Size = New System.Drawing.Size(575, 20)
        Me.txtDesc.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(581, 466)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(662, 466)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'tabPrimary
        '
        Me.tabPrimary.Controls.Add(Me.tapPrimary)
        Me.tabPrimary.Location = New System.Drawing.Point(12, 12)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(724, 440)
        Me.tabPrimary.TabIndex = 7
        '
        'tapPrimary
        '
        Me.tapPrimary.Controls.Add(Me.txtTitle)
        Me.tapPrimary.Controls.Add(Me.chkActive)
        Me.tapPrimary.Controls.Add(Me.chkNotAllowClient)
        Me.tapPrimary.Controls.Add(Me.workMaterialNeed)
        Me.tapPrimary.Controls.Add(Me.numRealTime)
        Me.tapPrimary.Controls.Add(Me.numTime)
        Me.tapPrimary.Controls.Add(Me.numCount)
        Me.tapPrimary.Controls.Add(Me.Label1)
        Me.tapPrimary.Controls.Add(Me.Label2)
        Me.tapPrimary.Controls.Add(Me.Label8)
        Me.tapPrimary.Controls.Add(Me.Label7)
        Me.tapPrimary.Controls.Add(Me.Label9)
        Me.tapPrimary.Controls.Add(Me.Label5)
        Me.tapPrimary.Controls.Add(Me.Label6)
        Me.tapPrimary.Controls.Add(Me.Label12)
        Me.tapPrimary.Controls.Add(Me.Label4)
        Me.tapPrimary.Controls.Add(Me.Label3)
        Me.tapPrimary.Controls.Add(Me.txtCode)
        Me.tapPrimary.Controls.Add(Me.txtDesc)
        Me.tapPrimary.Location = New System.Drawing.Point(4, 22)
        Me.tapPrimary.Name = "tapPrimary"
        Me.tapPrimary.Padding = New System.Windows.Forms.Padding(3)
        Me.tapPrimary.Size = New System.Drawing.Size(716, 414)
        Me.tapPrimary.TabIndex = 0
        Me.tapPrimary.Text = "Основное"
        Me.tapPrimary.UseVisualStyleBackColor = True
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Location = New System.Drawing.Point(124, 104)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(69, 17)
        Me.chkActive.TabIndex = 6
        Me.chkActive.Text = "Активна"
        Me.chkActive.UseVisualStyleBackColor = True
        '
        'chkNotAllowClient
        '
        Me.chkNotAllowClient.AutoSize = True
        Me.chkNotAllowClient.Location = New System.Drawing.Point(124, 321)
        Me.chkNotAllowClient.Name = "chkNotAllowClient"
        Me.chkNotAllowClient.Size = New System.Drawing.Size(191, 17)
        Me.chkNotAllowClient.TabIndex = 5
        Me.chkNotAllowClient.Text = "Запретить клиентские запчасти"
        Me.chkNotAllowClient.UseVisualStyleBackColor = True
        '
        'workMaterialNeed
        '
        Me.workMaterialNeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.workMaterialNeed.FormattingEnabled = True
        Me.workMaterialNeed.Items.AddRange(New Object() {"Запрещены", "Разрешены", "Обязательны"})
        Me.workMaterialNeed.Location = New System.Drawing.Point(124, 292)
        Me.workMaterialNeed.Name = "workMaterialNeed"
        Me.workMaterialNeed.Size = New System.Drawing.Size(403, 21)
        Me.workMaterialNeed.TabIndex = 4
        '
        'numRealTime
        '
        Me.numRealTime.Location = New System.Drawing.Point(124, 237)
        Me.numRealTime.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numRealTime.Name = "numRealTime"
        Me.numRealTime.Size = New System.Drawing.Size(68, 21)
        Me.numRealTime.TabIndex = 3
        '
        'numTime
        '
        Me.numTime.DecimalPlaces = 4
        Me.numTime.Location = New System.Drawing.Point(124, 207)
        Me.numTime.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.numTime.Name = "numTime"
        Me.numTime.Size = New System.Drawing.Size(120, 21)
        Me.numTime.TabIndex = 2
        Me.numTime.ThousandsSeparator = True
        '
        'numCount
        '
        Me.numCount.Location = New System.Drawing.Point(124, 159)
        Me.numCount.Name = "numCount"
        Me.numCount.Size = New System.Drawing.Size(120, 21)
        Me.numCount.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.DarkGray
        Me.Label8.Location = New System.Drawing.Point(238, 241)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "(0, если не определено)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(198, 241)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "минут"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(50, 296)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Материалы:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(34, 209)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Трудоемкость:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 240)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Контрольное время:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(248, 209)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "н-час"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(72, 161)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Кол-во:"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(124, 17)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(575, 21)
        Me.txtTitle.TabIndex = 7
        '
        'frmWorkTypeFixed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(749, 501)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorkTypeFixed"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Работа"
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapPrimary.ResumeLayout(False)
        Me.tapPrimary.PerformLayout()
        CType(Me.numRealTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDesc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents tabPrimary As System.Windows.Forms.TabControl
    Friend WithEvents tapPrimary As System.Windows.Forms.TabPage
    Friend WithEvents numCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numRealTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents workMaterialNeed As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents numTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents chkNotAllowClient As System.Windows.Forms.CheckBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
End Class
