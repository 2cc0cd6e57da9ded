<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Found39Edit
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
        Me.numSum = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbCorrect = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.numSum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'numSum
        '
        Me.numSum.DecimalPlaces = 2
        Me.numSum.Location = New System.Drawing.Point(100, 3)
        Me.numSum.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numSum.Name = "numSum"
        Me.numSum.Size = New System.Drawing.Size(120, 20)
        Me.numSum.TabIndex = 3
        Me.numSum.ThousandsSeparator = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(50, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Сумма:"
        '
        'cmbCorrect
        '
        Me.cmbCorrect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCorrect.FormattingEnabled = True
        Me.cmbCorrect.Items.AddRange(New Object() {"Полная", "Разрешить не полный рабочий день"})
        Me.cmbCorrect.Location = New System.Drawing.Point(100, 29)
        Me.cmbCorrect.Name = "cmbCorrect"
        Me.cmbCorrect.Size = New System.Drawing.Size(360, 21)
        Me.cmbCorrect.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Корректировка:"
        '
        'Found39Edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmbCorrect)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numSum)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Found39Edit"
        Me.Size = New System.Drawing.Size(464, 54)
        CType(Me.numSum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents numSum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbCorrect As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
