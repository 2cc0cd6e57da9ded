<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCarModification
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numVolume = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.numPower = New System.Windows.Forms.NumericUpDown()
        Me.lblProject = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.numYearEnd = New System.Windows.Forms.NumericUpDown()
        Me.chkHaveEnd = New System.Windows.Forms.CheckBox()
        Me.numYearBegin = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lnkTOs = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkScheme = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.chkOwn = New System.Windows.Forms.CheckBox()
        CType(Me.cmbType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPower, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numYearEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numYearBegin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(325, 248)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(406, 248)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(98, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Вид:"
        '
        'cmbType
        '
        Me.cmbType.Location = New System.Drawing.Point(133, 77)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbType.Size = New System.Drawing.Size(348, 20)
        Me.cmbType.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Объем двигателя:"
        '
        'numVolume
        '
        Me.numVolume.Location = New System.Drawing.Point(133, 106)
        Me.numVolume.Maximum = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.numVolume.Name = "numVolume"
        Me.numVolume.Size = New System.Drawing.Size(90, 21)
        Me.numVolume.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(229, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "см³."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(44, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Наименование:"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(133, 50)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(348, 21)
        Me.txtTitle.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(65, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Мощность:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(229, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "л/с."
        '
        'numPower
        '
        Me.numPower.Location = New System.Drawing.Point(133, 133)
        Me.numPower.Maximum = New Decimal(New Integer() {7000, 0, 0, 0})
        Me.numPower.Name = "numPower"
        Me.numPower.Size = New System.Drawing.Size(90, 21)
        Me.numPower.TabIndex = 10
        '
        'lblProject
        '
        Me.lblProject.ForeColor = System.Drawing.Color.DimGray
        Me.lblProject.Location = New System.Drawing.Point(133, 11)
        Me.lblProject.Name = "lblProject"
        Me.lblProject.Size = New System.Drawing.Size(347, 29)
        Me.lblProject.TabIndex = 13
        Me.lblProject.Text = "..."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(43, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Предпросмотр:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 171)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Года производства:"
        '
        'numYearEnd
        '
        Me.numYearEnd.Enabled = False
        Me.numYearEnd.Location = New System.Drawing.Point(253, 168)
        Me.numYearEnd.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numYearEnd.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.numYearEnd.Name = "numYearEnd"
        Me.numYearEnd.Size = New System.Drawing.Size(68, 21)
        Me.numYearEnd.TabIndex = 16
        Me.numYearEnd.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'chkHaveEnd
        '
        Me.chkHaveEnd.AutoSize = True
        Me.chkHaveEnd.Location = New System.Drawing.Point(211, 170)
        Me.chkHaveEnd.Name = "chkHaveEnd"
        Me.chkHaveEnd.Size = New System.Drawing.Size(42, 17)
        Me.chkHaveEnd.TabIndex = 18
        Me.chkHaveEnd.Text = "по:"
        Me.chkHaveEnd.UseVisualStyleBackColor = True
        '
        'numYearBegin
        '
        Me.numYearBegin.Location = New System.Drawing.Point(133, 169)
        Me.numYearBegin.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numYearBegin.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.numYearBegin.Name = "numYearBegin"
        Me.numYearBegin.Size = New System.Drawing.Size(68, 21)
        Me.numYearBegin.TabIndex = 17
        Me.numYearBegin.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(19, 202)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(105, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Схема автомобиля:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(43, 224)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Регламент ТО:"
        '
        'lnkTOs
        '
        Me.lnkTOs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkTOs.Location = New System.Drawing.Point(130, 224)
        Me.lnkTOs.Name = "lnkTOs"
        Me.lnkTOs.Size = New System.Drawing.Size(79, 13)
        Me.lnkTOs.TabIndex = 21
        Me.lnkTOs.Text = "без регламента"
        '
        'lnkScheme
        '
        Me.lnkScheme.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkScheme.Location = New System.Drawing.Point(130, 202)
        Me.lnkScheme.Name = "lnkScheme"
        Me.lnkScheme.Size = New System.Drawing.Size(72, 13)
        Me.lnkScheme.TabIndex = 22
        Me.lnkScheme.Text = "по умолчанию"
        '
        'chkOwn
        '
        Me.chkOwn.AutoSize = True
        Me.chkOwn.Location = New System.Drawing.Point(9, 252)
        Me.chkOwn.Name = "chkOwn"
        Me.chkOwn.Size = New System.Drawing.Size(200, 17)
        Me.chkOwn.TabIndex = 23
        Me.chkOwn.Text = "Не синхронизировать с каталогом"
        Me.chkOwn.UseVisualStyleBackColor = True
        '
        'frmCarModification
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(493, 283)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkOwn)
        Me.Controls.Add(Me.lnkScheme)
        Me.Controls.Add(Me.lnkTOs)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.numYearEnd)
        Me.Controls.Add(Me.chkHaveEnd)
        Me.Controls.Add(Me.numYearBegin)
        Me.Controls.Add(Me.lblProject)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.numPower)
        Me.Controls.Add(Me.numVolume)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCarModification"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Вариант исполнения"
        CType(Me.cmbType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPower, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numYearEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numYearBegin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numVolume As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numPower As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblProject As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents numYearEnd As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkHaveEnd As System.Windows.Forms.CheckBox
    Friend WithEvents numYearBegin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lnkTOs As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lnkScheme As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents chkOwn As System.Windows.Forms.CheckBox
End Class
