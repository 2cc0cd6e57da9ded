<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRadioTime
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.rbtAlways = New System.Windows.Forms.RadioButton()
        Me.rbtWeekDay = New System.Windows.Forms.RadioButton()
        Me.rbtDate = New System.Windows.Forms.RadioButton()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        Me.cmbWeekday = New System.Windows.Forms.ComboBox()
        Me.timeBegin = New DevExpress.XtraEditors.TimeEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numCount = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numInterval = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbContent = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.numPriority = New System.Windows.Forms.NumericUpDown()
        Me.Panel1.SuspendLayout()
        CType(Me.timeBegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.cmbWeekday)
        Me.Panel1.Controls.Add(Me.calDate)
        Me.Panel1.Controls.Add(Me.rbtDate)
        Me.Panel1.Controls.Add(Me.rbtWeekDay)
        Me.Panel1.Controls.Add(Me.rbtAlways)
        Me.Panel1.Location = New System.Drawing.Point(5, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(470, 86)
        Me.Panel1.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(393, 229)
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
        Me.btnCancel.Location = New System.Drawing.Point(310, 229)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'rbtAlways
        '
        Me.rbtAlways.AutoSize = True
        Me.rbtAlways.Checked = True
        Me.rbtAlways.Location = New System.Drawing.Point(17, 9)
        Me.rbtAlways.Name = "rbtAlways"
        Me.rbtAlways.Size = New System.Drawing.Size(82, 17)
        Me.rbtAlways.TabIndex = 0
        Me.rbtAlways.Text = "Ежедневно"
        Me.rbtAlways.UseVisualStyleBackColor = True
        '
        'rbtWeekDay
        '
        Me.rbtWeekDay.AutoSize = True
        Me.rbtWeekDay.Location = New System.Drawing.Point(17, 35)
        Me.rbtWeekDay.Name = "rbtWeekDay"
        Me.rbtWeekDay.Size = New System.Drawing.Size(95, 17)
        Me.rbtWeekDay.TabIndex = 0
        Me.rbtWeekDay.Text = "День недели:"
        Me.rbtWeekDay.UseVisualStyleBackColor = True
        '
        'rbtDate
        '
        Me.rbtDate.AutoSize = True
        Me.rbtDate.Location = New System.Drawing.Point(17, 63)
        Me.rbtDate.Name = "rbtDate"
        Me.rbtDate.Size = New System.Drawing.Size(55, 17)
        Me.rbtDate.TabIndex = 0
        Me.rbtDate.Text = "Дата:"
        Me.rbtDate.UseVisualStyleBackColor = True
        '
        'calDate
        '
        Me.calDate.Enabled = False
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDate.Location = New System.Drawing.Point(78, 59)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(100, 21)
        Me.calDate.TabIndex = 1
        '
        'cmbWeekday
        '
        Me.cmbWeekday.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWeekday.Enabled = False
        Me.cmbWeekday.FormattingEnabled = True
        Me.cmbWeekday.Items.AddRange(New Object() {"Понедельник", "Вторник", "Среда", "Четверг", "Пятница", "Суббота", "Воскресенье"})
        Me.cmbWeekday.Location = New System.Drawing.Point(118, 34)
        Me.cmbWeekday.Name = "cmbWeekday"
        Me.cmbWeekday.Size = New System.Drawing.Size(143, 21)
        Me.cmbWeekday.TabIndex = 2
        '
        'timeBegin
        '
        Me.timeBegin.EditValue = New Date(2018, 6, 8, 0, 0, 0, 0)
        Me.timeBegin.Location = New System.Drawing.Point(73, 102)
        Me.timeBegin.Name = "timeBegin"
        Me.timeBegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.timeBegin.Properties.DisplayFormat.FormatString = "t"
        Me.timeBegin.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.timeBegin.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.timeBegin.Size = New System.Drawing.Size(73, 20)
        Me.timeBegin.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Начать:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(146, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = ", повторить:"
        '
        'numCount
        '
        Me.numCount.Location = New System.Drawing.Point(224, 101)
        Me.numCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numCount.Name = "numCount"
        Me.numCount.Size = New System.Drawing.Size(57, 21)
        Me.numCount.TabIndex = 5
        Me.numCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(287, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "раз с интервалом"
        '
        'numInterval
        '
        Me.numInterval.Location = New System.Drawing.Point(387, 101)
        Me.numInterval.Maximum = New Decimal(New Integer() {720, 0, 0, 0})
        Me.numInterval.Name = "numInterval"
        Me.numInterval.Size = New System.Drawing.Size(53, 21)
        Me.numInterval.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(444, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "мин."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Контент:"
        '
        'cmbContent
        '
        Me.cmbContent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbContent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbContent.FormattingEnabled = True
        Me.cmbContent.Location = New System.Drawing.Point(79, 148)
        Me.cmbContent.Name = "cmbContent"
        Me.cmbContent.Size = New System.Drawing.Size(389, 21)
        Me.cmbContent.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 186)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Приоритет:"
        '
        'numPriority
        '
        Me.numPriority.Location = New System.Drawing.Point(79, 184)
        Me.numPriority.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numPriority.Name = "numPriority"
        Me.numPriority.Size = New System.Drawing.Size(120, 21)
        Me.numPriority.TabIndex = 8
        '
        'frmRadioTime
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(480, 264)
        Me.ControlBox = False
        Me.Controls.Add(Me.numPriority)
        Me.Controls.Add(Me.cmbContent)
        Me.Controls.Add(Me.numInterval)
        Me.Controls.Add(Me.numCount)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.timeBegin)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRadioTime"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Планирование воспроизведения"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.timeBegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPriority, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbtDate As System.Windows.Forms.RadioButton
    Friend WithEvents rbtWeekDay As System.Windows.Forms.RadioButton
    Friend WithEvents rbtAlways As System.Windows.Forms.RadioButton
    Friend WithEvents cmbWeekday As System.Windows.Forms.ComboBox
    Friend WithEvents timeBegin As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbContent As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numPriority As System.Windows.Forms.NumericUpDown
End Class
