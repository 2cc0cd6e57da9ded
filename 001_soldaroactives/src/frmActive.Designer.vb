<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmActive
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.txtSerial = New System.Windows.Forms.TextBox()
        Me.numPrice = New System.Windows.Forms.NumericUpDown()
        Me.lnkDevision = New System.Windows.Forms.LinkLabel()
        Me.lnkManager = New System.Windows.Forms.LinkLabel()
        Me.txtPlace = New System.Windows.Forms.TextBox()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.chkFree = New System.Windows.Forms.CheckBox()
        Me.pnlEditor = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        CType(Me.numPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1..Label8
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Text = "Инв. номер:"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Text = "Наименование:"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 69)
        Me.Label3.Text = "Серийный №:"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 96)
        Me.Label4.Text = "Стоимость:"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 123)
        Me.Label5.Text = "Размещение:"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 146)
        Me.Label6.Text = "МОЛ:"
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 171)
        Me.Label7.Text = "Место:"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 198)
        Me.Label8.Text = "Комментарий:"
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(110, 12)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(150, 21)
        Me.txtNumber.TabIndex = 0
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(110, 39)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(360, 21)
        Me.txtTitle.TabIndex = 1
        '
        'txtSerial
        '
        Me.txtSerial.Location = New System.Drawing.Point(110, 66)
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Size = New System.Drawing.Size(200, 21)
        Me.txtSerial.TabIndex = 2
        '
        'numPrice
        '
        Me.numPrice.DecimalPlaces = 2
        Me.numPrice.Location = New System.Drawing.Point(110, 93)
        Me.numPrice.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.numPrice.Name = "numPrice"
        Me.numPrice.Size = New System.Drawing.Size(120, 21)
        Me.numPrice.TabIndex = 3
        Me.numPrice.ThousandsSeparator = True
        '
        'chkFree
        '
        Me.chkFree.AutoSize = True
        Me.chkFree.Location = New System.Drawing.Point(250, 94)
        Me.chkFree.Name = "chkFree"
        Me.chkFree.TabIndex = 4
        Me.chkFree.Text = "Свободен"
        '
        'lnkDevision
        '
        Me.lnkDevision.AutoSize = True
        Me.lnkDevision.Location = New System.Drawing.Point(107, 123)
        Me.lnkDevision.Name = "lnkDevision"
        Me.lnkDevision.TabIndex = 5
        '
        'lnkManager
        '
        Me.lnkManager.AutoSize = True
        Me.lnkManager.Location = New System.Drawing.Point(107, 146)
        Me.lnkManager.Name = "lnkManager"
        Me.lnkManager.TabIndex = 6
        '
        'txtPlace
        '
        Me.txtPlace.Location = New System.Drawing.Point(110, 168)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Size = New System.Drawing.Size(360, 21)
        Me.txtPlace.TabIndex = 7
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(110, 195)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(360, 50)
        Me.txtComment.TabIndex = 8
        '
        'pnlEditor
        '
        Me.pnlEditor.AutoSize = True
        Me.pnlEditor.Location = New System.Drawing.Point(12, 252)
        Me.pnlEditor.Name = "pnlEditor"
        Me.pnlEditor.Size = New System.Drawing.Size(458, 0)
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(314, 262)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(395, 262)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Отмена"
        '
        'frmActive
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(482, 297)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8,
            Me.txtNumber, Me.txtTitle, Me.txtSerial, Me.numPrice, Me.chkFree, Me.lnkDevision, Me.lnkManager, Me.txtPlace, Me.txtComment, Me.pnlEditor, Me.btnOK, Me.btnCancel})
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmActive"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Актив"
        CType(Me.numPrice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtSerial As System.Windows.Forms.TextBox
    Friend WithEvents numPrice As System.Windows.Forms.NumericUpDown
    Friend WithEvents lnkDevision As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkManager As System.Windows.Forms.LinkLabel
    Friend WithEvents txtPlace As System.Windows.Forms.TextBox
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents chkFree As System.Windows.Forms.CheckBox
    Friend WithEvents pnlEditor As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
