<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDirectBrowser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDirectBrowser))
        Me.toolBrowser = New System.Windows.Forms.ToolStrip()
        Me.btnBrowse = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkAllContracts = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkReadyToOutput = New System.Windows.Forms.ToolStripButton()
        Me.browser = New soldaro.directorder.ctrlDirectBrowser()
        Me.toolBrowser.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolBrowser
        '
        Me.toolBrowser.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnBrowse, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.txtSearch, Me.btnSearch, Me.ToolStripSeparator2, Me.chkAllContracts, Me.ToolStripSeparator3, Me.chkReadyToOutput})
        Me.toolBrowser.Location = New System.Drawing.Point(3, 3)
        Me.toolBrowser.Name = "toolBrowser"
        Me.toolBrowser.Size = New System.Drawing.Size(1053, 25)
        Me.toolBrowser.TabIndex = 1
        Me.toolBrowser.Text = "ToolStrip1"
        '
        'btnBrowse
        '
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(57, 22)
        Me.btnBrowse.Text = "Закрыть"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel1.Text = "Поиск"
        '
        'txtSearch
        '
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(200, 25)
        '
        'btnSearch
        '
        Me.btnSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(23, 22)
        Me.btnSearch.Text = "Поиск"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'chkAllContracts
        '
        Me.chkAllContracts.CheckOnClick = True
        Me.chkAllContracts.Name = "chkAllContracts"
        Me.chkAllContracts.Size = New System.Drawing.Size(84, 22)
        Me.chkAllContracts.Text = "Все договора"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'chkReadyToOutput
        '
        Me.chkReadyToOutput.Checked = True
        Me.chkReadyToOutput.CheckOnClick = True
        Me.chkReadyToOutput.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkReadyToOutput.Name = "chkReadyToOutput"
        Me.chkReadyToOutput.Size = New System.Drawing.Size(101, 22)
        Me.chkReadyToOutput.Text = "Готово к выдаче"
        '
        'browser
        '
        Me.browser.Contract = 0
        Me.browser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.browser.Location = New System.Drawing.Point(3, 28)
        Me.browser.Name = "browser"
        Me.browser.Size = New System.Drawing.Size(1053, 566)
        Me.browser.TabIndex = 0
        '
        'frmDirectBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1059, 597)
        Me.ControlBox = False
        Me.Controls.Add(Me.browser)
        Me.Controls.Add(Me.toolBrowser)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDirectBrowser"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Товары под заказ"
        Me.toolBrowser.ResumeLayout(False)
        Me.toolBrowser.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents browser As soldaro.directorder.ctrlDirectBrowser
    Friend WithEvents toolBrowser As System.Windows.Forms.ToolStrip
    Friend WithEvents btnBrowse As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkAllContracts As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkReadyToOutput As System.Windows.Forms.ToolStripButton

End Class
