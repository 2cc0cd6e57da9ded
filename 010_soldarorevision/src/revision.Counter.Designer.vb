Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Counter
    Inherits System.Windows.Forms.UserControl

    'Control overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Counter))
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.lnkTurnOn = New System.Windows.Forms.LinkLabel()
        Me.lnkScanner = New System.Windows.Forms.LinkLabel()
        Me.lnkPosition = New System.Windows.Forms.LinkLabel()
        Me.btnSearchByCode = New DevExpress.XtraEditors.SimpleButton()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.lblLastBK = New System.Windows.Forms.Label()
        Me.grdFlow = New Xceed.Grid.GridControl()
        Me.itmCode = New Xceed.Grid.Column()
        Me.itmArt = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmPrice = New Xceed.Grid.Column()
        Me.itmBefore = New Xceed.Grid.Column()
        Me.itmAdd = New Xceed.Grid.Column()
        Me.itmResult = New Xceed.Grid.Column()
        Me.itmPlace = New Xceed.Grid.Column()
        Me.itmComment = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
        Me.rowHeader = New Xceed.Grid.ValueRow()
        Me.cellValueRow1itmCode = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmArt = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmName = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmPrice = New Xceed.Grid.ValueCell()
        Me.cellrowHeaderColumn1 = New Xceed.Grid.ValueCell()
        Me.cellrowHeaderColumn11 = New Xceed.Grid.ValueCell()
        Me.cellrowHeaderColumn12 = New Xceed.Grid.ValueCell()
        Me.cellrowHeaderColumn13 = New Xceed.Grid.ValueCell()
        Me.cellrowHeaderColumn14 = New Xceed.Grid.ValueCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.pnlWarning = New System.Windows.Forms.Panel()
        Me.errScanner = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ctxItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnLabel = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMoveCurrentPlace = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlMain.SuspendLayout()
        CType(Me.grdFlow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rowHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errScanner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxItem.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.Controls.Add(Me.lnkTurnOn)
        Me.pnlMain.Controls.Add(Me.lnkScanner)
        Me.pnlMain.Controls.Add(Me.lnkPosition)
        Me.pnlMain.Controls.Add(Me.btnSearchByCode)
        Me.pnlMain.Controls.Add(Me.lblUserName)
        Me.pnlMain.Controls.Add(Me.lblLastBK)
        Me.pnlMain.Location = New System.Drawing.Point(3, 3)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(219, 293)
        Me.pnlMain.TabIndex = 0
        '
        'lnkTurnOn
        '
        Me.lnkTurnOn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkTurnOn.AutoSize = True
        Me.lnkTurnOn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lnkTurnOn.LinkColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(15, Byte), Integer))
        Me.lnkTurnOn.Location = New System.Drawing.Point(13, 60)
        Me.lnkTurnOn.Name = "lnkTurnOn"
        Me.lnkTurnOn.Size = New System.Drawing.Size(110, 13)
        Me.lnkTurnOn.TabIndex = 6
        Me.lnkTurnOn.TabStop = True
        Me.lnkTurnOn.Text = "Включить сканер"
        Me.lnkTurnOn.Visible = False
        '
        'lnkScanner
        '
        Me.lnkScanner.AutoEllipsis = True
        Me.lnkScanner.LinkColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.lnkScanner.Location = New System.Drawing.Point(15, 24)
        Me.lnkScanner.Name = "lnkScanner"
        Me.lnkScanner.Size = New System.Drawing.Size(194, 15)
        Me.lnkScanner.TabIndex = 4
        Me.lnkScanner.TabStop = True
        Me.lnkScanner.Text = "Сканер не выбран"
        '
        'lnkPosition
        '
        Me.lnkPosition.AutoSize = True
        Me.lnkPosition.LinkColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.lnkPosition.Location = New System.Drawing.Point(14, 82)
        Me.lnkPosition.Name = "lnkPosition"
        Me.lnkPosition.Size = New System.Drawing.Size(128, 13)
        Me.lnkPosition.TabIndex = 4
        Me.lnkPosition.TabStop = True
        Me.lnkPosition.Text = "Размещение не указано"
        '
        'btnSearchByCode
        '
        Me.btnSearchByCode.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnSearchByCode.Appearance.Options.UseFont = True
        Me.btnSearchByCode.Enabled = False
        Me.btnSearchByCode.Location = New System.Drawing.Point(17, 109)
        Me.btnSearchByCode.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.btnSearchByCode.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSearchByCode.Name = "btnSearchByCode"
        Me.btnSearchByCode.Size = New System.Drawing.Size(192, 28)
        Me.btnSearchByCode.TabIndex = 3
        Me.btnSearchByCode.Text = "Ручной поиск"
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblUserName.ForeColor = System.Drawing.Color.LightGray
        Me.lblUserName.Location = New System.Drawing.Point(15, 5)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(116, 13)
        Me.lblUserName.TabIndex = 1
        Me.lblUserName.Text = "Имя пользователя"
        '
        'lblLastBK
        '
        Me.lblLastBK.ForeColor = System.Drawing.Color.LightGray
        Me.lblLastBK.Location = New System.Drawing.Point(16, 41)
        Me.lblLastBK.Name = "lblLastBK"
        Me.lblLastBK.Size = New System.Drawing.Size(143, 15)
        Me.lblLastBK.TabIndex = 1
        Me.lblLastBK.Text = "..."
        '
        'grdFlow
        '
        Me.grdFlow.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdFlow.BackColor = System.Drawing.Color.DimGray
        Me.grdFlow.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdFlow.Columns.Add(Me.itmCode)
        Me.grdFlow.Columns.Add(Me.itmArt)
        Me.grdFlow.Columns.Add(Me.itmName)
        Me.grdFlow.Columns.Add(Me.itmPrice)
        Me.grdFlow.Columns.Add(Me.itmBefore)
        Me.grdFlow.Columns.Add(Me.itmAdd)
        Me.grdFlow.Columns.Add(Me.itmResult)
        Me.grdFlow.Columns.Add(Me.itmPlace)
        Me.grdFlow.Columns.Add(Me.itmComment)
        Me.grdFlow.DataRowTemplate = Me.dataRowTemplate1
        Me.grdFlow.FixedColumnSplitter.Visible = False
        Me.grdFlow.FixedHeaderRows.Add(Me.rowHeader)
        Me.grdFlow.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdFlow.HideSelection = True
        Me.grdFlow.Location = New System.Drawing.Point(218, 4)
        Me.grdFlow.Name = "grdFlow"
        Me.grdFlow.ReadOnly = True
        Me.grdFlow.RowSelectorPane.Visible = False
        Me.grdFlow.RowSelectorPane.Width = 17
        Me.grdFlow.ShowFocusRectangle = False
        Me.grdFlow.Size = New System.Drawing.Size(1129, 292)
        Me.grdFlow.TabIndex = 1
        Me.grdFlow.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        Me.grdFlow.UIStyle = CType(1, Xceed.UI.UIStyle)
        '
        'itmCode
        '
        Me.itmCode.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Left
        Me.itmCode.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 0
        Me.itmCode.Width = 47
        Me.itmCode.Initialize("itmCode", GetType(Integer))
        '
        'itmArt
        '
        Me.itmArt.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmArt.Title = "Артикул"
        Me.itmArt.VisibleIndex = 7
        Me.itmArt.Width = 112
        Me.itmArt.Initialize("itmArt", GetType(String))
        '
        'itmName
        '
        Me.itmName.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 5
        Me.itmName.Width = 387
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmPrice
        '
        Me.itmPrice.FormatSpecifier = "n"
        Me.itmPrice.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmPrice.Title = "Цена"
        Me.itmPrice.VisibleIndex = 8
        Me.itmPrice.Width = 71
        Me.itmPrice.Initialize("itmPrice", GetType(Double))
        '
        'itmBefore
        '
        Me.itmBefore.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmBefore.Title = "До"
        Me.itmBefore.VisibleIndex = 1
        Me.itmBefore.Width = 44
        Me.itmBefore.Initialize("itmBefore", GetType(Double))
        '
        'itmAdd
        '
        Me.itmAdd.ReadOnly = False
        Me.itmAdd.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmAdd.Title = "Доб."
        Me.itmAdd.VisibleIndex = 2
        Me.itmAdd.Width = 48
        Me.itmAdd.Initialize("itmAdd", GetType(Double))
        '
        'itmResult
        '
        Me.itmResult.FormatSpecifier = "\+0;\–0;OK"
        Me.itmResult.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmResult.Title = "Результат"
        Me.itmResult.VisibleIndex = 3
        Me.itmResult.Width = 46
        Me.itmResult.Initialize("itmResult", GetType(Double))
        '
        'itmPlace
        '
        Me.itmPlace.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmPlace.Title = "Размещение"
        Me.itmPlace.VisibleIndex = 4
        Me.itmPlace.Width = 59
        Me.itmPlace.Initialize("itmPlace", GetType(String))
        '
        'itmComment
        '
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 6
        Me.itmComment.Width = 79
        Me.itmComment.Initialize("itmComment", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.AutoHeightMode = Xceed.Grid.AutoHeightMode.Limited
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column18)
        Me.dataRowTemplate1.ForeColor = System.Drawing.Color.LightGray
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmCode")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmArt")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmName")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmPrice")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmBefore")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.BackColor = System.Drawing.Color.Gray
        Me.celldataRowTemplate1Column15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column15.ForeColor = System.Drawing.Color.White
        Me.celldataRowTemplate1Column15.Initialize("itmAdd")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmResult")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmPlace")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.ReadOnly = False
        Me.celldataRowTemplate1Column18.Initialize("itmComment")
        '
        'rowHeader
        '
        Me.rowHeader.CanBeCurrent = False
        Me.rowHeader.Cells.Add(Me.cellValueRow1itmCode)
        Me.rowHeader.Cells.Add(Me.cellValueRow1itmArt)
        Me.rowHeader.Cells.Add(Me.cellValueRow1itmName)
        Me.rowHeader.Cells.Add(Me.cellValueRow1itmPrice)
        Me.rowHeader.Cells.Add(Me.cellrowHeaderColumn1)
        Me.rowHeader.Cells.Add(Me.cellrowHeaderColumn11)
        Me.rowHeader.Cells.Add(Me.cellrowHeaderColumn12)
        Me.rowHeader.Cells.Add(Me.cellrowHeaderColumn13)
        Me.rowHeader.Cells.Add(Me.cellrowHeaderColumn14)
        Me.rowHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rowHeader.ForeColor = System.Drawing.Color.White
        Me.rowHeader.Height = 21
        Me.rowHeader.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        Me.rowHeader.Visible = False
        '
        'cellValueRow1itmCode
        '
        Me.cellValueRow1itmCode.Value = "Код"
        Me.cellValueRow1itmCode.Initialize("itmCode")
        '
        'cellValueRow1itmArt
        '
        Me.cellValueRow1itmArt.Value = "Артикул"
        Me.cellValueRow1itmArt.Initialize("itmArt")
        '
        'cellValueRow1itmName
        '
        Me.cellValueRow1itmName.Value = "Наименование"
        Me.cellValueRow1itmName.Initialize("itmName")
        '
        'cellValueRow1itmPrice
        '
        Me.cellValueRow1itmPrice.Value = "Цена"
        Me.cellValueRow1itmPrice.Initialize("itmPrice")
        '
        'cellrowHeaderColumn1
        '
        Me.cellrowHeaderColumn1.Value = "До"
        Me.cellrowHeaderColumn1.Initialize("itmBefore")
        '
        'cellrowHeaderColumn11
        '
        Me.cellrowHeaderColumn11.BackColor = System.Drawing.Color.Gray
        Me.cellrowHeaderColumn11.Value = "Добавить"
        Me.cellrowHeaderColumn11.Initialize("itmAdd")
        '
        'cellrowHeaderColumn12
        '
        Me.cellrowHeaderColumn12.Value = "Результат"
        Me.cellrowHeaderColumn12.Initialize("itmResult")
        '
        'cellrowHeaderColumn13
        '
        Me.cellrowHeaderColumn13.Value = "Размещение"
        Me.cellrowHeaderColumn13.Initialize("itmPlace")
        '
        'cellrowHeaderColumn14
        '
        Me.cellrowHeaderColumn14.Value = "Комментарий"
        Me.cellrowHeaderColumn14.Initialize("itmComment")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.AllowSort = False
        Me.ColumnManagerRow1.BackColor = System.Drawing.Color.DimGray
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        Me.ColumnManagerRow1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ColumnManagerRow1.ForeColor = System.Drawing.Color.White
        Me.ColumnManagerRow1.Visible = True
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmCode")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmArt")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmName")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmPrice")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmBefore")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmAdd")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmResult")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmPlace")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmComment")
        '
        'pnlWarning
        '
        Me.pnlWarning.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlWarning.BackColor = System.Drawing.Color.OrangeRed
        Me.pnlWarning.Location = New System.Drawing.Point(-1, 0)
        Me.pnlWarning.Name = "pnlWarning"
        Me.pnlWarning.Size = New System.Drawing.Size(12, 301)
        Me.pnlWarning.TabIndex = 5
        Me.pnlWarning.Visible = False
        '
        'errScanner
        '
        Me.errScanner.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.errScanner.ContainerControl = Me
        Me.errScanner.Icon = CType(resources.GetObject("errScanner.Icon"), System.Drawing.Icon)
        '
        'ctxItem
        '
        Me.ctxItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnLabel, Me.btnMoveCurrentPlace})
        Me.ctxItem.Name = "ctxItem"
        Me.ctxItem.Size = New System.Drawing.Size(213, 48)
        '
        'btnLabel
        '
        Me.btnLabel.Name = "btnLabel"
        Me.btnLabel.Size = New System.Drawing.Size(212, 22)
        Me.btnLabel.Text = "Этикетка"
        '
        'btnMoveCurrentPlace
        '
        Me.btnMoveCurrentPlace.Name = "btnMoveCurrentPlace"
        Me.btnMoveCurrentPlace.Size = New System.Drawing.Size(212, 22)
        Me.btnMoveCurrentPlace.Text = "В текущее размещение..."
        '
        'Counter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.Controls.Add(Me.pnlWarning)
        Me.Controls.Add(Me.grdFlow)
        Me.Controls.Add(Me.pnlMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "Counter"
        Me.Size = New System.Drawing.Size(1350, 300)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.grdFlow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rowHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errScanner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxItem.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents btnSearchByCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grdFlow As Xceed.Grid.GridControl
    Friend WithEvents itmCode As Xceed.Grid.Column
    Friend WithEvents itmArt As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmPrice As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents rowHeader As Xceed.Grid.ValueRow
    Friend WithEvents cellValueRow1itmCode As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmArt As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmName As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmPrice As Xceed.Grid.ValueCell
    Friend WithEvents itmBefore As Xceed.Grid.Column
    Friend WithEvents itmAdd As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellrowHeaderColumn1 As Xceed.Grid.ValueCell
    Friend WithEvents cellrowHeaderColumn11 As Xceed.Grid.ValueCell
    Friend WithEvents itmResult As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellrowHeaderColumn12 As Xceed.Grid.ValueCell
    Friend WithEvents itmPlace As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellrowHeaderColumn13 As Xceed.Grid.ValueCell
    Friend WithEvents lnkPosition As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkScanner As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLastBK As System.Windows.Forms.Label
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents pnlWarning As System.Windows.Forms.Panel
    Friend WithEvents errScanner As System.Windows.Forms.ErrorProvider
    Friend WithEvents lnkTurnOn As System.Windows.Forms.LinkLabel
    Friend WithEvents itmComment As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellrowHeaderColumn14 As Xceed.Grid.ValueCell
    Friend WithEvents ctxItem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnLabel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMoveCurrentPlace As System.Windows.Forms.ToolStripMenuItem

End Class
