Imports Xceed.Grid
Imports Xceed.Grid.Collections
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlKeywords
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
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmKeywords = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.InsertionRow1 = New Xceed.Grid.InsertionRow()
        Me.cellInsertionRow1itmKeywords = New Xceed.Grid.InsertionCell()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.itmReg = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.cellInsertionRow1Column1 = New Xceed.Grid.InsertionCell()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsertionRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmKeywords)
        Me.grdItems.Columns.Add(Me.itmReg)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.FixedHeaderRows.Add(CType(Me.ColumnManagerRow1, Xceed.Grid.Row))
        Me.grdItems.FooterRows.Add(CType(Me.InsertionRow1, Xceed.Grid.Row))
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(2, 2)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(419, 210)
        Me.grdItems.TabIndex = 0
        '
        'itmKeywords
        '
        Me.itmKeywords.Title = "Ключевые слова"
        Me.itmKeywords.VisibleIndex = 0
        Me.itmKeywords.Width = 321
        Me.itmKeywords.Initialize("itmKeywords", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Stretch
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmKeywords")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmKeywords")
        '
        'InsertionRow1
        '
        Me.InsertionRow1.Cells.Add(Me.cellInsertionRow1itmKeywords)
        Me.InsertionRow1.Cells.Add(Me.cellInsertionRow1Column1)
        Me.InsertionRow1.MinHeight = 21
        Me.InsertionRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Stretch
        Me.InsertionRow1.Visible = False
        '
        'cellInsertionRow1itmKeywords
        '
        Me.cellInsertionRow1itmKeywords.Initialize("itmKeywords")
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 217)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(319, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Внутри строки, через "";"" условие ""И"" между строками - ""ИЛИ"""
        '
        'itmReg
        '
        Me.itmReg.Title = "Регистр"
        Me.itmReg.VisibleIndex = 1
        Me.itmReg.Width = 52
        Me.itmReg.Initialize("itmReg", GetType(Boolean))
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmReg")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmReg")
        '
        'cellInsertionRow1Column1
        '
        Me.cellInsertionRow1Column1.Initialize("itmReg")
        '
        'ctrlKeywords
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grdItems)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "ctrlKeywords"
        Me.Size = New System.Drawing.Size(423, 237)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsertionRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdItems As GridControl
    Friend WithEvents dataRowTemplate1 As DataRow
    Friend WithEvents ColumnManagerRow1 As ColumnManagerRow
    Friend WithEvents itmKeywords As Column
    Friend WithEvents celldataRowTemplate1Column1 As DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As ColumnManagerCell
    Friend WithEvents InsertionRow1 As InsertionRow
    Friend WithEvents cellInsertionRow1itmKeywords As InsertionCell
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents itmReg As Column
    Friend WithEvents celldataRowTemplate1Column11 As DataCell
    Friend WithEvents cellColumnManagerRow1Column11 As ColumnManagerCell
    Friend WithEvents cellInsertionRow1Column1 As InsertionCell

End Class
