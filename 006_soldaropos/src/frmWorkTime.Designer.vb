<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkTime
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.rbtWeek = New System.Windows.Forms.RadioButton()
        Me.rbtDate = New System.Windows.Forms.RadioButton()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        Me.cmbDays = New System.Windows.Forms.ComboBox()
        Me.timeBegin = New DevExpress.XtraEditors.TimeEdit()
        Me.timeEnd = New DevExpress.XtraEditors.TimeEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbWeek = New System.Windows.Forms.ComboBox()
        Me.cmbWeMode = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbtWt = New System.Windows.Forms.RadioButton()
        Me.rbtWeekend = New System.Windows.Forms.RadioButton()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        CType(Me.timeBegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(152, 201)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(233, 201)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'rbtWeek
        '
        Me.rbtWeek.AutoSize = True
        Me.rbtWeek.Checked = True
        Me.rbtWeek.Location = New System.Drawing.Point(29, 14)
        Me.rbtWeek.Name = "rbtWeek"
        Me.rbtWeek.Size = New System.Drawing.Size(95, 17)
        Me.rbtWeek.TabIndex = 1
        Me.rbtWeek.TabStop = True
        Me.rbtWeek.Text = "День недели:"
        Me.rbtWeek.UseVisualStyleBackColor = True
        '
        'rbtDate
        '
        Me.rbtDate.AutoSize = True
        Me.rbtDate.Location = New System.Drawing.Point(67, 72)
        Me.rbtDate.Name = "rbtDate"
        Me.rbtDate.Size = New System.Drawing.Size(55, 17)
        Me.rbtDate.TabIndex = 3
        Me.rbtDate.Text = "Дата:"
        Me.rbtDate.UseVisualStyleBackColor = True
        '
        'calDate
        '
        Me.calDate.Enabled = False
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDate.Location = New System.Drawing.Point(130, 72)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(103, 21)
        Me.calDate.TabIndex = 4
        '
        'cmbDays
        '
        Me.cmbDays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDays.FormattingEnabled = True
        Me.cmbDays.Location = New System.Drawing.Point(130, 13)
        Me.cmbDays.Name = "cmbDays"
        Me.cmbDays.Size = New System.Drawing.Size(137, 21)
        Me.cmbDays.TabIndex = 2
        '
        'timeBegin
        '
        Me.timeBegin.EditValue = New Date(2015, 11, 7, 0, 0, 0, 0)
        Me.timeBegin.Location = New System.Drawing.Point(115, 30)
        Me.timeBegin.Name = "timeBegin"
        Me.timeBegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.timeBegin.Properties.EditFormat.FormatString = "HH:mm:ss"
        Me.timeBegin.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.timeBegin.Size = New System.Drawing.Size(78, 20)
        Me.timeBegin.TabIndex = 6
        '
        'timeEnd
        '
        Me.timeEnd.EditValue = New Date(2015, 11, 6, 0, 0, 0, 0)
        Me.timeEnd.Location = New System.Drawing.Point(216, 30)
        Me.timeEnd.Name = "timeEnd"
        Me.timeEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.timeEnd.Properties.EditFormat.FormatString = "HH:mm:ss"
        Me.timeEnd.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.timeEnd.Size = New System.Drawing.Size(76, 20)
        Me.timeEnd.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(199, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "-"
        '
        'cmbWeek
        '
        Me.cmbWeek.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWeek.FormattingEnabled = True
        Me.cmbWeek.Items.AddRange(New Object() {"Каждую неделю", "Четная неделя", "Нечетная неделя"})
        Me.cmbWeek.Location = New System.Drawing.Point(130, 40)
        Me.cmbWeek.Name = "cmbWeek"
        Me.cmbWeek.Size = New System.Drawing.Size(137, 21)
        Me.cmbWeek.TabIndex = 11
        '
        'cmbWeMode
        '
        Me.cmbWeMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWeMode.Enabled = False
        Me.cmbWeMode.FormattingEnabled = True
        Me.cmbWeMode.Location = New System.Drawing.Point(115, 3)
        Me.cmbWeMode.Name = "cmbWeMode"
        Me.cmbWeMode.Size = New System.Drawing.Size(178, 21)
        Me.cmbWeMode.TabIndex = 12
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbtWt)
        Me.Panel1.Controls.Add(Me.rbtWeekend)
        Me.Panel1.Controls.Add(Me.cmbWeMode)
        Me.Panel1.Controls.Add(Me.timeEnd)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.timeBegin)
        Me.Panel1.Location = New System.Drawing.Point(15, 107)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(303, 54)
        Me.Panel1.TabIndex = 13
        '
        'rbtWt
        '
        Me.rbtWt.AutoSize = True
        Me.rbtWt.Checked = True
        Me.rbtWt.Location = New System.Drawing.Point(4, 30)
        Me.rbtWt.Name = "rbtWt"
        Me.rbtWt.Size = New System.Drawing.Size(104, 17)
        Me.rbtWt.TabIndex = 13
        Me.rbtWt.TabStop = True
        Me.rbtWt.Text = "Рабочее время:"
        Me.rbtWt.UseVisualStyleBackColor = True
        '
        'rbtWeekend
        '
        Me.rbtWeekend.AutoSize = True
        Me.rbtWeekend.Location = New System.Drawing.Point(27, 7)
        Me.rbtWeekend.Name = "rbtWeekend"
        Me.rbtWeekend.Size = New System.Drawing.Size(80, 17)
        Me.rbtWeekend.TabIndex = 13
        Me.rbtWeekend.Text = "Выходной:"
        Me.rbtWeekend.UseVisualStyleBackColor = True
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Location = New System.Drawing.Point(130, 175)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(69, 17)
        Me.chkActive.TabIndex = 14
        Me.chkActive.Text = "Активно"
        Me.chkActive.UseVisualStyleBackColor = True
        '
        'frmWorkTime
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 236)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmbWeek)
        Me.Controls.Add(Me.cmbDays)
        Me.Controls.Add(Me.calDate)
        Me.Controls.Add(Me.rbtDate)
        Me.Controls.Add(Me.rbtWeek)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorkTime"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Рабочее время"
        CType(Me.timeBegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents rbtWeek As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDate As System.Windows.Forms.RadioButton
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbDays As System.Windows.Forms.ComboBox
    Friend WithEvents timeBegin As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeEnd As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbWeek As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWeMode As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbtWt As System.Windows.Forms.RadioButton
    Friend WithEvents rbtWeekend As System.Windows.Forms.RadioButton
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
End Class
