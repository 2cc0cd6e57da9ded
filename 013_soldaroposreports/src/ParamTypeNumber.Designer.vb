<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParamTypeNumber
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
		Me.numValue = New System.Windows.Forms.NumericUpDown()
		CType(Me.numValue, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'numValue
		'
		Me.numValue.Location = New System.Drawing.Point(0, 0)
		Me.numValue.Name = "numValue"
		Me.numValue.Size = New System.Drawing.Size(148, 20)
		Me.numValue.TabIndex = 0
		Me.numValue.ThousandsSeparator = True
		'
		'ParamTypeNumber
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.numValue)
		Me.Name = "ParamTypeNumber"
		Me.Size = New System.Drawing.Size(149, 21)
		CType(Me.numValue, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents numValue As System.Windows.Forms.NumericUpDown
End Class
