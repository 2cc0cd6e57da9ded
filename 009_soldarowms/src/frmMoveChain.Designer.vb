<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMoveChain
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.cmbType = New System.Windows.Forms.ComboBox With {.Name = "cmbType", .DisplayMember = "Name", .DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList, .Location = New System.Drawing.Point(130, 12), .Width = 300}
        Me.lnkSource = New System.Windows.Forms.LinkLabel With {.Name = "lnkSource", .Location = New System.Drawing.Point(130, 44), .AutoSize = True}
        Me.lnkDest = New System.Windows.Forms.LinkLabel With {.Name = "lnkDest", .Location = New System.Drawing.Point(130, 72), .AutoSize = True}
        Me.lnkVia = New System.Windows.Forms.LinkLabel With {.Name = "lnkVia", .Location = New System.Drawing.Point(130, 100), .AutoSize = True}
        Me.numLength = New System.Windows.Forms.NumericUpDown With {.Name = "numLength", .Location = New System.Drawing.Point(130, 126), .Maximum = 365}
        Me.chkTill = New System.Windows.Forms.CheckBox With {.Name = "chkTill", .Text = "Действует до", .Location = New System.Drawing.Point(12, 156), .AutoSize = True}
        Me.calTill = New System.Windows.Forms.DateTimePicker With {.Name = "calTill", .Location = New System.Drawing.Point(130, 154), .Width = 140}
        Me.btnOK = New System.Windows.Forms.Button With {.Name = "btnOK", .Text = "OK", .Location = New System.Drawing.Point(274, 196)}
        Me.btnCancel = New System.Windows.Forms.Button With {.Name = "btnCancel", .Text = "Отмена", .Location = New System.Drawing.Point(355, 196), .DialogResult = System.Windows.Forms.DialogResult.Cancel}
        Dim y = 15
        For Each t In {"Очередь:", "Откуда:", "Куда:", "Через:", "Срок, дней:"}
            Me.Controls.Add(New System.Windows.Forms.Label With {.Text = t, .Location = New System.Drawing.Point(12, y), .AutoSize = True})
            y += 28
        Next
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmbType, Me.lnkSource, Me.lnkDest, Me.lnkVia, Me.numLength, Me.chkTill, Me.calTill, Me.btnOK, Me.btnCancel})
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(445, 232)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Сценарий движения"
    End Sub

    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents lnkSource As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkDest As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkVia As System.Windows.Forms.LinkLabel
    Friend WithEvents numLength As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkTill As System.Windows.Forms.CheckBox
    Friend WithEvents calTill As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
