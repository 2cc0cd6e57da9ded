<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSelectDate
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
        btnOK = New System.Windows.Forms.Button()
        btnCancel = New System.Windows.Forms.Button()
        calDates = New DevExpress.XtraEditors.Controls.CalendarControl()
        DirectCast(calDates.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        ' 
        ' btnOK
        ' 
        btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        btnOK.Location = New System.Drawing.Point(285, 265)
        btnOK.Name = "btnOK"
        btnOK.Size = New System.Drawing.Size(75, 23)
        btnOK.TabIndex = 0
        btnOK.Text = "OK"
        btnOK.UseVisualStyleBackColor = True
        ' 
        ' btnCancel
        ' 
        btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        btnCancel.Location = New System.Drawing.Point(204, 265)
        btnCancel.Name = "btnCancel"
        btnCancel.Size = New System.Drawing.Size(75, 23)
        btnCancel.TabIndex = 1
        btnCancel.Text = "Отмена"
        btnCancel.UseVisualStyleBackColor = True
        ' 
        ' calDates
        ' 
        calDates.AutoSize = False
        calDates.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        calDates.CellPadding = New System.Windows.Forms.Padding(3)
        calDates.Location = New System.Drawing.Point(12, 12)
        calDates.Name = "calDates"
        calDates.SelectionBehavior = DevExpress.XtraEditors.Controls.CalendarSelectionBehavior.OutlookStyle
        calDates.SelectionMode = DevExpress.XtraEditors.Repository.CalendarSelectionMode.Multiple
        calDates.Size = New System.Drawing.Size(347, 239)
        calDates.TabIndex = 2
        ' 
        ' frmSelectDate
        ' 
        AcceptButton = btnOK
        AutoScaleDimensions = New System.Drawing.SizeF(6F, 13F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        CancelButton = btnCancel
        ClientSize = New System.Drawing.Size(372, 300)
        ControlBox = False
        Controls.Add(calDates)
        Controls.Add(btnCancel)
        Controls.Add(btnOK)
        Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(204))
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmSelectDate"
        ShowIcon = False
        ShowInTaskbar = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Text = "Выбор дат"
        DirectCast(calDates.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents calDates As DevExpress.XtraEditors.Controls.CalendarControl
End Class
