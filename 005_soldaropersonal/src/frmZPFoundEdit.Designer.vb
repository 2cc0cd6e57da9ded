<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmZPFoundEdit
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
        Me.btnCancel = New System.Windows.Forms.Button
        Me.tapEx = New System.Windows.Forms.TabPage
        Me.tapMain = New System.Windows.Forms.TabPage
        Me.calEnd = New System.Windows.Forms.DateTimePicker
        Me.calBegin = New System.Windows.Forms.DateTimePicker
        Me.lblAutoInfo = New System.Windows.Forms.Label
        Me.numValue = New System.Windows.Forms.NumericUpDown
        Me.txtComment = New System.Windows.Forms.TextBox
        Me.cmbMonth = New System.Windows.Forms.ComboBox
        Me.numYear = New System.Windows.Forms.NumericUpDown
        Me.chkMonth = New System.Windows.Forms.CheckBox
        Me.chkYear = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblAuthor = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tabPrimary = New System.Windows.Forms.TabControl
        Me.tapMain.SuspendLayout()
        CType(Me.numValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(635, 513)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(554, 513)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'tapEx
        '
        Me.tapEx.Location = New System.Drawing.Point(4, 22)
        Me.tapEx.Name = "tapEx"
        Me.tapEx.Padding = New System.Windows.Forms.Padding(3)
        Me.tapEx.Size = New System.Drawing.Size(690, 469)
        Me.tapEx.TabIndex = 1
        Me.tapEx.Text = "Дополнительно"
        Me.tapEx.UseVisualStyleBackColor = True
        '
        'tapMain
        '
        Me.tapMain.Controls.Add(Me.calEnd)
        Me.tapMain.Controls.Add(Me.calBegin)
        Me.tapMain.Controls.Add(Me.lblAutoInfo)
        Me.tapMain.Controls.Add(Me.numValue)
        Me.tapMain.Controls.Add(Me.txtComment)
        Me.tapMain.Controls.Add(Me.cmbMonth)
        Me.tapMain.Controls.Add(Me.numYear)
        Me.tapMain.Controls.Add(Me.chkMonth)
        Me.tapMain.Controls.Add(Me.chkYear)
        Me.tapMain.Controls.Add(Me.Label6)
        Me.tapMain.Controls.Add(Me.Label2)
        Me.tapMain.Controls.Add(Me.lblDate)
        Me.tapMain.Controls.Add(Me.lblAuthor)
        Me.tapMain.Controls.Add(Me.Label4)
        Me.tapMain.Controls.Add(Me.Label3)
        Me.tapMain.Controls.Add(Me.Label5)
        Me.tapMain.Controls.Add(Me.Label1)
        Me.tapMain.Location = New System.Drawing.Point(4, 22)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tapMain.Size = New System.Drawing.Size(690, 469)
        Me.tapMain.TabIndex = 0
        Me.tapMain.Text = "Общие"
        Me.tapMain.UseVisualStyleBackColor = True
        '
        'calEnd
        '
        Me.calEnd.CustomFormat = "MMM yyyy"
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.calEnd.Location = New System.Drawing.Point(247, 11)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.ShowCheckBox = True
        Me.calEnd.Size = New System.Drawing.Size(116, 21)
        Me.calEnd.TabIndex = 7
        '
        'calBegin
        '
        Me.calBegin.CustomFormat = "MMM yyyy"
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.calBegin.Location = New System.Drawing.Point(120, 12)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(102, 21)
        Me.calBegin.TabIndex = 7
        '
        'lblAutoInfo
        '
        Me.lblAutoInfo.AutoSize = True
        Me.lblAutoInfo.Location = New System.Drawing.Point(120, 134)
        Me.lblAutoInfo.Name = "lblAutoInfo"
        Me.lblAutoInfo.Size = New System.Drawing.Size(165, 13)
        Me.lblAutoInfo.TabIndex = 6
        Me.lblAutoInfo.Text = "расчитывается автоматически"
        '
        'numValue
        '
        Me.numValue.DecimalPlaces = 4
        Me.numValue.Location = New System.Drawing.Point(120, 132)
        Me.numValue.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.numValue.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.numValue.Name = "numValue"
        Me.numValue.Size = New System.Drawing.Size(148, 21)
        Me.numValue.TabIndex = 5
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(120, 200)
        Me.txtComment.MaxLength = 100
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(547, 21)
        Me.txtComment.TabIndex = 4
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Enabled = False
        Me.cmbMonth.FormattingEnabled = True
        Me.cmbMonth.Location = New System.Drawing.Point(120, 81)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(121, 21)
        Me.cmbMonth.TabIndex = 3
        '
        'numYear
        '
        Me.numYear.Enabled = False
        Me.numYear.Location = New System.Drawing.Point(120, 52)
        Me.numYear.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numYear.Minimum = New Decimal(New Integer() {2014, 0, 0, 0})
        Me.numYear.Name = "numYear"
        Me.numYear.Size = New System.Drawing.Size(62, 21)
        Me.numYear.TabIndex = 2
        Me.numYear.Value = New Decimal(New Integer() {2014, 0, 0, 0})
        '
        'chkMonth
        '
        Me.chkMonth.AutoSize = True
        Me.chkMonth.Location = New System.Drawing.Point(53, 83)
        Me.chkMonth.Name = "chkMonth"
        Me.chkMonth.Size = New System.Drawing.Size(61, 17)
        Me.chkMonth.TabIndex = 1
        Me.chkMonth.Text = "Месяц:"
        Me.chkMonth.UseVisualStyleBackColor = True
        '
        'chkYear
        '
        Me.chkYear.AutoSize = True
        Me.chkYear.Location = New System.Drawing.Point(65, 53)
        Me.chkYear.Name = "chkYear"
        Me.chkYear.Size = New System.Drawing.Size(49, 17)
        Me.chkYear.TabIndex = 1
        Me.chkYear.Text = "Год:"
        Me.chkYear.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(228, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "-"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(65, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Период:"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(120, 281)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(42, 13)
        Me.lblDate.TabIndex = 0
        Me.lblDate.Text = "Автор:"
        '
        'lblAuthor
        '
        Me.lblAuthor.AutoSize = True
        Me.lblAuthor.Location = New System.Drawing.Point(120, 260)
        Me.lblAuthor.Name = "lblAuthor"
        Me.lblAuthor.Size = New System.Drawing.Size(42, 13)
        Me.lblAuthor.TabIndex = 0
        Me.lblAuthor.Text = "Автор:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(77, 281)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Дата:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(72, 260)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Автор:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(55, 134)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Значение:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(36, 203)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Комментарий:"
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.tapMain)
        Me.tabPrimary.Controls.Add(Me.tapEx)
        Me.tabPrimary.Location = New System.Drawing.Point(12, 12)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(698, 495)
        Me.tabPrimary.TabIndex = 1
        '
        'frmZPFoundEdit
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(722, 548)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmZPFoundEdit"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Фонд заработной платы"
        Me.tapMain.ResumeLayout(False)
        Me.tapMain.PerformLayout()
        CType(Me.numValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tapEx As System.Windows.Forms.TabPage
    Friend WithEvents tapMain As System.Windows.Forms.TabPage
    Friend WithEvents tabPrimary As System.Windows.Forms.TabControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkMonth As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear As System.Windows.Forms.CheckBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblAuthor As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblAutoInfo As System.Windows.Forms.Label
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
