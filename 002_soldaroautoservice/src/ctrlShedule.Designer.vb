<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctrlShedule
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponent()
        Me.lblBegin = New System.Windows.Forms.Label()
        Me.dtBegin = New System.Windows.Forms.DateTimePicker()
        Me.lblEnds = New System.Windows.Forms.Label()
        Me.dtEnds = New System.Windows.Forms.DateTimePicker()
        Me.lblBusy = New System.Windows.Forms.Label()
        Me.lstBusy = New System.Windows.Forms.ListBox()
        Me.lblBegin.SetBounds(4, 7, 110, 16)
        Me.lblBegin.Text = "Приемка:"
        Me.dtBegin.SetBounds(120, 4, 150, 22)
        Me.dtBegin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtBegin.CustomFormat = "dd.MM.yyyy HH:mm"
        Me.lblEnds.SetBounds(4, 35, 110, 16)
        Me.lblEnds.Text = "Выдача:"
        Me.dtEnds.SetBounds(120, 32, 150, 22)
        Me.dtEnds.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtEnds.CustomFormat = "dd.MM.yyyy HH:mm"
        Me.lblBusy.SetBounds(4, 62, 412, 16)
        Me.lblBusy.Text = "Другие заказ-наряды мастера на эти дни:"
        Me.lstBusy.SetBounds(4, 80, 412, 176)
        Me.lstBusy.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ClientSize = New System.Drawing.Size(420, 260)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblBegin, Me.dtBegin, Me.lblEnds, Me.dtEnds, Me.lblBusy, Me.lstBusy})
    End Sub
    Friend WithEvents lblBegin As System.Windows.Forms.Label
    Friend WithEvents dtBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEnds As System.Windows.Forms.Label
    Friend WithEvents dtEnds As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblBusy As System.Windows.Forms.Label
    Friend WithEvents lstBusy As System.Windows.Forms.ListBox
End Class
