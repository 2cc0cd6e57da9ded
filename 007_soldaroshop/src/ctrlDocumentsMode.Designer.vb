<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlDocumentsMode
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
        Me.chkNoAuthority = New System.Windows.Forms.CheckBox()
        Me.chkDocsSign = New System.Windows.Forms.CheckBox()
        Me.chkLockDocs = New System.Windows.Forms.CheckBox()
        Me.chkLockGoods = New System.Windows.Forms.CheckBox()
        Me.chkLockWorks = New System.Windows.Forms.CheckBox()
        Me.chkOnlyUnofficial = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'chkNoAuthority
        '
        Me.chkNoAuthority.AutoSize = True
        Me.chkNoAuthority.Location = New System.Drawing.Point(3, 69)
        Me.chkNoAuthority.Name = "chkNoAuthority"
        Me.chkNoAuthority.Size = New System.Drawing.Size(279, 17)
        Me.chkNoAuthority.TabIndex = 22
        Me.chkNoAuthority.Text = "Разрешить выдачу документов без доверенности"
        Me.chkNoAuthority.UseVisualStyleBackColor = True
        '
        'chkDocsSign
        '
        Me.chkDocsSign.AutoSize = True
        Me.chkDocsSign.Location = New System.Drawing.Point(3, 48)
        Me.chkDocsSign.Name = "chkDocsSign"
        Me.chkDocsSign.Size = New System.Drawing.Size(219, 17)
        Me.chkDocsSign.TabIndex = 21
        Me.chkDocsSign.Text = "Следить за подписями на документах"
        Me.chkDocsSign.UseVisualStyleBackColor = True
        '
        'chkLockDocs
        '
        Me.chkLockDocs.AutoSize = True
        Me.chkLockDocs.Location = New System.Drawing.Point(3, 3)
        Me.chkLockDocs.Name = "chkLockDocs"
        Me.chkLockDocs.Size = New System.Drawing.Size(108, 17)
        Me.chkLockDocs.TabIndex = 20
        Me.chkLockDocs.Text = "Без документов"
        Me.chkLockDocs.UseVisualStyleBackColor = True
        '
        'chkLockGoods
        '
        Me.chkLockGoods.AutoSize = True
        Me.chkLockGoods.Location = New System.Drawing.Point(3, 102)
        Me.chkLockGoods.Name = "chkLockGoods"
        Me.chkLockGoods.Size = New System.Drawing.Size(170, 17)
        Me.chkLockGoods.TabIndex = 23
        Me.chkLockGoods.Text = "Запретить отгрузку товаров"
        Me.chkLockGoods.UseVisualStyleBackColor = True
        '
        'chkLockWorks
        '
        Me.chkLockWorks.AutoSize = True
        Me.chkLockWorks.Location = New System.Drawing.Point(3, 123)
        Me.chkLockWorks.Name = "chkLockWorks"
        Me.chkLockWorks.Size = New System.Drawing.Size(156, 17)
        Me.chkLockWorks.TabIndex = 23
        Me.chkLockWorks.Text = "Запретить отгрузку услуг"
        Me.chkLockWorks.UseVisualStyleBackColor = True
        '
        'chkOnlyUnofficial
        '
        Me.chkOnlyUnofficial.AutoSize = True
        Me.chkOnlyUnofficial.Enabled = False
        Me.chkOnlyUnofficial.Location = New System.Drawing.Point(27, 24)
        Me.chkOnlyUnofficial.Name = "chkOnlyUnofficial"
        Me.chkOnlyUnofficial.Size = New System.Drawing.Size(170, 17)
        Me.chkOnlyUnofficial.TabIndex = 24
        Me.chkOnlyUnofficial.Text = "Разрешить не официальные"
        Me.chkOnlyUnofficial.UseVisualStyleBackColor = True
        '
        'ctrlDocumentsMode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chkOnlyUnofficial)
        Me.Controls.Add(Me.chkLockWorks)
        Me.Controls.Add(Me.chkLockGoods)
        Me.Controls.Add(Me.chkNoAuthority)
        Me.Controls.Add(Me.chkDocsSign)
        Me.Controls.Add(Me.chkLockDocs)
        Me.Name = "ctrlDocumentsMode"
        Me.Size = New System.Drawing.Size(318, 149)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkNoAuthority As System.Windows.Forms.CheckBox
    Friend WithEvents chkDocsSign As System.Windows.Forms.CheckBox
    Friend WithEvents chkLockDocs As System.Windows.Forms.CheckBox
    Friend WithEvents chkLockGoods As System.Windows.Forms.CheckBox
    Friend WithEvents chkLockWorks As System.Windows.Forms.CheckBox
    Friend WithEvents chkOnlyUnofficial As System.Windows.Forms.CheckBox

End Class
