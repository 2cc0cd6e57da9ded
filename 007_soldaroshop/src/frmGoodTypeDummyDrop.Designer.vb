<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmGoodTypeDummyDrop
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
        Me.chkNoArt = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblresult = New DevExpress.XtraEditors.LabelControl()
        Me.lstItems = New System.Windows.Forms.ListView()
        Me.btnNoChange = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'chkNoArt
        '
        Me.chkNoArt.AutoSize = True
        Me.chkNoArt.Location = New System.Drawing.Point(16, 13)
        Me.chkNoArt.Name = "chkNoArt"
        Me.chkNoArt.Size = New System.Drawing.Size(108, 17)
        Me.chkNoArt.TabIndex = 0
        Me.chkNoArt.Text = "Убрать артикул"
        Me.chkNoArt.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(529, 229)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(248, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(175, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Результирующее наименование:"
        '
        'lblresult
        '
        Me.lblresult.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblresult.Appearance.Options.UseFont = True
        Me.lblresult.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblresult.Location = New System.Drawing.Point(251, 73)
        Me.lblresult.Name = "lblresult"
        Me.lblresult.Size = New System.Drawing.Size(339, 13)
        Me.lblresult.TabIndex = 4
        Me.lblresult.Text = "LabelControl1"
        '
        'lstItems
        '
        Me.lstItems.CheckBoxes = True
        Me.lstItems.Location = New System.Drawing.Point(10, 36)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(223, 221)
        Me.lstItems.TabIndex = 5
        Me.lstItems.UseCompatibleStateImageBehavior = False
        Me.lstItems.View = System.Windows.Forms.View.List
        '
        'btnNoChange
        '
        Me.btnNoChange.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNoChange.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnNoChange.Location = New System.Drawing.Point(424, 229)
        Me.btnNoChange.Name = "btnNoChange"
        Me.btnNoChange.Size = New System.Drawing.Size(99, 23)
        Me.btnNoChange.TabIndex = 6
        Me.btnNoChange.Text = "Без изменений"
        Me.btnNoChange.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(248, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(145, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Результирующий артикул:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.Location = New System.Drawing.Point(248, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Label4"
        '
        'frmGoodTypeDummyDrop
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnNoChange
        Me.ClientSize = New System.Drawing.Size(616, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnNoChange)
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.lblresult)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkNoArt)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmGoodTypeDummyDrop"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Сократить наименоваение"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chkNoArt As CheckBox
    Friend WithEvents btnOK As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents lblresult As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lstItems As ListView
    Friend WithEvents btnNoChange As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
End Class
