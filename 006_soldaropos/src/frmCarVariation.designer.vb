<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCarVariation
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lnkPack = New System.Windows.Forms.LinkLabel()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numYearBegin = New System.Windows.Forms.NumericUpDown()
        Me.chkHaveEnd = New System.Windows.Forms.CheckBox()
        Me.numYearEnd = New System.Windows.Forms.NumericUpDown()
        Me.lblProject = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lnkScheme = New System.Windows.Forms.LinkLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        CType(Me.numYearBegin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numYearEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(326, 139)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Отмена"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(407, 139)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lnkPack
        '
        Me.lnkPack.AutoSize = True
        Me.lnkPack.Location = New System.Drawing.Point(134, 93)
        Me.lnkPack.Name = "lnkPack"
        Me.lnkPack.Size = New System.Drawing.Size(57, 13)
        Me.lnkPack.TabIndex = 11
        Me.lnkPack.TabStop = True
        Me.lnkPack.Text = "не укзаан"
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.Location = New System.Drawing.Point(137, 9)
        Me.txtTitle.MaxLength = 50
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(345, 21)
        Me.txtTitle.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Пакет нормо-часов:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(47, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Наименование:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Года производства:"
        '
        'numYearBegin
        '
        Me.numYearBegin.Location = New System.Drawing.Point(137, 63)
        Me.numYearBegin.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numYearBegin.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.numYearBegin.Name = "numYearBegin"
        Me.numYearBegin.Size = New System.Drawing.Size(68, 21)
        Me.numYearBegin.TabIndex = 14
        Me.numYearBegin.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'chkHaveEnd
        '
        Me.chkHaveEnd.AutoSize = True
        Me.chkHaveEnd.Location = New System.Drawing.Point(215, 64)
        Me.chkHaveEnd.Name = "chkHaveEnd"
        Me.chkHaveEnd.Size = New System.Drawing.Size(42, 17)
        Me.chkHaveEnd.TabIndex = 15
        Me.chkHaveEnd.Text = "по:"
        Me.chkHaveEnd.UseVisualStyleBackColor = True
        '
        'numYearEnd
        '
        Me.numYearEnd.Enabled = False
        Me.numYearEnd.Location = New System.Drawing.Point(257, 62)
        Me.numYearEnd.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numYearEnd.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.numYearEnd.Name = "numYearEnd"
        Me.numYearEnd.Size = New System.Drawing.Size(68, 21)
        Me.numYearEnd.TabIndex = 14
        Me.numYearEnd.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'lblProject
        '
        Me.lblProject.AutoSize = True
        Me.lblProject.ForeColor = System.Drawing.Color.DimGray
        Me.lblProject.Location = New System.Drawing.Point(137, 38)
        Me.lblProject.Name = "lblProject"
        Me.lblProject.Size = New System.Drawing.Size(19, 13)
        Me.lblProject.TabIndex = 12
        Me.lblProject.Text = "..."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(47, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Предпросмотр:"
        '
        'lnkScheme
        '
        Me.lnkScheme.AutoSize = True
        Me.lnkScheme.Location = New System.Drawing.Point(134, 113)
        Me.lnkScheme.Name = "lnkScheme"
        Me.lnkScheme.Size = New System.Drawing.Size(95, 13)
        Me.lnkScheme.TabIndex = 17
        Me.lnkScheme.TabStop = True
        Me.lnkScheme.Text = "не указана схема"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 113)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Схема автомобиля:"
        '
        'frmCarVariation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(488, 168)
        Me.ControlBox = False
        Me.Controls.Add(Me.lnkScheme)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.numYearEnd)
        Me.Controls.Add(Me.chkHaveEnd)
        Me.Controls.Add(Me.numYearBegin)
        Me.Controls.Add(Me.lnkPack)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblProject)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCarVariation"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Вариация кузова"
        CType(Me.numYearBegin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numYearEnd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lnkPack As System.Windows.Forms.LinkLabel
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numYearBegin As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkHaveEnd As System.Windows.Forms.CheckBox
    Friend WithEvents numYearEnd As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblProject As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lnkScheme As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
