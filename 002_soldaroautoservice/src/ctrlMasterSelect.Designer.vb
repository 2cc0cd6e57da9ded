<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlMasterSelect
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
        Me.chkOnlyWork = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rbtManager = New System.Windows.Forms.RadioButton()
        Me.rbtMe = New System.Windows.Forms.RadioButton()
        Me.grdMaster = New Xceed.Grid.GridControl()
        Me.mngName = New Xceed.Grid.Column()
        Me.mngDolgn = New Xceed.Grid.Column()
        Me.dataRowTemplate4 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate4Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column11 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow4Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column11 = New Xceed.Grid.ColumnManagerCell()
        CType(Me.grdMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkOnlyWork
        '
        Me.chkOnlyWork.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkOnlyWork.AutoSize = True
        Me.chkOnlyWork.Checked = True
        Me.chkOnlyWork.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOnlyWork.Enabled = False
        Me.chkOnlyWork.Location = New System.Drawing.Point(6, 357)
        Me.chkOnlyWork.Name = "chkOnlyWork"
        Me.chkOnlyWork.Size = New System.Drawing.Size(248, 17)
        Me.chkOnlyWork.TabIndex = 8
        Me.chkOnlyWork.Text = "Только сотрудники находящиеся на работе"
        Me.chkOnlyWork.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(3, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(599, 50)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Укажите сотрудника, который будет работать с клиентом по ходу выполнения текущего " &
    "заказ-наряда."
        '
        'rbtManager
        '
        Me.rbtManager.AutoSize = True
        Me.rbtManager.Location = New System.Drawing.Point(6, 80)
        Me.rbtManager.Name = "rbtManager"
        Me.rbtManager.Size = New System.Drawing.Size(271, 17)
        Me.rbtManager.TabIndex = 5
        Me.rbtManager.Text = "Приемку будет осуществлять другой сотрудник:"
        Me.rbtManager.UseVisualStyleBackColor = True
        '
        'rbtMe
        '
        Me.rbtMe.AutoSize = True
        Me.rbtMe.Checked = True
        Me.rbtMe.Location = New System.Drawing.Point(6, 55)
        Me.rbtMe.Name = "rbtMe"
        Me.rbtMe.Size = New System.Drawing.Size(144, 17)
        Me.rbtMe.TabIndex = 6
        Me.rbtMe.TabStop = True
        Me.rbtMe.Text = "Иванов Иван Иванович"
        Me.rbtMe.UseVisualStyleBackColor = True
        '
        'grdMaster
        '
        Me.grdMaster.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdMaster.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdMaster.Columns.Add(Me.mngName)
        Me.grdMaster.Columns.Add(Me.mngDolgn)
        Me.grdMaster.DataRowTemplate = Me.dataRowTemplate4
        Me.grdMaster.Enabled = False
        Me.grdMaster.FixedHeaderRows.Add(Me.ColumnManagerRow4)
        Me.grdMaster.GridLineColor = System.Drawing.Color.LightGray
        Me.grdMaster.HideSelection = True
        Me.grdMaster.Location = New System.Drawing.Point(6, 103)
        Me.grdMaster.Name = "grdMaster"
        Me.grdMaster.ReadOnly = True
        Me.grdMaster.RowSelectorPane.Visible = False
        Me.grdMaster.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.grdMaster.Size = New System.Drawing.Size(596, 248)
        Me.grdMaster.TabIndex = 4
        Me.grdMaster.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'mngName
        '
        Me.mngName.Title = "Сотрудник"
        Me.mngName.VisibleIndex = 0
        Me.mngName.Width = 225
        Me.mngName.Initialize("mngName", GetType(String))
        '
        'mngDolgn
        '
        Me.mngDolgn.Title = "Должность"
        Me.mngDolgn.VisibleIndex = 1
        Me.mngDolgn.Width = 280
        Me.mngDolgn.Initialize("mngDolgn", GetType(String))
        '
        'dataRowTemplate4
        '
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column1)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column11)
        Me.dataRowTemplate4.MinHeight = 21
        Me.dataRowTemplate4.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate4Column1
        '
        Me.celldataRowTemplate4Column1.Initialize("mngName")
        '
        'celldataRowTemplate4Column11
        '
        Me.celldataRowTemplate4Column11.Initialize("mngDolgn")
        '
        'ColumnManagerRow4
        '
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column1)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column11)
        '
        'cellColumnManagerRow4Column1
        '
        Me.cellColumnManagerRow4Column1.Initialize("mngName")
        '
        'cellColumnManagerRow4Column11
        '
        Me.cellColumnManagerRow4Column11.Initialize("mngDolgn")
        '
        'ctrlMasterSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chkOnlyWork)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.rbtManager)
        Me.Controls.Add(Me.rbtMe)
        Me.Controls.Add(Me.grdMaster)
        Me.Name = "ctrlMasterSelect"
        Me.Size = New System.Drawing.Size(609, 380)
        CType(Me.grdMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chkOnlyWork As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents rbtManager As RadioButton
    Friend WithEvents rbtMe As RadioButton
    Friend WithEvents grdMaster As Xceed.Grid.GridControl
    Friend WithEvents mngName As Xceed.Grid.Column
    Friend WithEvents mngDolgn As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate4 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate4Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Column11 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow4 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow4Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4Column11 As Xceed.Grid.ColumnManagerCell
End Class
