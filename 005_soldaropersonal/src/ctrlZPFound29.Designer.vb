<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlZPFound29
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
        Me.lnkDevision = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numPercent = New System.Windows.Forms.NumericUpDown()
        CType(Me.numPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Подразделение:"
        '
        'lnkDevision
        '
        Me.lnkDevision.AutoSize = True
        Me.lnkDevision.Location = New System.Drawing.Point(113, 15)
        Me.lnkDevision.Name = "lnkDevision"
        Me.lnkDevision.Size = New System.Drawing.Size(59, 13)
        Me.lnkDevision.TabIndex = 1
        Me.lnkDevision.TabStop = True
        Me.lnkDevision.Text = "LinkLabel1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(54, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Процент:"
        '
        'numPercent
        '
        Me.numPercent.DecimalPlaces = 4
        Me.numPercent.Location = New System.Drawing.Point(116, 40)
        Me.numPercent.Name = "numPercent"
        Me.numPercent.Size = New System.Drawing.Size(120, 20)
        Me.numPercent.TabIndex = 2
        '
        'ctrlZPFound29
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.numPercent)
        Me.Controls.Add(Me.lnkDevision)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ctrlZPFound29"
        Me.Size = New System.Drawing.Size(511, 138)
        CType(Me.numPercent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents lnkDevision As LinkLabel
    Friend WithEvents Label2 As Label
    Friend WithEvents numPercent As NumericUpDown
End Class
