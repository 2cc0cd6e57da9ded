<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmKKMOperationHistory
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.CtrlHistory1 = New soldaro.pos.ctrlHistory()
        Me.SuspendLayout()
        Me.CtrlHistory1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.CtrlHistory1)
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents CtrlHistory1 As soldaro.pos.ctrlHistory
End Class
