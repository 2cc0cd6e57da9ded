<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCreateNaryadDefault
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.tabPages = New System.Windows.Forms.TabControl()
        Me.tapClient = New System.Windows.Forms.TabPage()
        Me.tapContract = New System.Windows.Forms.TabPage()
        Me.tapCar = New System.Windows.Forms.TabPage()
        Me.tapMaster = New System.Windows.Forms.TabPage()
        Me.ctrlClients = New ctrlClientSelect()
        Me.ctrlCont = New ctrlContractSelect()
        Me.ctrlCar = New ctrlCarSelect()
        Me.CtrlMasterSelect1 = New ctrlMasterSelect()
        Me.pnlExtender = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.tabPages.SetBounds(8, 8, 844, 508)
        Me.tabPages.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tapClient.SetBounds(0, 0, 836, 482)
        Me.tapClient.Text = "Клиент"
        Me.tapContract.SetBounds(0, 0, 836, 482)
        Me.tapContract.Text = "Договор"
        Me.tapCar.SetBounds(0, 0, 836, 482)
        Me.tapCar.Text = "Автомобиль"
        Me.tapMaster.SetBounds(0, 0, 836, 482)
        Me.tapMaster.Text = "Мастер"
        Me.ctrlClients.SetBounds(0, 0, 836, 482)
        Me.ctrlClients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlCont.SetBounds(0, 0, 836, 482)
        Me.ctrlCont.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlCar.SetBounds(0, 0, 836, 482)
        Me.ctrlCar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlMasterSelect1.SetBounds(4, 4, 400, 200)
        Me.pnlExtender.SetBounds(4, 210, 828, 268)
        Me.pnlExtender.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btnOK.SetBounds(696, 526, 75, 25)
        Me.btnOK.Text = "Создать"
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.SetBounds(777, 526, 75, 25)
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.tabPages.Controls.AddRange(New System.Windows.Forms.Control() {Me.tapClient, Me.tapContract, Me.tapCar, Me.tapMaster})
        Me.tapClient.Controls.AddRange(New System.Windows.Forms.Control() {Me.ctrlClients})
        Me.tapContract.Controls.AddRange(New System.Windows.Forms.Control() {Me.ctrlCont})
        Me.tapCar.Controls.AddRange(New System.Windows.Forms.Control() {Me.ctrlCar})
        Me.tapMaster.Controls.AddRange(New System.Windows.Forms.Control() {Me.CtrlMasterSelect1, Me.pnlExtender})
        Me.ClientSize = New System.Drawing.Size(860, 560)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.tabPages, Me.btnOK, Me.btnCancel})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Новый заказ-наряд"
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
    End Sub
    Friend WithEvents tabPages As System.Windows.Forms.TabControl
    Friend WithEvents tapClient As System.Windows.Forms.TabPage
    Friend WithEvents tapContract As System.Windows.Forms.TabPage
    Friend WithEvents tapCar As System.Windows.Forms.TabPage
    Friend WithEvents tapMaster As System.Windows.Forms.TabPage
    Friend WithEvents ctrlClients As ctrlClientSelect
    Friend WithEvents ctrlCont As ctrlContractSelect
    Friend WithEvents ctrlCar As ctrlCarSelect
    Friend WithEvents CtrlMasterSelect1 As ctrlMasterSelect
    Friend WithEvents pnlExtender As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
