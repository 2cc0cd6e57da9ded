<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWorkCatalogImport
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.lblFormat = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblTitle.SetBounds(12, 12, 110, 16)
        Me.lblTitle.Text = "Наименование:"
        Me.txtTitle.SetBounds(130, 9, 302, 22)
        Me.txtTitle.MaxLength = 200
        Me.lblFile.SetBounds(12, 40, 110, 16)
        Me.lblFile.Text = "Файл (xlsx):"
        Me.txtFile.SetBounds(130, 37, 270, 22)
        Me.txtFile.ReadOnly = True
        Me.btnBrowse.SetBounds(404, 36, 28, 24)
        Me.btnBrowse.Text = "..."
        Me.lblFormat.SetBounds(12, 66, 420, 48)
        Me.lblFormat.Text = "Колонки первого листа: код, деталь, наименование, описание, норма времени, количество, категория работ. Первая строка — заголовок."
        Me.btnOK.SetBounds(276, 134, 75, 25)
        Me.btnOK.Text = "Импорт"
        Me.btnCancel.SetBounds(357, 134, 75, 25)
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.txtTitle, Me.lblFile, Me.txtFile, Me.btnBrowse, Me.lblFormat, Me.btnOK, Me.btnCancel})
        Me.ClientSize = New System.Drawing.Size(444, 170)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Импорт каталога трудоемкостей"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents lblFormat As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
