<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaskSignDocument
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaskSignDocument))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSignIt = New System.Windows.Forms.ToolStripButton()
        Me.btnDiscardDoc = New System.Windows.Forms.ToolStripButton()
        Me.btnAcceptResult = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnkDocument = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblOrg = New System.Windows.Forms.Label()
        Me.SignFlowControl1 = New soldaro.documents.ext.SignFlowControl()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSignIt, Me.btnDiscardDoc, Me.btnAcceptResult})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(545, 25)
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
        'btnSignIt
        '
        Me.btnSignIt.Image = CType(resources.GetObject("btnSignIt.Image"), System.Drawing.Image)
        Me.btnSignIt.Name = "btnSignIt"
        Me.btnSignIt.Size = New System.Drawing.Size(141, 22)
        Me.btnSignIt.Text = "Подписать документ"
        '
        'btnDiscardDoc
        '
        Me.btnDiscardDoc.Image = CType(resources.GetObject("btnDiscardDoc.Image"), System.Drawing.Image)
        Me.btnDiscardDoc.Name = "btnDiscardDoc"
        Me.btnDiscardDoc.Size = New System.Drawing.Size(141, 22)
        Me.btnDiscardDoc.Text = "Отклонить документ"
        '
        'btnAcceptResult
        '
        Me.btnAcceptResult.Image = CType(resources.GetObject("btnAcceptResult.Image"), System.Drawing.Image)
        Me.btnAcceptResult.Name = "btnAcceptResult"
        Me.btnAcceptResult.Size = New System.Drawing.Size(74, 22)
        Me.btnAcceptResult.Text = "Принять"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Документ:"
        '
        'lnkDocument
        '
        Me.lnkDocument.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkDocument.Location = New System.Drawing.Point(109, 36)
        Me.lnkDocument.Name = "lnkDocument"
        Me.lnkDocument.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.lnkDocument.Size = New System.Drawing.Size(70, 13)
        Me.lnkDocument.TabIndex = 2
        Me.lnkDocument.Text = "не указан"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Описание:"
        '
        'lblDesc
        '
        Me.lblDesc.AutoSize = True
        Me.lblDesc.Location = New System.Drawing.Point(106, 56)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.lblDesc.Size = New System.Drawing.Size(45, 13)
        Me.lblDesc.TabIndex = 1
        Me.lblDesc.Text = "нет"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Предприятие:"
        '
        'lblOrg
        '
        Me.lblOrg.AutoSize = True
        Me.lblOrg.Location = New System.Drawing.Point(106, 77)
        Me.lblOrg.Name = "lblOrg"
        Me.lblOrg.Size = New System.Drawing.Size(25, 13)
        Me.lblOrg.TabIndex = 1
        Me.lblOrg.Text = "нет"
        '
        'SignFlowControl1
        '
        Me.SignFlowControl1.AutoSize = True
        Me.SignFlowControl1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SignFlowControl1.Location = New System.Drawing.Point(17, 108)
        Me.SignFlowControl1.Name = "SignFlowControl1"
        Me.SignFlowControl1.Size = New System.Drawing.Size(0, 0)
        Me.SignFlowControl1.TabIndex = 0
        '
        'frmTaskSignDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(551, 111)
        Me.ControlBox = False
        Me.Controls.Add(Me.SignFlowControl1)
        Me.Controls.Add(Me.lnkDocument)
        Me.Controls.Add(Me.lblOrg)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblDesc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTaskSignDocument"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Подписать документ"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lnkDocument As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblOrg As System.Windows.Forms.Label
    Friend WithEvents btnSignIt As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDiscardDoc As System.Windows.Forms.ToolStripButton
    Friend WithEvents SignFlowControl1 As soldaro.documents.ext.SignFlowControl
    Friend WithEvents btnAcceptResult As System.Windows.Forms.ToolStripButton
End Class
