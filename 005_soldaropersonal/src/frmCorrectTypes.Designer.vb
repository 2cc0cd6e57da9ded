<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCorrectTypes
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lstItems = New ListBox With {.Dock = DockStyle.Fill, .FormattingEnabled = True, .IntegralHeight = False}
        Me.btnAdd = New Button With {.Text = "Добавить", .Dock = DockStyle.Bottom}
        Me.Controls.AddRange({lstItems, btnAdd})
        Me.ClientSize = New Size(360, 320)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Виды корректировок"
    End Sub

    Friend WithEvents lstItems As ListBox
    Friend WithEvents btnAdd As Button
End Class
