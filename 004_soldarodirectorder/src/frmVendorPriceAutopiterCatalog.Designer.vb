<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmVendorPriceAutopiterCatalog
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lstCatalogs = New System.Windows.Forms.ListView()
        Me.colName = New System.Windows.Forms.ColumnHeader() With {.Text = "Каталог", .Width = 260}
        Me.colNumber = New System.Windows.Forms.ColumnHeader() With {.Text = "Номер", .Width = 160}
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lstCatalogs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colNumber})
        Me.lstCatalogs.FullRowSelect = True
        Me.lstCatalogs.MultiSelect = False
        Me.lstCatalogs.View = System.Windows.Forms.View.Details
        Me.lstCatalogs.Location = New System.Drawing.Point(8, 8)
        Me.lstCatalogs.Size = New System.Drawing.Size(440, 250)
        Me.lstCatalogs.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btnOK.Text = "Выбрать"
        Me.btnOK.Location = New System.Drawing.Point(292, 266)
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(373, 266)
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(456, 298)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstCatalogs, Me.btnOK, Me.btnCancel})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Выбор каталога"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents lstCatalogs As System.Windows.Forms.ListView
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
