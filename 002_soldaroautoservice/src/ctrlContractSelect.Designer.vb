<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctrlContractSelect
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponent()
        Me.chkOnlyMyContracts = New System.Windows.Forms.CheckBox()
        Me.btnAddContract = New System.Windows.Forms.Button()
        Me.grdItems = New System.Windows.Forms.DataGridView()
        Me.chkOnlyMyContracts.SetBounds(4, 4, 200, 20)
        Me.chkOnlyMyContracts.Text = "Только мои договоры"
        Me.chkOnlyMyContracts.Checked = True
        Me.btnAddContract.SetBounds(496, 2, 100, 24)
        Me.btnAddContract.Text = "Новый договор"
        Me.btnAddContract.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.grdItems.SetBounds(4, 30, 592, 266)
        Me.grdItems.ReadOnly = True
        Me.grdItems.AllowUserToAddRows = False
        Me.grdItems.RowHeadersVisible = False
        Me.grdItems.MultiSelect = False
        Me.grdItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdItems.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ClientSize = New System.Drawing.Size(600, 300)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkOnlyMyContracts, Me.btnAddContract, Me.grdItems})
    End Sub
    Friend WithEvents chkOnlyMyContracts As System.Windows.Forms.CheckBox
    Friend WithEvents btnAddContract As System.Windows.Forms.Button
    Friend WithEvents grdItems As System.Windows.Forms.DataGridView
End Class
