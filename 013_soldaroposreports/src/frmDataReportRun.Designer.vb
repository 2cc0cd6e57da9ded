<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataReportRun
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tableParams = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.errProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.wrkDo = New System.ComponentModel.BackgroundWorker()
        Me.pnlStatus = New System.Windows.Forms.Panel()
        Me.prgMain = New DevExpress.XtraWaitForm.ProgressPanel()
        Me.tmrProgress = New System.Windows.Forms.Timer(Me.components)
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.wrkDoFill = New System.ComponentModel.BackgroundWorker()
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'tableParams
        '
        Me.tableParams.AutoSize = True
        Me.tableParams.ColumnCount = 2
        Me.tableParams.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.21185!))
        Me.tableParams.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 73.78815!))
        Me.tableParams.Location = New System.Drawing.Point(12, 44)
        Me.tableParams.Name = "tableParams"
        Me.tableParams.Padding = New System.Windows.Forms.Padding(3)
        Me.tableParams.RowCount = 1
        Me.tableParams.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tableParams.Size = New System.Drawing.Size(557, 25)
        Me.tableParams.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Наименование:"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(102, 14)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(24, 13)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "н/д"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(494, 58)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "Выгрузить"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(413, 58)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Закрыть"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'dlgSave
        '
        Me.dlgSave.Filter = "Файлы Excel (*.xlsx)|*.xlsx"
        Me.dlgSave.RestoreDirectory = True
        '
        'errProv
        '
        Me.errProv.ContainerControl = Me
        '
        'wrkDo
        '
        '
        'pnlStatus
        '
        Me.pnlStatus.Controls.Add(Me.prgMain)
        Me.pnlStatus.Location = New System.Drawing.Point(0, 3)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(331, 89)
        Me.pnlStatus.TabIndex = 5
        Me.pnlStatus.Visible = False
        '
        'prgMain
        '
        Me.prgMain.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.prgMain.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.prgMain.Appearance.Options.UseBackColor = True
        Me.prgMain.AppearanceCaption.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.prgMain.AppearanceCaption.Options.UseFont = True
        Me.prgMain.AutoWidth = True
        Me.prgMain.Caption = "Формирование выгрузки"
        Me.prgMain.Location = New System.Drawing.Point(37, 12)
        Me.prgMain.Name = "prgMain"
        Me.prgMain.Size = New System.Drawing.Size(223, 66)
        Me.prgMain.TabIndex = 1
        Me.prgMain.Text = "ProgressPanel1"
        '
        'tmrProgress
        '
        Me.tmrProgress.Interval = 500
        '
        'dlgOpen
        '
        Me.dlgOpen.Filter = "Файлы Excel (*.xlsx)|*.xlsx"
        Me.dlgOpen.Title = "Укажите шаблон для заполнения"
        '
        'wrkDoFill
        '
        '
        'frmDataReportRun
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(582, 96)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlStatus)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tableParams)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDataReportRun"
        Me.Padding = New System.Windows.Forms.Padding(0, 0, 0, 40)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Выполнить выгрузку"
        CType(Me.errProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStatus.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tableParams As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents wrkDo As System.ComponentModel.BackgroundWorker
    Friend WithEvents pnlStatus As System.Windows.Forms.Panel
    Friend WithEvents tmrProgress As System.Windows.Forms.Timer
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents wrkDoFill As System.ComponentModel.BackgroundWorker
    Friend WithEvents prgMain As DevExpress.XtraWaitForm.ProgressPanel
End Class
