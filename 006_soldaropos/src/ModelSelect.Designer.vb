<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModelSelect
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbMod = New System.Windows.Forms.ComboBox
        Me.cmbVariaion = New System.Windows.Forms.ComboBox
        Me.cmbModel = New System.Windows.Forms.ComboBox
        Me.cmbMark = New System.Windows.Forms.ComboBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.lnkHelp = New DevExpress.XtraEditors.HyperlinkLabelControl
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblClass = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Исполнение:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Поколение:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(266, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Модель:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(45, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Марка:"
        '
        'cmbMod
        '
        Me.cmbMod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbMod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMod.Enabled = False
        Me.cmbMod.FormattingEnabled = True
        Me.cmbMod.Location = New System.Drawing.Point(94, 57)
        Me.cmbMod.Name = "cmbMod"
        Me.cmbMod.Size = New System.Drawing.Size(394, 21)
        Me.cmbMod.TabIndex = 3
        '
        'cmbVariaion
        '
        Me.cmbVariaion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVariaion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVariaion.Enabled = False
        Me.cmbVariaion.FormattingEnabled = True
        Me.cmbVariaion.Location = New System.Drawing.Point(94, 30)
        Me.cmbVariaion.Name = "cmbVariaion"
        Me.cmbVariaion.Size = New System.Drawing.Size(394, 21)
        Me.cmbVariaion.TabIndex = 4
        '
        'cmbModel
        '
        Me.cmbModel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModel.Enabled = False
        Me.cmbModel.FormattingEnabled = True
        Me.cmbModel.Location = New System.Drawing.Point(322, 3)
        Me.cmbModel.Name = "cmbModel"
        Me.cmbModel.Size = New System.Drawing.Size(165, 21)
        Me.cmbModel.TabIndex = 5
        '
        'cmbMark
        '
        Me.cmbMark.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMark.FormattingEnabled = True
        Me.cmbMark.Location = New System.Drawing.Point(94, 3)
        Me.cmbMark.Name = "cmbMark"
        Me.cmbMark.Size = New System.Drawing.Size(165, 21)
        Me.cmbMark.TabIndex = 6
        '
        'lnkHelp
        '
        Me.lnkHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkHelp.Location = New System.Drawing.Point(94, 112)
        Me.lnkHelp.Name = "lnkHelp"
        Me.lnkHelp.Size = New System.Drawing.Size(208, 13)
        Me.lnkHelp.TabIndex = 11
        Me.lnkHelp.Text = "Как указать верную модель автомобиля"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(45, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Класс:"
        '
        'lblClass
        '
        Me.lblClass.AutoSize = True
        Me.lblClass.Location = New System.Drawing.Point(91, 90)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(77, 13)
        Me.lblClass.TabIndex = 7
        Me.lblClass.Text = "не определен"
        '
        'ModelSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lnkHelp)
        Me.Controls.Add(Me.lblClass)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbMod)
        Me.Controls.Add(Me.cmbVariaion)
        Me.Controls.Add(Me.cmbModel)
        Me.Controls.Add(Me.cmbMark)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "ModelSelect"
        Me.Size = New System.Drawing.Size(491, 137)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbMod As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVariaion As System.Windows.Forms.ComboBox
    Friend WithEvents cmbModel As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMark As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents lnkHelp As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblClass As System.Windows.Forms.Label

End Class
