<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPreviewZP
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.grdItems = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Me.grdItems.ColumnCount = 4
        For Each c In {"Статья", "Отдел", "Начислено", "Удержано"}.Select(Function(t, i) New With {t, i})
            Me.grdItems.Columns(c.i).HeaderText = c.t
        Next
        Me.lblTotal = New Label With {.Dock = DockStyle.Bottom, .Height = 24, .TextAlign = ContentAlignment.MiddleRight, .Text = "Начислений нет"}
        Me.Controls.AddRange({grdItems, lblTotal})
        Me.ClientSize = New Size(600, 360)
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

    Friend WithEvents grdItems As DataGridView
    Friend WithEvents lblTotal As Label
End Class
