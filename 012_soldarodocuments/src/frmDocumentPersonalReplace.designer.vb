<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentPersonalReplace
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocumentPersonalReplace))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSigned = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblMe = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbManager = New System.Windows.Forms.ComboBox()
        Me.cmbMyWe = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbMngWe = New System.Windows.Forms.ComboBox()
        Me.tabMain = New DevExpress.XtraTab.XtraTabControl()
        Me.tapMain = New DevExpress.XtraTab.XtraTabPage()
        Me.tapChain = New DevExpress.XtraTab.XtraTabPage()
        Me.SignFlowControl1 = New soldaro.documents.ext.SignFlowControl()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tapMain.SuspendLayout()
        Me.tapChain.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSigned})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(473, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(57, 22)
        Me.btnClose.Text = "Закрыть"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnSigned
        '
        Me.btnSigned.Image = CType(resources.GetObject("btnSigned.Image"), System.Drawing.Image)
        Me.btnSigned.Name = "btnSigned"
        Me.btnSigned.Size = New System.Drawing.Size(86, 22)
        Me.btnSigned.Text = "Подписать"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Сотрудник:"
        '
        'lblMe
        '
        Me.lblMe.AutoSize = True
        Me.lblMe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblMe.Location = New System.Drawing.Point(17, 43)
        Me.lblMe.Name = "lblMe"
        Me.lblMe.Size = New System.Drawing.Size(44, 13)
        Me.lblMe.TabIndex = 3
        Me.lblMe.Text = "Label2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(187, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Поменяться с:"
        '
        'cmbManager
        '
        Me.cmbManager.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbManager.FormattingEnabled = True
        Me.cmbManager.Location = New System.Drawing.Point(190, 40)
        Me.cmbManager.Name = "cmbManager"
        Me.cmbManager.Size = New System.Drawing.Size(257, 21)
        Me.cmbManager.TabIndex = 4
        '
        'cmbMyWe
        '
        Me.cmbMyWe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMyWe.FormattingEnabled = True
        Me.cmbMyWe.Location = New System.Drawing.Point(20, 67)
        Me.cmbMyWe.Name = "cmbMyWe"
        Me.cmbMyWe.Size = New System.Drawing.Size(121, 21)
        Me.cmbMyWe.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(154, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "<->"
        '
        'cmbMngWe
        '
        Me.cmbMngWe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMngWe.FormattingEnabled = True
        Me.cmbMngWe.Location = New System.Drawing.Point(190, 67)
        Me.cmbMngWe.Name = "cmbMngWe"
        Me.cmbMngWe.Size = New System.Drawing.Size(121, 21)
        Me.cmbMngWe.TabIndex = 5
        '
        'tabMain
        '
        Me.tabMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabMain.Location = New System.Drawing.Point(6, 31)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedTabPage = Me.tapMain
        Me.tabMain.Size = New System.Drawing.Size(467, 265)
        Me.tabMain.TabIndex = 6
        Me.tabMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapMain, Me.tapChain})
        '
        'tapMain
        '
        Me.tapMain.Controls.Add(Me.Label1)
        Me.tapMain.Controls.Add(Me.cmbMngWe)
        Me.tapMain.Controls.Add(Me.Label3)
        Me.tapMain.Controls.Add(Me.cmbMyWe)
        Me.tapMain.Controls.Add(Me.cmbManager)
        Me.tapMain.Controls.Add(Me.Label5)
        Me.tapMain.Controls.Add(Me.lblMe)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Size = New System.Drawing.Size(465, 240)
        Me.tapMain.Text = "Основное"
        '
        'tapChain
        '
        Me.tapChain.Controls.Add(Me.SignFlowControl1)
        Me.tapChain.Name = "tapChain"
        Me.tapChain.Size = New System.Drawing.Size(465, 236)
        Me.tapChain.Text = "Цепочка согласования"
        '
        'SignFlowControl1
        '
        Me.SignFlowControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SignFlowControl1.Location = New System.Drawing.Point(0, 0)
        Me.SignFlowControl1.Name = "SignFlowControl1"
        Me.SignFlowControl1.Size = New System.Drawing.Size(465, 236)
        Me.SignFlowControl1.TabIndex = 0
        '
        'frmDocumentPersonalReplace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(479, 302)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDocumentPersonalReplace"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Подмена выходными"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tapMain.ResumeLayout(False)
        Me.tapMain.PerformLayout()
        Me.tapChain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSigned As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMe As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbManager As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMyWe As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbMngWe As System.Windows.Forms.ComboBox
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapMain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapChain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SignFlowControl1 As documents.ext.SignFlowControl
End Class
