<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVacansi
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnkDevision = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.txtTasks = New System.Windows.Forms.TextBox()
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.taptasks = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtMust = New System.Windows.Forms.TextBox()
        Me.tapConditions = New System.Windows.Forms.TabPage()
        Me.txtConditions = New System.Windows.Forms.TextBox()
        Me.tapComment = New System.Windows.Forms.TabPage()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numZPFrom = New System.Windows.Forms.NumericUpDown()
        Me.numZPTo = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbWorkMode = New System.Windows.Forms.ComboBox()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.tabPrimary.SuspendLayout()
        Me.taptasks.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tapConditions.SuspendLayout()
        Me.tapComment.SuspendLayout()
        CType(Me.numZPFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numZPTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(555, 523)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(474, 523)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Подразделение:"
        '
        'lnkDevision
        '
        Me.lnkDevision.AutoSize = True
        Me.lnkDevision.Location = New System.Drawing.Point(113, 9)
        Me.lnkDevision.Name = "lnkDevision"
        Me.lnkDevision.Size = New System.Drawing.Size(63, 13)
        Me.lnkDevision.TabIndex = 2
        Me.lnkDevision.TabStop = True
        Me.lnkDevision.Text = "не указано"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Наименование:"
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.Location = New System.Drawing.Point(111, 30)
        Me.txtTitle.MaxLength = 150
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(519, 21)
        Me.txtTitle.TabIndex = 3
        '
        'txtTasks
        '
        Me.txtTasks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTasks.Location = New System.Drawing.Point(6, 6)
        Me.txtTasks.MaxLength = 1024
        Me.txtTasks.Multiline = True
        Me.txtTasks.Name = "txtTasks"
        Me.txtTasks.Size = New System.Drawing.Size(598, 317)
        Me.txtTasks.TabIndex = 4
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.taptasks)
        Me.tabPrimary.Controls.Add(Me.TabPage2)
        Me.tabPrimary.Controls.Add(Me.tapConditions)
        Me.tabPrimary.Controls.Add(Me.tapComment)
        Me.tabPrimary.Location = New System.Drawing.Point(12, 153)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(618, 355)
        Me.tabPrimary.TabIndex = 5
        '
        'taptasks
        '
        Me.taptasks.Controls.Add(Me.txtTasks)
        Me.taptasks.Location = New System.Drawing.Point(4, 22)
        Me.taptasks.Name = "taptasks"
        Me.taptasks.Padding = New System.Windows.Forms.Padding(3)
        Me.taptasks.Size = New System.Drawing.Size(610, 329)
        Me.taptasks.TabIndex = 0
        Me.taptasks.Text = "Задачи"
        Me.taptasks.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtMust)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(610, 329)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Требования"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtMust
        '
        Me.txtMust.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMust.Location = New System.Drawing.Point(6, 6)
        Me.txtMust.MaxLength = 1024
        Me.txtMust.Multiline = True
        Me.txtMust.Name = "txtMust"
        Me.txtMust.Size = New System.Drawing.Size(598, 332)
        Me.txtMust.TabIndex = 5
        '
        'tapConditions
        '
        Me.tapConditions.Controls.Add(Me.txtConditions)
        Me.tapConditions.Location = New System.Drawing.Point(4, 22)
        Me.tapConditions.Name = "tapConditions"
        Me.tapConditions.Padding = New System.Windows.Forms.Padding(3)
        Me.tapConditions.Size = New System.Drawing.Size(610, 329)
        Me.tapConditions.TabIndex = 2
        Me.tapConditions.Text = "Условия"
        Me.tapConditions.UseVisualStyleBackColor = True
        '
        'txtConditions
        '
        Me.txtConditions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtConditions.Location = New System.Drawing.Point(6, 6)
        Me.txtConditions.MaxLength = 1024
        Me.txtConditions.Multiline = True
        Me.txtConditions.Name = "txtConditions"
        Me.txtConditions.Size = New System.Drawing.Size(598, 332)
        Me.txtConditions.TabIndex = 5
        '
        'tapComment
        '
        Me.tapComment.Controls.Add(Me.txtComment)
        Me.tapComment.Location = New System.Drawing.Point(4, 22)
        Me.tapComment.Name = "tapComment"
        Me.tapComment.Padding = New System.Windows.Forms.Padding(3)
        Me.tapComment.Size = New System.Drawing.Size(610, 329)
        Me.tapComment.TabIndex = 3
        Me.tapComment.Text = "Комментарий"
        Me.tapComment.UseVisualStyleBackColor = True
        '
        'txtComment
        '
        Me.txtComment.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComment.Location = New System.Drawing.Point(6, 6)
        Me.txtComment.MaxLength = 1024
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(598, 332)
        Me.txtComment.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(33, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Уровень з/п:"
        '
        'numZPFrom
        '
        Me.numZPFrom.Location = New System.Drawing.Point(111, 84)
        Me.numZPFrom.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numZPFrom.Name = "numZPFrom"
        Me.numZPFrom.Size = New System.Drawing.Size(99, 21)
        Me.numZPFrom.TabIndex = 7
        Me.numZPFrom.ThousandsSeparator = True
        Me.numZPFrom.Value = New Decimal(New Integer() {1000000, 0, 0, 0})
        '
        'numZPTo
        '
        Me.numZPTo.Location = New System.Drawing.Point(233, 84)
        Me.numZPTo.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numZPTo.Name = "numZPTo"
        Me.numZPTo.Size = New System.Drawing.Size(99, 21)
        Me.numZPTo.TabIndex = 7
        Me.numZPTo.ThousandsSeparator = True
        Me.numZPTo.Value = New Decimal(New Integer() {1000000, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(216, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "-"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(43, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Занятость:"
        '
        'cmbWorkMode
        '
        Me.cmbWorkMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWorkMode.FormattingEnabled = True
        Me.cmbWorkMode.Items.AddRange(New Object() {"Полная занятость (6/7)", "Полная занятость (5/7)", "Сдельная", "Свободный график"})
        Me.cmbWorkMode.Location = New System.Drawing.Point(111, 111)
        Me.cmbWorkMode.Name = "cmbWorkMode"
        Me.cmbWorkMode.Size = New System.Drawing.Size(282, 21)
        Me.cmbWorkMode.TabIndex = 8
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Location = New System.Drawing.Point(112, 57)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(75, 17)
        Me.chkActive.TabIndex = 9
        Me.chkActive.Text = "Активная"
        Me.chkActive.UseVisualStyleBackColor = True
        '
        'frmVacansi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(642, 558)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.cmbWorkMode)
        Me.Controls.Add(Me.numZPTo)
        Me.Controls.Add(Me.numZPFrom)
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.lnkDevision)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVacansi"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Вакансия"
        Me.tabPrimary.ResumeLayout(False)
        Me.taptasks.ResumeLayout(False)
        Me.taptasks.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tapConditions.ResumeLayout(False)
        Me.tapConditions.PerformLayout()
        Me.tapComment.ResumeLayout(False)
        Me.tapComment.PerformLayout()
        CType(Me.numZPFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numZPTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents lnkDevision As LinkLabel
    Friend WithEvents Label2 As Label
    Friend WithEvents txtTitle As TextBox
    Friend WithEvents txtTasks As TextBox
    Friend WithEvents tabPrimary As TabControl
    Friend WithEvents taptasks As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents txtMust As TextBox
    Friend WithEvents tapConditions As TabPage
    Friend WithEvents txtConditions As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents numZPFrom As NumericUpDown
    Friend WithEvents numZPTo As NumericUpDown
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents cmbWorkMode As ComboBox
    Friend WithEvents chkActive As CheckBox
    Friend WithEvents tapComment As TabPage
    Friend WithEvents txtComment As TextBox
End Class
