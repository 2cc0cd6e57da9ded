<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmTabel
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.dtMonth = New DateTimePicker With {.Dock = DockStyle.Top, .Format = DateTimePickerFormat.Custom, .CustomFormat = "MMMM yyyy"}
        Me.grdItems = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False}
        Me.grdItems.ColumnCount = 1
        Me.grdItems.Columns(0).HeaderText = "Сотрудник"
        Me.grdItems.Columns(0).Width = 200
        Me.grdItems.Columns(0).Frozen = True
        Me.Controls.AddRange({grdItems, dtMonth})
        Me.ClientSize = New Size(1000, 560)
        Me.Text = "Табель учета рабочего времени"
    End Sub

    Friend WithEvents dtMonth As DateTimePicker
    Friend WithEvents grdItems As DataGridView
End Class
