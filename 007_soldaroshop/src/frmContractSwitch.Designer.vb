<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractSwitch
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.btnMoney = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAcquaring = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNoCheck = New DevExpress.XtraEditors.SimpleButton()
        Me.lblMessage = New DevExpress.XtraEditors.LabelControl()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'btnMoney
        '
        Me.btnMoney.Appearance.Font = New System.Drawing.Font("Segoe UI Semilight", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnMoney.Appearance.Options.UseFont = True
        Me.btnMoney.Location = New System.Drawing.Point(12, 12)
        Me.btnMoney.Name = "btnMoney"
        Me.btnMoney.Size = New System.Drawing.Size(242, 90)
        Me.btnMoney.TabIndex = 1
        Me.btnMoney.Tag = "False"
        Me.btnMoney.Text = "Наличный расчет"
        '
        'btnAcquaring
        '
        Me.btnAcquaring.Appearance.Font = New System.Drawing.Font("Segoe UI Semilight", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnAcquaring.Appearance.Options.UseFont = True
        Me.btnAcquaring.Location = New System.Drawing.Point(417, 12)
        Me.btnAcquaring.Name = "btnAcquaring"
        Me.btnAcquaring.Size = New System.Drawing.Size(101, 90)
        Me.btnAcquaring.TabIndex = 3
        Me.btnAcquaring.Text = "Картой"
        '
        'btnNoCheck
        '
        Me.btnNoCheck.Appearance.Font = New System.Drawing.Font("Segoe UI Semilight", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnNoCheck.Appearance.Options.UseFont = True
        Me.btnNoCheck.Location = New System.Drawing.Point(260, 12)
        Me.btnNoCheck.Name = "btnNoCheck"
        Me.btnNoCheck.Size = New System.Drawing.Size(151, 90)
        Me.btnNoCheck.TabIndex = 2
        Me.btnNoCheck.Tag = "True"
        Me.btnNoCheck.Text = "Без чека"
        '
        'lblMessage
        '
        Me.lblMessage.AllowHtmlString = True
        Me.lblMessage.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblMessage.Appearance.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMessage.Appearance.Options.UseFont = True
        Me.lblMessage.Appearance.Options.UseForeColor = True
        Me.lblMessage.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblMessage.Location = New System.Drawing.Point(13, 108)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(505, 13)
        Me.lblMessage.TabIndex = 4
        Me.lblMessage.Text = "LabelControl1"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(443, 138)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Отмена"
        '
        'frmContractSwitch
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(529, 173)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.btnAcquaring)
        Me.Controls.Add(Me.btnNoCheck)
        Me.Controls.Add(Me.btnMoney)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.IconOptions.ShowIcon = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContractSwitch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Выбор способа оплаты"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnMoney As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAcquaring As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNoCheck As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblMessage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
