<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaskTypeServiceProblem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaskTypeServiceProblem))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCloseTask = New System.Windows.Forms.ToolStripButton()
        Me.tabPrimary = New DevExpress.XtraTab.XtraTabControl()
        Me.tapResults = New DevExpress.XtraTab.XtraTabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblServProblem = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblWorkProblem = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblTrust = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tapComplete = New DevExpress.XtraTab.XtraTabPage()
        Me.ctrlImages = New soldaro.tasks.ext.ctrlQuickSaleImages()
        Me.lnkFiles = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.txtMemo = New DevExpress.XtraEditors.MemoEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tapYouCalls = New DevExpress.XtraTab.XtraTabPage()
        Me.CtrlQualityControlCalls2 = New soldaro.autoservice.ctrlQualityControlCalls()
        Me.tabCalls = New DevExpress.XtraTab.XtraTabPage()
        Me.CtrlQualityControlCalls1 = New soldaro.autoservice.ctrlQualityControlCalls()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lnkNaryad = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkClient = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.btnComplete = New System.Windows.Forms.ToolStripButton()
        Me.toolPrimary.SuspendLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapResults.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tapComplete.SuspendLayout()
        CType(Me.txtMemo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapYouCalls.SuspendLayout()
        Me.tabCalls.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnCloseTask, Me.btnComplete})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1014, 25)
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
        'btnCloseTask
        '
        Me.btnCloseTask.Image = CType(resources.GetObject("btnCloseTask.Image"), System.Drawing.Image)
        Me.btnCloseTask.Name = "btnCloseTask"
        Me.btnCloseTask.Size = New System.Drawing.Size(131, 22)
        Me.btnCloseTask.Text = "Проблема решена"
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Location = New System.Drawing.Point(6, 136)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPrimary.SelectedTabPage = Me.tapResults
        Me.tabPrimary.Size = New System.Drawing.Size(1011, 306)
        Me.tabPrimary.TabIndex = 1
        Me.tabPrimary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tapComplete, Me.tapYouCalls, Me.tapResults, Me.tabCalls})
        '
        'tapResults
        '
        Me.tapResults.Controls.Add(Me.TableLayoutPanel1)
        Me.tapResults.Name = "tapResults"
        Me.tapResults.Size = New System.Drawing.Size(1009, 281)
        Me.tapResults.Text = "Результаты опроса"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblServProblem, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblWorkProblem, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTrust, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 5)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(9, 10)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(986, 240)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(152, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Проблемы с обслуживанием:"
        '
        'lblServProblem
        '
        Me.lblServProblem.AutoSize = True
        Me.lblServProblem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblServProblem.Location = New System.Drawing.Point(161, 0)
        Me.lblServProblem.Name = "lblServProblem"
        Me.lblServProblem.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.lblServProblem.Size = New System.Drawing.Size(44, 23)
        Me.lblServProblem.TabIndex = 1
        Me.lblServProblem.Text = "Label2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(161, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(152, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Проблемы с обслуживанием:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(126, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Проблемы с качеством:"
        '
        'lblWorkProblem
        '
        Me.lblWorkProblem.AutoSize = True
        Me.lblWorkProblem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblWorkProblem.Location = New System.Drawing.Point(161, 46)
        Me.lblWorkProblem.Name = "lblWorkProblem"
        Me.lblWorkProblem.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.lblWorkProblem.Size = New System.Drawing.Size(44, 23)
        Me.lblWorkProblem.TabIndex = 1
        Me.lblWorkProblem.Text = "Label2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(161, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(152, 23)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Проблемы с обслуживанием:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(55, 23)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Доверие:"
        '
        'lblTrust
        '
        Me.lblTrust.AutoSize = True
        Me.lblTrust.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblTrust.Location = New System.Drawing.Point(161, 92)
        Me.lblTrust.Name = "lblTrust"
        Me.lblTrust.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.lblTrust.Size = New System.Drawing.Size(44, 23)
        Me.lblTrust.TabIndex = 1
        Me.lblTrust.Text = "Label2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(161, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(152, 23)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Проблемы с обслуживанием:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 115)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(129, 23)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Рекомендации клиента:"
        '
        'tapComplete
        '
        Me.tapComplete.Controls.Add(Me.ctrlImages)
        Me.tapComplete.Controls.Add(Me.lnkFiles)
        Me.tapComplete.Controls.Add(Me.txtMemo)
        Me.tapComplete.Controls.Add(Me.Label11)
        Me.tapComplete.Controls.Add(Me.Label15)
        Me.tapComplete.Controls.Add(Me.Label14)
        Me.tapComplete.Name = "tapComplete"
        Me.tapComplete.PageVisible = False
        Me.tapComplete.Size = New System.Drawing.Size(1009, 281)
        Me.tapComplete.Text = "Решение"
        '
        'ctrlImages
        '
        Me.ctrlImages.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctrlImages.BackColor = System.Drawing.Color.White
        Me.ctrlImages.Location = New System.Drawing.Point(90, 181)
        Me.ctrlImages.Name = "ctrlImages"
        Me.ctrlImages.ReadOnly = True
        Me.ctrlImages.Scope = 4
        Me.ctrlImages.Size = New System.Drawing.Size(911, 91)
        Me.ctrlImages.TabIndex = 17
        '
        'lnkFiles
        '
        Me.lnkFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkFiles.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkFiles.Location = New System.Drawing.Point(90, 157)
        Me.lnkFiles.Name = "lnkFiles"
        Me.lnkFiles.Size = New System.Drawing.Size(110, 13)
        Me.lnkFiles.TabIndex = 16
        Me.lnkFiles.Text = "HyperlinkLabelControl1"
        '
        'txtMemo
        '
        Me.txtMemo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemo.Location = New System.Drawing.Point(90, 8)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtMemo.Properties.Appearance.Options.UseFont = True
        Me.txtMemo.Properties.MaxLength = 1000
        Me.txtMemo.Properties.ReadOnly = True
        Me.txtMemo.Size = New System.Drawing.Size(911, 143)
        Me.txtMemo.TabIndex = 15
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 181)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Изображения:"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(40, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Отзыв:"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(23, 157)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Вложения:"
        '
        'tapYouCalls
        '
        Me.tapYouCalls.Controls.Add(Me.CtrlQualityControlCalls2)
        Me.tapYouCalls.Name = "tapYouCalls"
        Me.tapYouCalls.Padding = New System.Windows.Forms.Padding(3)
        Me.tapYouCalls.Size = New System.Drawing.Size(1009, 281)
        Me.tapYouCalls.Text = "Звонки"
        '
        'CtrlQualityControlCalls2
        '
        Me.CtrlQualityControlCalls2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlQualityControlCalls2.Location = New System.Drawing.Point(3, 3)
        Me.CtrlQualityControlCalls2.Name = "CtrlQualityControlCalls2"
        Me.CtrlQualityControlCalls2.Size = New System.Drawing.Size(1003, 275)
        Me.CtrlQualityControlCalls2.TabIndex = 0
        '
        'tabCalls
        '
        Me.tabCalls.Controls.Add(Me.CtrlQualityControlCalls1)
        Me.tabCalls.Name = "tabCalls"
        Me.tabCalls.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCalls.Size = New System.Drawing.Size(1009, 281)
        Me.tabCalls.Text = "Звонки службы контроля"
        '
        'CtrlQualityControlCalls1
        '
        Me.CtrlQualityControlCalls1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlQualityControlCalls1.Location = New System.Drawing.Point(3, 3)
        Me.CtrlQualityControlCalls1.Name = "CtrlQualityControlCalls1"
        Me.CtrlQualityControlCalls1.Size = New System.Drawing.Size(1003, 275)
        Me.CtrlQualityControlCalls1.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(140, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Проблемный заказ-наряд:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Клиент:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(214, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Специалист службы контроля качества:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(236, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(140, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Проблемный заказ-наряд:"
        '
        'lnkNaryad
        '
        Me.lnkNaryad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkNaryad.Location = New System.Drawing.Point(162, 39)
        Me.lnkNaryad.Name = "lnkNaryad"
        Me.lnkNaryad.Size = New System.Drawing.Size(110, 13)
        Me.lnkNaryad.TabIndex = 3
        Me.lnkNaryad.Text = "HyperlinkLabelControl1"
        '
        'lnkClient
        '
        Me.lnkClient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkClient.Location = New System.Drawing.Point(69, 61)
        Me.lnkClient.Name = "lnkClient"
        Me.lnkClient.Size = New System.Drawing.Size(110, 13)
        Me.lnkClient.TabIndex = 8
        Me.lnkClient.Text = "HyperlinkLabelControl1"
        '
        'btnComplete
        '
        Me.btnComplete.Image = CType(resources.GetObject("btnComplete.Image"), System.Drawing.Image)
        Me.btnComplete.Name = "btnComplete"
        Me.btnComplete.Size = New System.Drawing.Size(89, 22)
        Me.btnComplete.Text = "Проверено"
        '
        'frmTaskTypeServiceProblem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 445)
        Me.ControlBox = False
        Me.Controls.Add(Me.lnkClient)
        Me.Controls.Add(Me.lnkNaryad)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmTaskTypeServiceProblem"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Проблема качества обслуживания в сервисе"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapResults.ResumeLayout(False)
        Me.tapResults.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.tapComplete.ResumeLayout(False)
        Me.tapComplete.PerformLayout()
        CType(Me.txtMemo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapYouCalls.ResumeLayout(False)
        Me.tabCalls.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents toolPrimary As ToolStrip
    Friend WithEvents btnClose As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tabPrimary As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tapResults As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabCalls As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents lblServProblem As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblWorkProblem As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lblTrust As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents CtrlQualityControlCalls1 As ctrlQualityControlCalls
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents lnkNaryad As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents tapYouCalls As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CtrlQualityControlCalls2 As ctrlQualityControlCalls
    Friend WithEvents btnCloseTask As ToolStripButton
    Friend WithEvents tapComplete As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ctrlImages As soldaro.tasks.ext.ctrlQuickSaleImages
    Friend WithEvents lnkFiles As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents txtMemo As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Label11 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents lnkClient As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents btnComplete As ToolStripButton
End Class
