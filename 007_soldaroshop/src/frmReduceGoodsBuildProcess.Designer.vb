<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReduceGoodsBuildProcess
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
		Me.lblTitle = New System.Windows.Forms.Label()
		Me.prgMain = New System.Windows.Forms.ProgressBar()
		Me.wrkDo = New System.ComponentModel.BackgroundWorker()
		Me.SuspendLayout()
		'
		'lblTitle
		'
		Me.lblTitle.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.lblTitle.Location = New System.Drawing.Point(-1, 36)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.Size = New System.Drawing.Size(415, 17)
		Me.lblTitle.TabIndex = 0
		Me.lblTitle.Text = "Инициализация..."
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'prgMain
		'
		Me.prgMain.Location = New System.Drawing.Point(38, 69)
		Me.prgMain.Name = "prgMain"
		Me.prgMain.Size = New System.Drawing.Size(341, 11)
		Me.prgMain.TabIndex = 1
		'
		'wrkDo
		'
		Me.wrkDo.WorkerReportsProgress = True
		'
		'frmReduceGoodsBuildProcess
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(413, 107)
		Me.Controls.Add(Me.prgMain)
		Me.Controls.Add(Me.lblTitle)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmReduceGoodsBuildProcess"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents lblTitle As System.Windows.Forms.Label
	Friend WithEvents prgMain As System.Windows.Forms.ProgressBar
	Friend WithEvents wrkDo As System.ComponentModel.BackgroundWorker
End Class
