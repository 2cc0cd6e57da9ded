<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlRevisionParams
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    Me.Label1 = New System.Windows.Forms.Label()
    Me.txtTitle = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.lnkFirm = New System.Windows.Forms.LinkLabel()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.txtReason = New System.Windows.Forms.TextBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.cmbMain = New System.Windows.Forms.ComboBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.lstMols = New System.Windows.Forms.ListView()
    Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
    Me.Label6 = New System.Windows.Forms.Label()
    Me.lstComission = New System.Windows.Forms.ListView()
    Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
    Me.SuspendLayout
    '
    'Label1
    '
    Me.Label1.AutoSize = true
    Me.Label1.Location = New System.Drawing.Point(12, 7)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(84, 13)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "Наименование:"
    '
    'txtTitle
    '
    Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
                Or System.Windows.Forms.AnchorStyles.Left)  _
                Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.txtTitle.Location = New System.Drawing.Point(102, 4)
    Me.txtTitle.Name = "txtTitle"
    Me.txtTitle.Size = New System.Drawing.Size(478, 21)
    Me.txtTitle.TabIndex = 1
    '
    'Label2
    '
    Me.Label2.AutoSize = true
    Me.Label2.Location = New System.Drawing.Point(17, 41)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(79, 13)
    Me.Label2.TabIndex = 0
    Me.Label2.Text = "Предприятие:"
    '
    'lnkFirm
    '
    Me.lnkFirm.AutoSize = true
    Me.lnkFirm.Location = New System.Drawing.Point(99, 41)
    Me.lnkFirm.Name = "lnkFirm"
    Me.lnkFirm.Size = new System.Drawing.Size(66, 13)
    Me.lnkFirm.TabIndex = 2
    Me.lnkFirm.TabStop = true
    Me.lnkFirm.Text = "не выбрано"
    '
    'Label3
    '
    Me.Label3.AutoSize = true
    Me.Label3.Location = New System.Drawing.Point(42, 65)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = new System.Drawing.Size(54, 13)
    Me.Label3.TabIndex = 0
    Me.Label3.Text = "Причина:"
    '
    'txtReason
    '
    Me.txtReason.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
                Or System.Windows.Forms.AnchorStyles.Left)  _
                Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.txtReason.Location = New System.Drawing.Point(102, 62)
    Me.txtReason.Name = "txtReason"
    Me.txtReason.Size = new System.Drawing.Size(478, 21)
    Me.txtReason.TabIndex = 3
    '
    'Label4
    '
    Me.Label4.AutoSize = true
    Me.Label4.Location = New System.Drawing.Point(11, 127)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(85, 13)
    Me.Label4.TabIndex = 0
    Me.Label4.Text = "Председатель:"
    '
    'cmbMain
    '
    Me.cmbMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
                Or System.Windows.Forms.AnchorStyles.Left)  _
                Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.cmbMain.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbMain.FormattingEnabled = true
    Me.cmbMain.Location = New System.Drawing.Point(102, 124)
    Me.cmbMain.Name = "cmbMain"
    Me.cmbMain.Size = New System.Drawing.Size(337, 21)
    Me.cmbMain.TabIndex = 4
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(4, 162)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(92, 13)
    Me.Label5.TabIndex = 0
    Me.Label5.Text = "Ответственные:"
    '
    'lstMols
    '
    Me.lstMols.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.lstMols.CheckBoxes = true
    Me.lstMols.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
    Me.lstMols.Location = New System.Drawing.Point(102, 159)
    Me.lstMols.Name = "lstMols"
    Me.lstMols.Size = New System.Drawing.Size(485, 151)
    Me.lstMols.TabIndex = 5
    Me.lstMols.UseCompatibleStateImageBehavior = false
    Me.lstMols.View = System.Windows.Forms.View.Details
    '
    'ColumnHeader1
    '
    Me.ColumnHeader1.Text = "Сотрудник"
    Me.ColumnHeader1.Width = 234
    '
    'ColumnHeader2
    '
    Me.ColumnHeader2.Text = "Должность"
    Me.ColumnHeader2.Width = 108
    '
    'ColumnHeader3
    '
    Me.ColumnHeader3.Text = "Отдел"
    Me.ColumnHeader3.Width = 131
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Location = New System.Drawing.Point(38, 321)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(58, 13)
    Me.Label6.TabIndex = 0
    Me.Label6.Text = "Комиссия:"
    '
    'lstComission
    '
    Me.lstComission.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.lstComission.CheckBoxes = True
    Me.lstComission.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4})
    Me.lstComission.Location = New System.Drawing.Point(102, 316)
    Me.lstComission.Name = "lstComission"
    Me.lstComission.Size = New System.Drawing.Size(485, 151)
    Me.lstComission.TabIndex = 5
    Me.lstComission.UseCompatibleStateImageBehavior = False
    Me.lstComission.View = System.Windows.Forms.View.Details
    '
    'ColumnHeader4
    '
    Me.ColumnHeader4.Text = "Сотрудник"
    Me.ColumnHeader4.Width = 473
    '
    'ctrlRevisionParams
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.lstComission)
    Me.Controls.Add(Me.lstMols)
    Me.Controls.Add(Me.cmbMain)
    Me.Controls.Add(Me.txtReason)
    Me.Controls.Add(Me.lnkFirm)
    Me.Controls.Add(Me.txtTitle)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Label1)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
    Me.Name = "ctrlRevisionParams"
    Me.Size = New System.Drawing.Size(598, 477)
    Me.ResumeLayout(false)
    Me.PerformLayout

End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lnkFirm As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbMain As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lstMols As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
  Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lstComission As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader

End Class
