<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWorkNaryadSetWorkersMultyply
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lblWorkers = New System.Windows.Forms.Label()
        Me.lstWorkers = New System.Windows.Forms.CheckedListBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblWorkers.SetBounds(12, 9, 320, 16)
        Me.lblWorkers.Text = "Исполнители выбранных работ:"
        Me.lstWorkers.SetBounds(12, 28, 320, 260)
        Me.lstWorkers.CheckOnClick = True
        Me.btnOK.SetBounds(176, 296, 75, 25)
        Me.btnOK.Text = "OK"
        Me.btnCancel.SetBounds(257, 296, 75, 25)
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblWorkers, Me.lstWorkers, Me.btnOK, Me.btnCancel})
        Me.ClientSize = New System.Drawing.Size(344, 330)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Исполнители работ"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
    End Sub
    Friend WithEvents lblWorkers As System.Windows.Forms.Label
    Friend WithEvents lstWorkers As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
