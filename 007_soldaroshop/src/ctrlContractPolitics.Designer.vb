<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlContractPolitics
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
        Me.cmbContractMode = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbIncludes = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Режим договора:"
        '
        'cmbContractMode
        '
        Me.cmbContractMode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbContractMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbContractMode.FormattingEnabled = True
        Me.cmbContractMode.Items.AddRange(New Object() {"Общий", "Договор на каждую отгрузку"})
        Me.cmbContractMode.Location = New System.Drawing.Point(115, 11)
        Me.cmbContractMode.Name = "cmbContractMode"
        Me.cmbContractMode.Size = New System.Drawing.Size(315, 21)
        Me.cmbContractMode.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Вложения:"
        '
        'cmbIncludes
        '
        Me.cmbIncludes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbIncludes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIncludes.FormattingEnabled = True
        Me.cmbIncludes.Items.AddRange(New Object() {"Запретить", "Разрешить", "Только через вложения"})
        Me.cmbIncludes.Location = New System.Drawing.Point(115, 38)
        Me.cmbIncludes.Name = "cmbIncludes"
        Me.cmbIncludes.Size = New System.Drawing.Size(315, 21)
        Me.cmbIncludes.TabIndex = 2
        '
        'ctrlContractPolitics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmbIncludes)
        Me.Controls.Add(Me.cmbContractMode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "ctrlContractPolitics"
        Me.Size = New System.Drawing.Size(442, 392)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbContractMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbIncludes As System.Windows.Forms.ComboBox

End Class
