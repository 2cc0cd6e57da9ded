<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFinancePeriod
    Inherits DevExpress.XtraEditors.XtraForm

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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFinancePeriod))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLock = New System.Windows.Forms.ToolStripButton()
        Me.btnUnLock = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPeriodClose = New System.Windows.Forms.ToolStripButton()
        Me.btnUnClosePeriod = New System.Windows.Forms.ToolStripButton()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.lblPeriod = New System.Windows.Forms.Label()
        Me.lblClosed = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CtrlHistory1 = New soldaro.pos.ctrlHistory()
        Me.tabPrimary = New DevExpress.XtraBars.Navigation.TabPane()
        Me.tapMain = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.tapHistory = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.toolPrimary.SuspendLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapMain.SuspendLayout()
        Me.tapHistory.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnLock, Me.btnUnLock, Me.ToolStripSeparator2, Me.btnPeriodClose, Me.btnUnClosePeriod})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(933, 25)
        Me.toolPrimary.TabIndex = 0
        Me.toolPrimary.Text = "ToolStrip1"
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
        'btnLock
        '
        Me.btnLock.Image = CType(resources.GetObject("btnLock.Image"), System.Drawing.Image)
        Me.btnLock.Name = "btnLock"
        Me.btnLock.Size = New System.Drawing.Size(161, 22)
        Me.btnLock.Text = "Блокировать изменения"
        '
        'btnUnLock
        '
        Me.btnUnLock.Image = CType(resources.GetObject("btnUnLock.Image"), System.Drawing.Image)
        Me.btnUnLock.Name = "btnUnLock"
        Me.btnUnLock.Size = New System.Drawing.Size(116, 22)
        Me.btnUnLock.Text = "Разблокировать"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnPeriodClose
        '
        Me.btnPeriodClose.Image = CType(resources.GetObject("btnPeriodClose.Image"), System.Drawing.Image)
        Me.btnPeriodClose.Name = "btnPeriodClose"
        Me.btnPeriodClose.Size = New System.Drawing.Size(116, 22)
        Me.btnPeriodClose.Text = "Закрыть период"
        '
        'btnUnClosePeriod
        '
        Me.btnUnClosePeriod.Image = CType(resources.GetObject("btnUnClosePeriod.Image"), System.Drawing.Image)
        Me.btnUnClosePeriod.Name = "btnUnClosePeriod"
        Me.btnUnClosePeriod.Size = New System.Drawing.Size(117, 22)
        Me.btnUnClosePeriod.Text = "Открыть период"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(103, 63)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(381, 21)
        Me.txtComment.TabIndex = 1
        '
        'lblPeriod
        '
        Me.lblPeriod.AutoSize = True
        Me.lblPeriod.Location = New System.Drawing.Point(100, 22)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(49, 13)
        Me.lblPeriod.TabIndex = 0
        Me.lblPeriod.Text = "Период:"
        '
        'lblClosed
        '
        Me.lblClosed.AutoSize = True
        Me.lblClosed.Location = New System.Drawing.Point(100, 42)
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Size = New System.Drawing.Size(49, 13)
        Me.lblClosed.TabIndex = 0
        Me.lblClosed.Text = "Закрыт:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Комментарий:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Закрыт:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(48, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Период:"
        '
        'CtrlHistory1
        '
        Me.CtrlHistory1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlHistory1.Location = New System.Drawing.Point(3, 3)
        Me.CtrlHistory1.Name = "CtrlHistory1"
        Me.CtrlHistory1.Size = New System.Drawing.Size(927, 600)
        Me.CtrlHistory1.TabIndex = 0
        '
        'tabPrimary
        '
        Me.tabPrimary.Controls.Add(Me.tapMain)
        Me.tabPrimary.Controls.Add(Me.tapHistory)
        Me.tabPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPrimary.Location = New System.Drawing.Point(3, 28)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.tapMain, Me.tapHistory})
        Me.tabPrimary.RegularSize = New System.Drawing.Size(933, 639)
        Me.tabPrimary.SelectedPage = Me.tapMain
        Me.tabPrimary.Size = New System.Drawing.Size(933, 639)
        Me.tabPrimary.TabIndex = 2
        Me.tabPrimary.Text = "TabPane1"
        '
        'tapMain
        '
        Me.tapMain.Caption = "Период"
        Me.tapMain.Controls.Add(Me.txtComment)
        Me.tapMain.Controls.Add(Me.Label1)
        Me.tapMain.Controls.Add(Me.lblPeriod)
        Me.tapMain.Controls.Add(Me.Label2)
        Me.tapMain.Controls.Add(Me.lblClosed)
        Me.tapMain.Controls.Add(Me.Label3)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Size = New System.Drawing.Size(933, 606)
        '
        'tapHistory
        '
        Me.tapHistory.Caption = "История"
        Me.tapHistory.Controls.Add(Me.CtrlHistory1)
        Me.tapHistory.Name = "tapHistory"
        Me.tapHistory.Padding = New System.Windows.Forms.Padding(3)
        Me.tapHistory.Size = New System.Drawing.Size(933, 606)
        '
        'frmFinancePeriod
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(939, 670)
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.IconOptions.ShowIcon = False
        Me.Name = "frmFinancePeriod"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.Text = "Финансовый период"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapMain.ResumeLayout(False)
        Me.tapMain.PerformLayout()
        Me.tapHistory.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents toolPrimary As ToolStrip
    Friend WithEvents btnClose As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btnPeriodClose As ToolStripButton
    Friend WithEvents Label1 As Label
    Friend WithEvents lblPeriod As Label
    Friend WithEvents lblClosed As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtComment As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents btnUnClosePeriod As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btnLock As ToolStripButton
    Friend WithEvents btnUnLock As ToolStripButton
    Friend WithEvents CtrlHistory1 As ctrlHistory
    Friend WithEvents tabPrimary As DevExpress.XtraBars.Navigation.TabPane
    Friend WithEvents tapMain As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents tapHistory As DevExpress.XtraBars.Navigation.TabNavigationPage
End Class
