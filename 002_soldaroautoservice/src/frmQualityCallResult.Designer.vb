<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQualityCallResult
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
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.rbtProblem = New System.Windows.Forms.RadioButton
        Me.rbtNoAnswer = New System.Windows.Forms.RadioButton
        Me.rbtReShedule = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.rbtWrong = New System.Windows.Forms.RadioButton
        Me.rbtDiscard = New System.Windows.Forms.RadioButton
        Me.rbtComplete = New System.Windows.Forms.RadioButton
        Me.calShift = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.rbtDelay = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(436, 223)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Отложить звонок т.к.:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'rbtProblem
        '
        Me.rbtProblem.AutoSize = True
        Me.rbtProblem.Enabled = False
        Me.rbtProblem.Location = New System.Drawing.Point(46, 37)
        Me.rbtProblem.Name = "rbtProblem"
        Me.rbtProblem.Size = New System.Drawing.Size(128, 17)
        Me.rbtProblem.TabIndex = 1
        Me.rbtProblem.TabStop = True
        Me.rbtProblem.Text = "Проблема со связью"
        Me.rbtProblem.UseVisualStyleBackColor = True
        '
        'rbtNoAnswer
        '
        Me.rbtNoAnswer.AutoSize = True
        Me.rbtNoAnswer.Enabled = False
        Me.rbtNoAnswer.Location = New System.Drawing.Point(46, 60)
        Me.rbtNoAnswer.Name = "rbtNoAnswer"
        Me.rbtNoAnswer.Size = New System.Drawing.Size(122, 17)
        Me.rbtNoAnswer.TabIndex = 2
        Me.rbtNoAnswer.TabStop = True
        Me.rbtNoAnswer.Text = "Клиент не ответил"
        Me.rbtNoAnswer.UseVisualStyleBackColor = True
        '
        'rbtReShedule
        '
        Me.rbtReShedule.AutoSize = True
        Me.rbtReShedule.Enabled = False
        Me.rbtReShedule.Location = New System.Drawing.Point(46, 83)
        Me.rbtReShedule.Name = "rbtReShedule"
        Me.rbtReShedule.Size = New System.Drawing.Size(322, 17)
        Me.rbtReShedule.TabIndex = 3
        Me.rbtReShedule.TabStop = True
        Me.rbtReShedule.Text = "Клиент не может разговаривать и попросил перезвонить:"
        Me.rbtReShedule.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 124)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Завершить опрос т.к.:"
        '
        'rbtWrong
        '
        Me.rbtWrong.AutoSize = True
        Me.rbtWrong.Enabled = False
        Me.rbtWrong.Location = New System.Drawing.Point(46, 144)
        Me.rbtWrong.Name = "rbtWrong"
        Me.rbtWrong.Size = New System.Drawing.Size(124, 17)
        Me.rbtWrong.TabIndex = 5
        Me.rbtWrong.TabStop = True
        Me.rbtWrong.Text = "Не верный контакт"
        Me.rbtWrong.UseVisualStyleBackColor = True
        '
        'rbtDiscard
        '
        Me.rbtDiscard.AutoSize = True
        Me.rbtDiscard.Enabled = False
        Me.rbtDiscard.Location = New System.Drawing.Point(46, 167)
        Me.rbtDiscard.Name = "rbtDiscard"
        Me.rbtDiscard.Size = New System.Drawing.Size(207, 17)
        Me.rbtDiscard.TabIndex = 6
        Me.rbtDiscard.TabStop = True
        Me.rbtDiscard.Text = "Клиент отказался проходить опрос"
        Me.rbtDiscard.UseVisualStyleBackColor = True
        '
        'rbtComplete
        '
        Me.rbtComplete.AutoSize = True
        Me.rbtComplete.Enabled = False
        Me.rbtComplete.Location = New System.Drawing.Point(46, 213)
        Me.rbtComplete.Name = "rbtComplete"
        Me.rbtComplete.Size = New System.Drawing.Size(108, 17)
        Me.rbtComplete.TabIndex = 8
        Me.rbtComplete.TabStop = True
        Me.rbtComplete.Text = "Опрос проведен"
        Me.rbtComplete.UseVisualStyleBackColor = True
        '
        'calShift
        '
        Me.calShift.CustomFormat = "dd.MM.yyyy HH:mm"
        Me.calShift.Enabled = False
        Me.calShift.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.calShift.Location = New System.Drawing.Point(370, 82)
        Me.calShift.Name = "calShift"
        Me.calShift.Size = New System.Drawing.Size(141, 21)
        Me.calShift.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(61, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(145, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Исчерпан лимит контактов"
        Me.Label3.Visible = False
        '
        'rbtDelay
        '
        Me.rbtDelay.AutoSize = True
        Me.rbtDelay.Enabled = False
        Me.rbtDelay.Location = New System.Drawing.Point(46, 190)
        Me.rbtDelay.Name = "rbtDelay"
        Me.rbtDelay.Size = New System.Drawing.Size(440, 17)
        Me.rbtDelay.TabIndex = 7
        Me.rbtDelay.TabStop = True
        Me.rbtDelay.Text = "Клиент не может пройти опрос в течении недели (командировка, вахта, отпуск)"
        Me.rbtDelay.UseVisualStyleBackColor = True
        '
        'frmQualityCallResult
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(523, 258)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.calShift)
        Me.Controls.Add(Me.rbtComplete)
        Me.Controls.Add(Me.rbtDelay)
        Me.Controls.Add(Me.rbtDiscard)
        Me.Controls.Add(Me.rbtWrong)
        Me.Controls.Add(Me.rbtReShedule)
        Me.Controls.Add(Me.rbtNoAnswer)
        Me.Controls.Add(Me.rbtProblem)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQualityCallResult"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Результаты звонка"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbtProblem As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNoAnswer As System.Windows.Forms.RadioButton
    Friend WithEvents rbtReShedule As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbtWrong As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDiscard As System.Windows.Forms.RadioButton
    Friend WithEvents rbtComplete As System.Windows.Forms.RadioButton
    Friend WithEvents calShift As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rbtDelay As System.Windows.Forms.RadioButton

End Class
