<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentPersonalRest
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocumentPersonalRest))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSigned = New System.Windows.Forms.ToolStripButton()
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
        Me.tapMain = New DevExpress.XtraTab.XtraTabPage()
        Me.txtReason = New System.Windows.Forms.TextBox()
        Me.calEnd = New System.Windows.Forms.DateTimePicker()
        Me.calBegin = New System.Windows.Forms.DateTimePicker()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblManager = New System.Windows.Forms.Label()
        Me.cmbMode = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tapChain = New DevExpress.XtraTab.XtraTabPage()
        Me.SignFlowControl1 = New soldaro.documents.ext.SignFlowControl()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapMain.SuspendLayout()
        Me.tapChain.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSigned})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(520, 25)
        Me.ToolStrip1.TabIndex = 0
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
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Location = New System.Drawing.Point(6, 31)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedTabPage = Me.tapMain
        Me.tabPrimary.Size = New System.Drawing.Size(514, 290)
        Me.tabPrimary.TabIndex = 1
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapMain, Me.tapChain})
        '
        'tapMain
        '
        Me.tapMain.Controls.Add(Me.lblDays)
        Me.tapMain.Controls.Add(Me.txtReason)
        Me.tapMain.Controls.Add(Me.calEnd)
        Me.tapMain.Controls.Add(Me.calBegin)
        Me.tapMain.Controls.Add(Me.lblLeft)
        Me.tapMain.Controls.Add(Me.lblManager)
        Me.tapMain.Controls.Add(Me.cmbMode)
        Me.tapMain.Controls.Add(Me.Label3)
        Me.tapMain.Controls.Add(Me.Label2)
        Me.tapMain.Controls.Add(Me.Label5)
        Me.tapMain.Controls.Add(Me.Label6)
        Me.tapMain.Controls.Add(Me.Label4)
        Me.tapMain.Controls.Add(Me.Label1)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Size = New System.Drawing.Size(512, 265)
        Me.tapMain.Text = "Заявление"
        '
        'txtReason
        '
        Me.txtReason.Location = New System.Drawing.Point(120, 126)
        Me.txtReason.MaxLength = 250
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(379, 21)
        Me.txtReason.TabIndex = 4
        '
        'calEnd
        '
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(245, 94)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.Size = New System.Drawing.Size(102, 21)
        Me.calEnd.TabIndex = 3
        '
        'calBegin
        '
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(120, 94)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(102, 21)
        Me.calBegin.TabIndex = 3
        '
        'lblLeft
        '
        Me.lblLeft.AutoSize = True
        Me.lblLeft.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblLeft.Location = New System.Drawing.Point(117, 38)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(29, 13)
        Me.lblLeft.TabIndex = 2
        Me.lblLeft.Text = "н/д"
        '
        'lblManager
        '
        Me.lblManager.AutoSize = True
        Me.lblManager.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblManager.Location = New System.Drawing.Point(117, 15)
        Me.lblManager.Name = "lblManager"
        Me.lblManager.Size = New System.Drawing.Size(29, 13)
        Me.lblManager.TabIndex = 2
        Me.lblManager.Text = "н/д"
        '
        'cmbMode
        '
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.FormattingEnabled = True
        Me.cmbMode.Items.AddRange(New Object() {"В счет отпуска", "Без содержания"})
        Me.cmbMode.Location = New System.Drawing.Point(120, 64)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.Size = New System.Drawing.Size(227, 21)
        Me.cmbMode.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Остаток отпуска:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(44, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Сотрудник:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(228, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "-"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(57, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Причина:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(62, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Период:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(81, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Вид:"
        '
        'tapChain
        '
        Me.tapChain.Controls.Add(Me.SignFlowControl1)
        Me.tapChain.Name = "tapChain"
        Me.tapChain.Size = New System.Drawing.Size(512, 265)
        Me.tapChain.Text = "Цепочка согласования"
        '
        'SignFlowControl1
        '
        Me.SignFlowControl1.AutoSize = True
        Me.SignFlowControl1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SignFlowControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SignFlowControl1.Location = New System.Drawing.Point(0, 0)
        Me.SignFlowControl1.Name = "SignFlowControl1"
        Me.SignFlowControl1.Size = New System.Drawing.Size(512, 265)
        Me.SignFlowControl1.TabIndex = 0
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.Location = New System.Drawing.Point(353, 98)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(38, 13)
        Me.lblDays.TabIndex = 5
        Me.lblDays.Text = "Label7"
        '
        'frmDocumentPersonalRest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(526, 327)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDocumentPersonalRest"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Заявление на отпуск/отгул"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapMain.ResumeLayout(False)
        Me.tapMain.PerformLayout()
        Me.tapChain.ResumeLayout(False)
        Me.tapChain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapMain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tapChain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SignFlowControl1 As soldaro.documents.ext.SignFlowControl
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblManager As System.Windows.Forms.Label
    Friend WithEvents cmbMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnSigned As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblDays As System.Windows.Forms.Label
End Class
