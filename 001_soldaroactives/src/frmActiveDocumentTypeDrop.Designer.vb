<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActiveDocumentTypeDrop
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActiveDocumentTypeDrop))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnComplete = New System.Windows.Forms.ToolStripButton()
        Me.btnUncomplete = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lnkWare = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.lnkCont = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkChangeCont = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblClinet = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CtrlActiveDocumentEntry1 = New soldaro.actives.ctrlActiveDocumentEntry()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnComplete, Me.btnUncomplete})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1195, 25)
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
        'btnComplete
        '
        Me.btnComplete.Image = CType(resources.GetObject("btnComplete.Image"), System.Drawing.Image)
        Me.btnComplete.Name = "btnComplete"
        Me.btnComplete.Size = New System.Drawing.Size(80, 22)
        Me.btnComplete.Text = "Провести"
        '
        'btnUncomplete
        '
        Me.btnUncomplete.Image = CType(resources.GetObject("btnUncomplete.Image"), System.Drawing.Image)
        Me.btnUncomplete.Name = "btnUncomplete"
        Me.btnUncomplete.Size = New System.Drawing.Size(136, 22)
        Me.btnUncomplete.Text = "Снять с проведения"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lnkWare)
        Me.Panel1.Controls.Add(Me.txtComment)
        Me.Panel1.Controls.Add(Me.lnkCont)
        Me.Panel1.Controls.Add(Me.lnkChangeCont)
        Me.Panel1.Controls.Add(Me.txtNumber)
        Me.Panel1.Controls.Add(Me.calDate)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblClinet)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1195, 146)
        Me.Panel1.TabIndex = 1
        '
        'lnkWare
        '
        Me.lnkWare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkWare.Location = New System.Drawing.Point(89, 82)
        Me.lnkWare.Name = "lnkWare"
        Me.lnkWare.Size = New System.Drawing.Size(53, 13)
        Me.lnkWare.TabIndex = 5
        Me.lnkWare.Text = "не выбран"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(89, 113)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(658, 21)
        Me.txtComment.TabIndex = 4
        '
        'lnkCont
        '
        Me.lnkCont.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkCont.Location = New System.Drawing.Point(89, 36)
        Me.lnkCont.Name = "lnkCont"
        Me.lnkCont.Size = New System.Drawing.Size(50, 13)
        Me.lnkCont.TabIndex = 3
        Me.lnkCont.Text = "не указан"
        '
        'lnkChangeCont
        '
        Me.lnkChangeCont.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkChangeCont.Location = New System.Drawing.Point(36, 36)
        Me.lnkChangeCont.Name = "lnkChangeCont"
        Me.lnkChangeCont.Size = New System.Drawing.Size(47, 13)
        Me.lnkChangeCont.TabIndex = 3
        Me.lnkChangeCont.Text = "Договор:"
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(89, 9)
        Me.txtNumber.MaxLength = 20
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(136, 21)
        Me.txtNumber.TabIndex = 2
        '
        'calDate
        '
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.calDate.Location = New System.Drawing.Point(259, 9)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(98, 21)
        Me.calDate.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(234, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "от"
        '
        'lblClinet
        '
        Me.lblClinet.AutoSize = True
        Me.lblClinet.Location = New System.Drawing.Point(86, 53)
        Me.lblClinet.Name = "lblClinet"
        Me.lblClinet.Size = New System.Drawing.Size(71, 13)
        Me.lblClinet.TabIndex = 0
        Me.lblClinet.Text = "Контрагент:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Комментарий:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(44, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Склад:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Контрагент:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Вх. номер:"
        '
        'CtrlActiveDocumentEntry1
        '
        Me.CtrlActiveDocumentEntry1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlActiveDocumentEntry1.EditablePrice = False
        Me.CtrlActiveDocumentEntry1.IsMinus = True
        Me.CtrlActiveDocumentEntry1.Location = New System.Drawing.Point(3, 174)
        Me.CtrlActiveDocumentEntry1.Name = "CtrlActiveDocumentEntry1"
        Me.CtrlActiveDocumentEntry1.Size = New System.Drawing.Size(1195, 402)
        Me.CtrlActiveDocumentEntry1.TabIndex = 2
        '
        'frmActiveDocumentTypeDrop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1201, 579)
        Me.Controls.Add(Me.CtrlActiveDocumentEntry1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmActiveDocumentTypeDrop"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Списание"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CtrlActiveDocumentEntry1 As soldaro.actives.ctrlActiveDocumentEntry
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lnkCont As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lnkChangeCont As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lblClinet As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnComplete As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUncomplete As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lnkWare As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
