<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBranding
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtLogo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtWeb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMail = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtAds = New System.Windows.Forms.TextBox()
        Me.picPreview = New System.Windows.Forms.PictureBox()
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
        Me.tapMain = New DevExpress.XtraTab.XtraTabPage()
        Me.tapPrint = New DevExpress.XtraTab.XtraTabPage()
        Me.CtrlBrandingTemplates1 = New soldaro.pos.ctrlBrandingTemplates()
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapMain.SuspendLayout()
        Me.tapPrint.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(501, 471)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(420, 471)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Наименование:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(112, 13)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(278, 21)
        Me.txtName.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(64, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Бренд:"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(112, 51)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(437, 21)
        Me.txtTitle.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(53, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Логотип:"
        '
        'txtLogo
        '
        Me.txtLogo.Location = New System.Drawing.Point(112, 78)
        Me.txtLogo.Name = "txtLogo"
        Me.txtLogo.Size = New System.Drawing.Size(437, 21)
        Me.txtLogo.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(70, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Сайт:"
        '
        'txtWeb
        '
        Me.txtWeb.Location = New System.Drawing.Point(112, 115)
        Me.txtWeb.Name = "txtWeb"
        Me.txtWeb.Size = New System.Drawing.Size(278, 21)
        Me.txtWeb.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(51, 145)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Телефон:"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(112, 142)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(278, 21)
        Me.txtPhone.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(67, 172)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "E-mail:"
        '
        'txtMail
        '
        Me.txtMail.Location = New System.Drawing.Point(112, 169)
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(278, 21)
        Me.txtMail.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(64, 199)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Адрес:"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(112, 196)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(437, 21)
        Me.txtAddress.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(53, 226)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Реклама:"
        '
        'txtAds
        '
        Me.txtAds.Location = New System.Drawing.Point(112, 223)
        Me.txtAds.Multiline = True
        Me.txtAds.Name = "txtAds"
        Me.txtAds.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAds.Size = New System.Drawing.Size(437, 88)
        Me.txtAds.TabIndex = 2
        '
        'picPreview
        '
        Me.picPreview.Location = New System.Drawing.Point(456, 103)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(92, 89)
        Me.picPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPreview.TabIndex = 3
        Me.picPreview.TabStop = False
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Location = New System.Drawing.Point(8, 6)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedTabPage = Me.tapMain
        Me.tabPrimary.Size = New System.Drawing.Size(575, 450)
        Me.tabPrimary.TabIndex = 4
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapMain, Me.tapPrint})
        '
        'tapMain
        '
        Me.tapMain.Controls.Add(Me.txtName)
        Me.tapMain.Controls.Add(Me.picPreview)
        Me.tapMain.Controls.Add(Me.Label1)
        Me.tapMain.Controls.Add(Me.txtAds)
        Me.tapMain.Controls.Add(Me.Label2)
        Me.tapMain.Controls.Add(Me.Label9)
        Me.tapMain.Controls.Add(Me.Label8)
        Me.tapMain.Controls.Add(Me.txtTitle)
        Me.tapMain.Controls.Add(Me.txtAddress)
        Me.tapMain.Controls.Add(Me.Label3)
        Me.tapMain.Controls.Add(Me.Label7)
        Me.tapMain.Controls.Add(Me.txtLogo)
        Me.tapMain.Controls.Add(Me.txtMail)
        Me.tapMain.Controls.Add(Me.Label4)
        Me.tapMain.Controls.Add(Me.Label6)
        Me.tapMain.Controls.Add(Me.txtWeb)
        Me.tapMain.Controls.Add(Me.txtPhone)
        Me.tapMain.Controls.Add(Me.Label5)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Size = New System.Drawing.Size(573, 425)
        Me.tapMain.Text = "Общее"
        '
        'tapPrint
        '
        Me.tapPrint.Controls.Add(Me.CtrlBrandingTemplates1)
        Me.tapPrint.Name = "tapPrint"
        Me.tapPrint.Padding = New System.Windows.Forms.Padding(3)
        Me.tapPrint.Size = New System.Drawing.Size(573, 336)
        Me.tapPrint.Text = "Печатные формы"
        '
        'CtrlBrandingTemplates1
        '
        Me.CtrlBrandingTemplates1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlBrandingTemplates1.Location = New System.Drawing.Point(3, 3)
        Me.CtrlBrandingTemplates1.Name = "CtrlBrandingTemplates1"
        Me.CtrlBrandingTemplates1.Size = New System.Drawing.Size(567, 330)
        Me.CtrlBrandingTemplates1.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(64, 323)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Фото:"
        '
        'frmBranding
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(587, 504)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBranding"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Бренд"
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapMain.ResumeLayout(False)
        Me.tapMain.PerformLayout()
        Me.tapPrint.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLogo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtWeb As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMail As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAds As System.Windows.Forms.TextBox
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapMain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapPrint As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CtrlBrandingTemplates1 As soldaro.pos.ctrlBrandingTemplates
    Friend WithEvents Label9 As Label
End Class
