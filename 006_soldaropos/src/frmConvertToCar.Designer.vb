<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConvertToCar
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
        Me.lblFixModelName = New System.Windows.Forms.Label()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.txtDocName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbKPP = New System.Windows.Forms.ComboBox()
        Me.cmbFuel = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnConvert = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblVIN = New System.Windows.Forms.Label()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.txtDocName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFixModelName
        '
        Me.lblFixModelName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblFixModelName.Location = New System.Drawing.Point(110, 72)
        Me.lblFixModelName.Name = "lblFixModelName"
        Me.lblFixModelName.Size = New System.Drawing.Size(449, 91)
        Me.lblFixModelName.TabIndex = 6
        Me.lblFixModelName.Text = "Модель:"
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.Location = New System.Drawing.Point(54, 72)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(50, 13)
        Me.lblModel.TabIndex = 5
        Me.lblModel.Text = "Модель:"
        '
        'txtDocName
        '
        Me.txtDocName.Location = New System.Drawing.Point(113, 221)
        Me.txtDocName.Name = "txtDocName"
        Me.txtDocName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDocName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDocName.Properties.MaxLength = 150
        Me.txtDocName.Size = New System.Drawing.Size(481, 20)
        Me.txtDocName.TabIndex = 0
        '
        'cmbKPP
        '
        Me.cmbKPP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKPP.FormattingEnabled = True
        Me.cmbKPP.Location = New System.Drawing.Point(113, 300)
        Me.cmbKPP.Name = "cmbKPP"
        Me.cmbKPP.Size = New System.Drawing.Size(149, 21)
        Me.cmbKPP.TabIndex = 2
        '
        'cmbFuel
        '
        Me.cmbFuel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFuel.FormattingEnabled = True
        Me.cmbFuel.Location = New System.Drawing.Point(113, 273)
        Me.cmbFuel.Name = "cmbFuel"
        Me.cmbFuel.Size = New System.Drawing.Size(149, 21)
        Me.cmbFuel.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(75, 303)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "КПП:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(54, 276)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Топливо:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(31, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Год выпуска:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(108, 244)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(485, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Наименование марки и модели вводить точно так же и в том же регистре как указано " &
    "в ПТС!"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 224)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "По документам:"
        '
        'btnConvert
        '
        Me.btnConvert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConvert.Location = New System.Drawing.Point(518, 307)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(75, 23)
        Me.btnConvert.TabIndex = 3
        Me.btnConvert.Text = "ОК"
        Me.btnConvert.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(437, 307)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(79, 173)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "VIN:"
        '
        'lblVIN
        '
        Me.lblVIN.AutoSize = True
        Me.lblVIN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblVIN.Location = New System.Drawing.Point(113, 173)
        Me.lblVIN.Name = "lblVIN"
        Me.lblVIN.Size = New System.Drawing.Size(29, 13)
        Me.lblVIN.TabIndex = 8
        Me.lblVIN.Text = "VIN:"
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblYear.Location = New System.Drawing.Point(111, 194)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(86, 13)
        Me.lblYear.TabIndex = 10
        Me.lblYear.Text = "Год выпуска:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(581, 34)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Регистрация автомобиля необходима для того чтобы превратить товарный(!) автомобил" &
    "ь в автомобиль клиентский, который будет указываться в заказ-нарядах и реализаци" &
    "ях."
        '
        'frmConvertToCar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(606, 342)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnConvert)
        Me.Controls.Add(Me.txtDocName)
        Me.Controls.Add(Me.cmbKPP)
        Me.Controls.Add(Me.cmbFuel)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblVIN)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblFixModelName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblModel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmConvertToCar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Регистрация автомобиля клиента"
        CType(Me.txtDocName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFixModelName As Label
    Friend WithEvents lblModel As Label
    Friend WithEvents txtDocName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbKPP As ComboBox
    Friend WithEvents cmbFuel As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btnConvert As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents lblVIN As Label
    Friend WithEvents lblYear As Label
    Friend WithEvents Label2 As Label
End Class
