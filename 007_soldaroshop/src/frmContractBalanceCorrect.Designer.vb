<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractBalanceCorrect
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
        Me.components = New System.ComponentModel.Container()
        Me.cmbMode = New System.Windows.Forms.ComboBox()
        Me.numSumm = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblAtt = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.calPayDate = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.errProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.chkHideFromInternal = New System.Windows.Forms.CheckBox()
        Me.chkHideFromOfficial = New System.Windows.Forms.CheckBox()
        Me.chkInternal = New System.Windows.Forms.CheckBox()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tapPrimary = New DevExpress.XtraTab.XtraTabPage()
        Me.tapFiles = New DevExpress.XtraTab.XtraTabPage()
        Me.StoreContainerControl1 = New soldaro.store.StoreContainerControl()
        CType(Me.numSumm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tapPrimary.SuspendLayout()
        Me.tapFiles.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbMode
        '
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.FormattingEnabled = True
        Me.cmbMode.Items.AddRange(New Object() {"Добавить", "Списать"})
        Me.cmbMode.Location = New System.Drawing.Point(19, 145)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.Size = New System.Drawing.Size(113, 21)
        Me.cmbMode.TabIndex = 0
        '
        'numSumm
        '
        Me.numSumm.DecimalPlaces = 2
        Me.numSumm.Location = New System.Drawing.Point(138, 145)
        Me.numSumm.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.numSumm.Name = "numSumm"
        Me.numSumm.Size = New System.Drawing.Size(120, 21)
        Me.numSumm.TabIndex = 1
        Me.numSumm.ThousandsSeparator = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(264, 147)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "руб."
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(10, 197)
        Me.txtDesc.MaxLength = 250
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(480, 81)
        Me.txtDesc.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 181)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Описание:"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(439, 388)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(358, 388)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblAtt
        '
        Me.lblAtt.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblAtt.Location = New System.Drawing.Point(7, 281)
        Me.lblAtt.Name = "lblAtt"
        Me.lblAtt.Size = New System.Drawing.Size(487, 30)
        Me.lblAtt.TabIndex = 6
        Me.lblAtt.Text = "Внимание! Вы редактируете автоматическую проводку. Убедитесь, что ваше действие н" &
    "е нарушит учет по договору. Данная запись является официальной и попадет в акты " &
    "сверки."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(62, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Дата учета:"
        '
        'calDate
        '
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDate.Location = New System.Drawing.Point(138, 10)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(102, 21)
        Me.calDate.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(55, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Срок оплаты:"
        '
        'calPayDate
        '
        Me.calPayDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calPayDate.Location = New System.Drawing.Point(138, 37)
        Me.calPayDate.Name = "calPayDate"
        Me.calPayDate.Size = New System.Drawing.Size(102, 21)
        Me.calPayDate.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(246, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "(учет просрочки)"
        '
        'errProv
        '
        Me.errProv.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errProv.ContainerControl = Me
        '
        'chkHideFromInternal
        '
        Me.chkHideFromInternal.AutoSize = True
        Me.chkHideFromInternal.Location = New System.Drawing.Point(138, 78)
        Me.chkHideFromInternal.Name = "chkHideFromInternal"
        Me.chkHideFromInternal.Size = New System.Drawing.Size(186, 17)
        Me.chkHideFromInternal.TabIndex = 10
        Me.chkHideFromInternal.Text = "Скрыт от внутреннего баланса"
        Me.chkHideFromInternal.UseVisualStyleBackColor = True
        Me.chkHideFromInternal.Visible = False
        '
        'chkHideFromOfficial
        '
        Me.chkHideFromOfficial.AutoSize = True
        Me.chkHideFromOfficial.Location = New System.Drawing.Point(138, 101)
        Me.chkHideFromOfficial.Name = "chkHideFromOfficial"
        Me.chkHideFromOfficial.Size = New System.Drawing.Size(194, 17)
        Me.chkHideFromOfficial.TabIndex = 10
        Me.chkHideFromOfficial.Text = "Скрыт от официального баланса"
        Me.chkHideFromOfficial.UseVisualStyleBackColor = True
        Me.chkHideFromOfficial.Visible = False
        '
        'chkInternal
        '
        Me.chkInternal.AutoSize = True
        Me.chkInternal.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkInternal.Checked = True
        Me.chkInternal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInternal.Location = New System.Drawing.Point(285, 318)
        Me.chkInternal.Name = "chkInternal"
        Me.chkInternal.Size = New System.Drawing.Size(204, 17)
        Me.chkInternal.TabIndex = 11
        Me.chkInternal.Text = "Проводка по внутреннему балансу"
        Me.chkInternal.UseVisualStyleBackColor = True
        Me.chkInternal.Visible = False
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.Location = New System.Drawing.Point(12, 12)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tapPrimary
        Me.XtraTabControl1.Size = New System.Drawing.Size(502, 370)
        Me.XtraTabControl1.TabIndex = 12
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapPrimary, Me.tapFiles})
        '
        'tapPrimary
        '
        Me.tapPrimary.Controls.Add(Me.Label4)
        Me.tapPrimary.Controls.Add(Me.chkInternal)
        Me.tapPrimary.Controls.Add(Me.cmbMode)
        Me.tapPrimary.Controls.Add(Me.chkHideFromOfficial)
        Me.tapPrimary.Controls.Add(Me.numSumm)
        Me.tapPrimary.Controls.Add(Me.chkHideFromInternal)
        Me.tapPrimary.Controls.Add(Me.Label1)
        Me.tapPrimary.Controls.Add(Me.Label6)
        Me.tapPrimary.Controls.Add(Me.txtDesc)
        Me.tapPrimary.Controls.Add(Me.calPayDate)
        Me.tapPrimary.Controls.Add(Me.Label2)
        Me.tapPrimary.Controls.Add(Me.Label5)
        Me.tapPrimary.Controls.Add(Me.lblAtt)
        Me.tapPrimary.Controls.Add(Me.calDate)
        Me.tapPrimary.Name = "tapPrimary"
        Me.tapPrimary.Size = New System.Drawing.Size(500, 345)
        Me.tapPrimary.Text = "Основное"
        '
        'tapFiles
        '
        Me.tapFiles.Controls.Add(Me.StoreContainerControl1)
        Me.tapFiles.Name = "tapFiles"
        Me.tapFiles.Size = New System.Drawing.Size(500, 345)
        Me.tapFiles.Text = "Вложения"
        '
        'StoreContainerControl1
        '
        Me.StoreContainerControl1.AllowDrop = True
        Me.StoreContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StoreContainerControl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.StoreContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.StoreContainerControl1.Name = "StoreContainerControl1"
        Me.StoreContainerControl1.ReadOnly = False
        Me.StoreContainerControl1.Size = New System.Drawing.Size(500, 345)
        Me.StoreContainerControl1.TabIndex = 0
        '
        'frmContractBalanceCorrect
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(526, 423)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContractBalanceCorrect"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Корректировка баланса по договору"
        CType(Me.numSumm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tapPrimary.ResumeLayout(False)
        Me.tapPrimary.PerformLayout()
        Me.tapFiles.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbMode As ComboBox
    Friend WithEvents numSumm As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents txtDesc As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents lblAtt As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents calDate As DateTimePicker
    Friend WithEvents Label5 As Label
    Friend WithEvents calPayDate As DateTimePicker
    Friend WithEvents Label6 As Label
    Friend WithEvents errProv As ErrorProvider
    Friend WithEvents chkHideFromOfficial As CheckBox
    Friend WithEvents chkHideFromInternal As CheckBox
    Friend WithEvents chkInternal As CheckBox
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapPrimary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapFiles As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents StoreContainerControl1 As soldaro.store.StoreContainerControl
End Class
