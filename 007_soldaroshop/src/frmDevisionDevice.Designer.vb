<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDevisionDevice
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtClient = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbKKM = New System.Windows.Forms.ComboBox
        Me.errprov = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lnkDevision = New System.Windows.Forms.LinkLabel
        Me.Label5 = New System.Windows.Forms.Label
        Me.lnkScales = New System.Windows.Forms.LinkLabel
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblPrinter = New System.Windows.Forms.LinkLabel
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbMonitor = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.lnkCamera = New System.Windows.Forms.LinkLabel
        Me.lnkTerminal = New System.Windows.Forms.LinkLabel
        Me.lnkEq = New System.Windows.Forms.LinkLabel
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        CType(Me.errprov, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(42, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Компьютер:"
        '
        'txtClient
        '
        Me.txtClient.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtClient.Location = New System.Drawing.Point(118, 43)
        Me.txtClient.Name = "txtClient"
        Me.txtClient.Size = New System.Drawing.Size(158, 21)
        Me.txtClient.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(505, 327)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(424, 327)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Закрыть"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(79, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "ККМ:"
        '
        'cmbKKM
        '
        Me.cmbKKM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKKM.FormattingEnabled = True
        Me.cmbKKM.Location = New System.Drawing.Point(118, 116)
        Me.cmbKKM.Name = "cmbKKM"
        Me.cmbKKM.Size = New System.Drawing.Size(459, 21)
        Me.cmbKKM.TabIndex = 1
        '
        'errprov
        '
        Me.errprov.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.errprov.ContainerControl = Me
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(28, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Наименование:"
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(118, 16)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(459, 21)
        Me.txtName.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Подразделение:"
        '
        'lnkDevision
        '
        Me.lnkDevision.AutoSize = True
        Me.lnkDevision.Location = New System.Drawing.Point(115, 75)
        Me.lnkDevision.Name = "lnkDevision"
        Me.lnkDevision.Size = New System.Drawing.Size(75, 13)
        Me.lnkDevision.TabIndex = 7
        Me.lnkDevision.TabStop = True
        Me.lnkDevision.Text = "не указано..."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(75, 209)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Весы:"
        '
        'lnkScales
        '
        Me.lnkScales.AutoSize = True
        Me.lnkScales.Location = New System.Drawing.Point(115, 209)
        Me.lnkScales.Name = "lnkScales"
        Me.lnkScales.Size = New System.Drawing.Size(56, 13)
        Me.lnkScales.TabIndex = 8
        Me.lnkScales.TabStop = True
        Me.lnkScales.Text = "LinkLabel1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(57, 230)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Принтер:"
        '
        'lblPrinter
        '
        Me.lblPrinter.AutoSize = True
        Me.lblPrinter.Location = New System.Drawing.Point(115, 230)
        Me.lblPrinter.Name = "lblPrinter"
        Me.lblPrinter.Size = New System.Drawing.Size(56, 13)
        Me.lblPrinter.TabIndex = 9
        Me.lblPrinter.TabStop = True
        Me.lblPrinter.Text = "LinkLabel1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(56, 258)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Монитор:"
        '
        'cmbMonitor
        '
        Me.cmbMonitor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbMonitor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonitor.FormattingEnabled = True
        Me.cmbMonitor.Items.AddRange(New Object() {"Без дублирующего монитора"})
        Me.cmbMonitor.Location = New System.Drawing.Point(118, 255)
        Me.cmbMonitor.Name = "cmbMonitor"
        Me.cmbMonitor.Size = New System.Drawing.Size(459, 21)
        Me.cmbMonitor.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(32, 289)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Точка обзора:"
        '
        'lnkCamera
        '
        Me.lnkCamera.AutoSize = True
        Me.lnkCamera.Location = New System.Drawing.Point(115, 289)
        Me.lnkCamera.Name = "lnkCamera"
        Me.lnkCamera.Size = New System.Drawing.Size(56, 13)
        Me.lnkCamera.TabIndex = 11
        Me.lnkCamera.TabStop = True
        Me.lnkCamera.Text = "LinkLabel1"
        '
        'lnkTerminal
        '
        Me.lnkTerminal.AutoSize = True
        Me.lnkTerminal.Location = New System.Drawing.Point(115, 178)
        Me.lnkTerminal.Name = "lnkTerminal"
        Me.lnkTerminal.Size = New System.Drawing.Size(61, 13)
        Me.lnkTerminal.TabIndex = 22
        Me.lnkTerminal.TabStop = True
        Me.lnkTerminal.Text = "Не выбран"
        '
        'lnkEq
        '
        Me.lnkEq.AutoSize = True
        Me.lnkEq.Location = New System.Drawing.Point(115, 152)
        Me.lnkEq.Name = "lnkEq"
        Me.lnkEq.Size = New System.Drawing.Size(61, 13)
        Me.lnkEq.TabIndex = 21
        Me.lnkEq.TabStop = True
        Me.lnkEq.Text = "Не выбран"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(52, 178)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "Терминал:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 13)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Дог. эквайринга:"
        '
        'frmDevisionDevice
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(592, 362)
        Me.ControlBox = False
        Me.Controls.Add(Me.lnkTerminal)
        Me.Controls.Add(Me.lnkEq)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lnkCamera)
        Me.Controls.Add(Me.cmbMonitor)
        Me.Controls.Add(Me.lblPrinter)
        Me.Controls.Add(Me.lnkScales)
        Me.Controls.Add(Me.lnkDevision)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.cmbKKM)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtClient)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmDevisionDevice"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Настройка оборудования"
        CType(Me.errprov, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtClient As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbKKM As System.Windows.Forms.ComboBox
    Friend WithEvents errprov As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lnkDevision As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lnkScales As System.Windows.Forms.LinkLabel
    Friend WithEvents lblPrinter As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbMonitor As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lnkCamera As System.Windows.Forms.LinkLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lnkTerminal As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkEq As System.Windows.Forms.LinkLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
