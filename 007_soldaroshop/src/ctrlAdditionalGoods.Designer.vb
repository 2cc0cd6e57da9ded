<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlAdditionalGoods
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
        Me.components = New System.ComponentModel.Container()
        Me.grdAdditionalGoods = New Xceed.Grid.GridControl()
        Me.colName = New Xceed.Grid.Column()
        Me.itmIcon = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.itmName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnHide = New System.Windows.Forms.Button()
        Me.contMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRemove = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.grdAdditionalGoods, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdAdditionalGoods
        '
        Me.grdAdditionalGoods.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdAdditionalGoods.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdAdditionalGoods.ClipCurrentCellSelection = False
        Me.grdAdditionalGoods.Columns.Add(Me.colName)
        Me.grdAdditionalGoods.Columns.Add(Me.itmIcon)
        Me.grdAdditionalGoods.DataRowTemplate = Me.dataRowTemplate1
        Me.grdAdditionalGoods.ErrorBackColor = System.Drawing.Color.Khaki
        Me.grdAdditionalGoods.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdAdditionalGoods.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grdAdditionalGoods.GridLineColor = System.Drawing.Color.LightGray
        Me.grdAdditionalGoods.Location = New System.Drawing.Point(0, 25)
        Me.grdAdditionalGoods.Name = "grdAdditionalGoods"
        Me.grdAdditionalGoods.ReadOnly = True
        Me.grdAdditionalGoods.RowSelectorPane.Visible = False
        Me.grdAdditionalGoods.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.grdAdditionalGoods.Size = New System.Drawing.Size(406, 609)
        Me.grdAdditionalGoods.TabIndex = 0
        Me.grdAdditionalGoods.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        Me.grdAdditionalGoods.WordWrap = False
        '
        'colName
        '
        Me.colName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colName.Title = "Предложение"
        Me.colName.VisibleIndex = 1
        Me.colName.Width = 343
        Me.colName.Initialize("itmName", GetType(String))
        '
        'itmIcon
        '
        Me.itmIcon.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmIcon.Title = ""
        Me.itmIcon.VisibleIndex = 0
        Me.itmIcon.Width = 20
        Me.itmIcon.Initialize("itmIcon", GetType(System.Drawing.Image))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.itmName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        '
        'itmName
        '
        Me.itmName.Initialize("itmName")
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmIcon")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmName")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmIcon")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "С этим товаром покупают"
        '
        'btnHide
        '
        Me.btnHide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHide.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnHide.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.btnHide.Location = New System.Drawing.Point(367, 0)
        Me.btnHide.Name = "btnHide"
        Me.btnHide.Size = New System.Drawing.Size(36, 19)
        Me.btnHide.TabIndex = 3
        Me.btnHide.Text = ">>>"
        Me.btnHide.UseVisualStyleBackColor = True
        '
        'contMenu
        '
        Me.contMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRemove})
        Me.contMenu.Name = "ContextMenuStrip1"
        Me.contMenu.Size = New System.Drawing.Size(119, 26)
        '
        'mnuRemove
        '
        Me.mnuRemove.Name = "mnuRemove"
        Me.mnuRemove.Size = New System.Drawing.Size(118, 22)
        Me.mnuRemove.Text = "Удалить"
        '
        'ctrlAdditionalGoods
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnHide)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grdAdditionalGoods)
        Me.Name = "ctrlAdditionalGoods"
        Me.Size = New System.Drawing.Size(406, 637)
        CType(Me.grdAdditionalGoods, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdAdditionalGoods As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents Label1 As Label
    Friend WithEvents colName As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnHide As Button
    Friend WithEvents contMenu As ContextMenuStrip
    Friend WithEvents mnuRemove As ToolStripMenuItem
    Friend WithEvents itmIcon As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
End Class
