<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BrowserAutopiter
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
        Me.components = New System.ComponentModel.Container
        Me.lblLowCount = New System.Windows.Forms.Label
        Me.chkLowPerc = New System.Windows.Forms.CheckBox
        Me.chkAnalog = New System.Windows.Forms.CheckBox
        Me.grdItems = New Xceed.Grid.GridControl
        Me.itmID = New Xceed.Grid.Column
        Me.itmManuf = New Xceed.Grid.Column
        Me.itmNumber = New Xceed.Grid.Column
        Me.itmName = New Xceed.Grid.Column
        Me.itmPrice = New Xceed.Grid.Column
        Me.itmShipment = New Xceed.Grid.Column
        Me.itmCount = New Xceed.Grid.Column
        Me.itmPack = New Xceed.Grid.Column
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell
        Me.wrkSearch = New System.ComponentModel.BackgroundWorker
        Me.ctxPartNumber = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnSearchPartnumber = New System.Windows.Forms.ToolStripMenuItem
        Me.itmCanReturn = New Xceed.Grid.Column
        Me.itmPie = New Xceed.Grid.Column
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxPartNumber.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblLowCount
        '
        Me.lblLowCount.AutoSize = True
        Me.lblLowCount.ForeColor = System.Drawing.Color.Blue
        Me.lblLowCount.Location = New System.Drawing.Point(392, 3)
        Me.lblLowCount.Name = "lblLowCount"
        Me.lblLowCount.Size = New System.Drawing.Size(21, 13)
        Me.lblLowCount.TabIndex = 12
        Me.lblLowCount.Text = "(0)"
        Me.lblLowCount.Visible = False
        '
        'chkLowPerc
        '
        Me.chkLowPerc.AutoSize = True
        Me.chkLowPerc.Checked = True
        Me.chkLowPerc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLowPerc.Location = New System.Drawing.Point(127, 3)
        Me.chkLowPerc.Name = "chkLowPerc"
        Me.chkLowPerc.Size = New System.Drawing.Size(259, 17)
        Me.chkLowPerc.TabIndex = 11
        Me.chkLowPerc.Text = "Скрывать с вероятностью отказа более 20%"
        Me.chkLowPerc.UseVisualStyleBackColor = True
        '
        'chkAnalog
        '
        Me.chkAnalog.AutoSize = True
        Me.chkAnalog.Checked = True
        Me.chkAnalog.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAnalog.Location = New System.Drawing.Point(3, 3)
        Me.chkAnalog.Name = "chkAnalog"
        Me.chkAnalog.Size = New System.Drawing.Size(118, 17)
        Me.chkAnalog.TabIndex = 10
        Me.chkAnalog.Text = "Показать аналоги"
        Me.chkAnalog.UseVisualStyleBackColor = True
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmManuf)
        Me.grdItems.Columns.Add(Me.itmNumber)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmPrice)
        Me.grdItems.Columns.Add(Me.itmShipment)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmCanReturn)
        Me.grdItems.Columns.Add(Me.itmPie)
        Me.grdItems.Columns.Add(Me.itmPack)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.ErrorBehaviors = CType(256, Xceed.Grid.ErrorBehaviors)
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(2, 21)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.grdItems.Size = New System.Drawing.Size(855, 384)
        Me.grdItems.TabIndex = 9
        '
        'itmID
        '
        Me.itmID.Title = "Код"
        Me.itmID.Visible = False
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 86
        Me.itmID.Initialize("itmID", GetType(String))
        '
        'itmManuf
        '
        Me.itmManuf.Title = "Производитель"
        Me.itmManuf.VisibleIndex = 1
        Me.itmManuf.Width = 129
        Me.itmManuf.Initialize("itmManuf", GetType(String))
        '
        'itmNumber
        '
        Me.itmNumber.Title = "Каталожный номер"
        Me.itmNumber.VisibleIndex = 3
        Me.itmNumber.Width = 143
        Me.itmNumber.Initialize("itmNumber", GetType(String))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 9
        Me.itmName.Width = 442
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmPrice
        '
        Me.itmPrice.FormatSpecifier = "n"
        Me.itmPrice.Title = "Цена"
        Me.itmPrice.VisibleIndex = 6
        Me.itmPrice.Width = 70
        Me.itmPrice.Initialize("itmPrice", GetType(Double))
        '
        'itmShipment
        '
        Me.itmShipment.Title = "Поставка"
        Me.itmShipment.VisibleIndex = 8
        Me.itmShipment.Width = 57
        Me.itmShipment.Initialize("itmShipment", GetType(Integer))
        '
        'itmCount
        '
        Me.itmCount.FormatSpecifier = "0;Да; "
        Me.itmCount.Title = "Наличие"
        Me.itmCount.VisibleIndex = 4
        Me.itmCount.Width = 50
        Me.itmCount.Initialize("itmCount", GetType(Integer))
        '
        'itmPack
        '
        Me.itmPack.Title = "Упаковка"
        Me.itmPack.VisibleIndex = 5
        Me.itmPack.Width = 60
        Me.itmPack.Initialize("itmPack", GetType(Integer))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column18)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column19)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmManuf")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmNumber")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmName")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmPrice")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmShipment")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmCount")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmPack")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmManuf")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmNumber")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmName")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmPrice")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmShipment")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmCount")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmPack")
        '
        'wrkSearch
        '
        '
        'ctxPartNumber
        '
        Me.ctxPartNumber.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSearchPartnumber})
        Me.ctxPartNumber.Name = "ctxPartNumber"
        Me.ctxPartNumber.Size = New System.Drawing.Size(208, 26)
        '
        'btnSearchPartnumber
        '
        Me.btnSearchPartnumber.Name = "btnSearchPartnumber"
        Me.btnSearchPartnumber.Size = New System.Drawing.Size(207, 22)
        Me.btnSearchPartnumber.Text = "Поиск по этому номеру"
        '
        'itmCanReturn
        '
        Me.itmCanReturn.HorizontalAlignment = CType(1, Xceed.Grid.HorizontalAlignment)
        Me.itmCanReturn.Title = "Возможен возврат"
        Me.itmCanReturn.VisibleIndex = 2
        Me.itmCanReturn.Width = 26
        Me.itmCanReturn.Initialize("itmCanReturn", GetType(System.Drawing.Image))
        '
        'itmPie
        '
        Me.itmPie.HorizontalAlignment = CType(1, Xceed.Grid.HorizontalAlignment)
        Me.itmPie.Title = ""
        Me.itmPie.VisibleIndex = 7
        Me.itmPie.Width = 28
        Me.itmPie.Initialize("itmPie", GetType(System.Drawing.Image))
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmCanReturn")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmPie")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmCanReturn")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmPie")
        '
        'BrowserAutopiter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblLowCount)
        Me.Controls.Add(Me.chkLowPerc)
        Me.Controls.Add(Me.chkAnalog)
        Me.Controls.Add(Me.grdItems)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "BrowserAutopiter"
        Me.Size = New System.Drawing.Size(859, 407)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxPartNumber.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLowCount As System.Windows.Forms.Label
    Friend WithEvents chkLowPerc As System.Windows.Forms.CheckBox
    Friend WithEvents chkAnalog As System.Windows.Forms.CheckBox
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmManuf As Xceed.Grid.Column
    Friend WithEvents itmNumber As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmPrice As Xceed.Grid.Column
    Friend WithEvents itmShipment As Xceed.Grid.Column
    Friend WithEvents itmCount As Xceed.Grid.Column
    Friend WithEvents itmCanReturn As Xceed.Grid.Column
    Friend WithEvents itmPie As Xceed.Grid.Column
    Friend WithEvents itmPack As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents wrkSearch As System.ComponentModel.BackgroundWorker
    Friend WithEvents ctxPartNumber As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnSearchPartnumber As System.Windows.Forms.ToolStripMenuItem

End Class
