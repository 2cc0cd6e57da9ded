<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmHistoryEntry
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.CtrlHistory1 = New soldaro.pos.ctrlHistory()
        Me.SuspendLayout()
        Me.CtrlHistory1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlHistory1.Name = "CtrlHistory1"
        Me.Controls.Add(Me.CtrlHistory1)
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "История изменений"
        Me.Name = "frmHistoryEntry"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents CtrlHistory1 As soldaro.pos.ctrlHistory
End Class
