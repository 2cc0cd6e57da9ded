<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractTypeBonus
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContractTypeBonus))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.lnkClientOpen = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.chkLockMoney = New System.Windows.Forms.CheckBox()
        Me.chkLockOut = New System.Windows.Forms.CheckBox()
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chkNotify = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.tapLinks = New System.Windows.Forms.TabPage()
        Me.grdLinks = New Xceed.Grid.GridControl()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.contID = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.contType = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.contClient = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.contBalance = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.contTitle = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.contFull = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.CtrlContractDiscounts1 = New soldaro.shop.ctrlContractDiscounts()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1contID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1contType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1contClient = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1contBalance = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1contTitle = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1contFull = New Xceed.Grid.SummaryCell()
        Me.ToolStrip1.SuspendLayout()
        Me.tabPrimary.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tapLinks.SuspendLayout()
        CType(Me.grdLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSave})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(801, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(57, 22)
        Me.btnClose.Text = "Закрыть"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(23, 22)
        Me.btnSave.Text = "Сохранить"
        '
        'lnkClientOpen
        '
        Me.lnkClientOpen.AutoSize = True
        Me.lnkClientOpen.Location = New System.Drawing.Point(91, 16)
        Me.lnkClientOpen.Name = "lnkClientOpen"
        Me.lnkClientOpen.Size = New System.Drawing.Size(58, 13)
        Me.lnkClientOpen.TabIndex = 2
        Me.lnkClientOpen.TabStop = True
        Me.lnkClientOpen.Text = "Не указан"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Контрагент:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(41, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Баланс:"
        '
        'lblBalance
        '
        Me.lblBalance.AutoSize = True
        Me.lblBalance.Location = New System.Drawing.Point(93, 90)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(29, 13)
        Me.lblBalance.TabIndex = 3
        Me.lblBalance.Text = "0,00"
        '
        'chkLockMoney
        '
        Me.chkLockMoney.AutoSize = True
        Me.chkLockMoney.Location = New System.Drawing.Point(94, 41)
        Me.chkLockMoney.Name = "chkLockMoney"
        Me.chkLockMoney.Size = New System.Drawing.Size(181, 17)
        Me.chkLockMoney.TabIndex = 4
        Me.chkLockMoney.Text = "Запретить выдачу наличными"
        Me.chkLockMoney.UseVisualStyleBackColor = True
        '
        'chkLockOut
        '
        Me.chkLockOut.AutoSize = True
        Me.chkLockOut.Location = New System.Drawing.Point(94, 63)
        Me.chkLockOut.Name = "chkLockOut"
        Me.chkLockOut.Size = New System.Drawing.Size(129, 17)
        Me.chkLockOut.TabIndex = 4
        Me.chkLockOut.Text = "Запретить отгрузки"
        Me.chkLockOut.UseVisualStyleBackColor = True
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.TabPage1)
        Me.tabPrimary.Controls.Add(Me.TabPage2)
        Me.tabPrimary.Controls.Add(Me.tapLinks)
        Me.tabPrimary.Location = New System.Drawing.Point(6, 31)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(795, 296)
        Me.tabPrimary.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chkNotify)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.chkLockOut)
        Me.TabPage1.Controls.Add(Me.lnkClientOpen)
        Me.TabPage1.Controls.Add(Me.chkLockMoney)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.lblBalance)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(787, 270)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Общее"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chkNotify
        '
        Me.chkNotify.AutoSize = True
        Me.chkNotify.Location = New System.Drawing.Point(94, 120)
        Me.chkNotify.Name = "chkNotify"
        Me.chkNotify.Size = New System.Drawing.Size(248, 17)
        Me.chkNotify.TabIndex = 5
        Me.chkNotify.Text = "Уведомлять клиента по SMS об изменениях"
        Me.chkNotify.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CtrlContractDiscounts1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(787, 270)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Скидки"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'tapLinks
        '
        Me.tapLinks.Controls.Add(Me.grdLinks)
        Me.tapLinks.Location = New System.Drawing.Point(4, 22)
        Me.tapLinks.Name = "tapLinks"
        Me.tapLinks.Padding = New System.Windows.Forms.Padding(3)
        Me.tapLinks.Size = New System.Drawing.Size(787, 270)
        Me.tapLinks.TabIndex = 2
        Me.tapLinks.Text = "Договора пополнения"
        Me.tapLinks.UseVisualStyleBackColor = True
        '
        'grdLinks
        '
        Me.grdLinks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdLinks.Columns.Add(Me.contID)
        Me.grdLinks.Columns.Add(Me.contType)
        Me.grdLinks.Columns.Add(Me.contClient)
        Me.grdLinks.Columns.Add(Me.contBalance)
        Me.grdLinks.Columns.Add(Me.contTitle)
        Me.grdLinks.Columns.Add(Me.contFull)
        Me.grdLinks.DataRowTemplate = Me.dataRowTemplate1
        Me.grdLinks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdLinks.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdLinks.FooterRows.Add(Me.SummaryRow1)
        Me.grdLinks.GridLineColor = System.Drawing.Color.LightGray
        Me.grdLinks.HideSelection = True
        Me.grdLinks.Location = New System.Drawing.Point(3, 3)
        Me.grdLinks.Name = "grdLinks"
        Me.grdLinks.ReadOnly = True
        Me.grdLinks.RowSelectorPane.Visible = False
        Me.grdLinks.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.grdLinks.Size = New System.Drawing.Size(781, 264)
        Me.grdLinks.TabIndex = 0
        Me.grdLinks.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'contID
        '
        Me.contID.Title = "№"
        Me.contID.VisibleIndex = 1
        Me.contID.Width = 41
        Me.contID.Initialize("contID", GetType(Integer))
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("contID")
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("contID")
        '
        'contType
        '
        Me.contType.Title = "Тип"
        Me.contType.VisibleIndex = 2
        Me.contType.Width = 123
        Me.contType.Initialize("contType", GetType(String))
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("contType")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("contType")
        '
        'contClient
        '
        Me.contClient.Title = "Клиент"
        Me.contClient.VisibleIndex = 3
        Me.contClient.Width = 199
        Me.contClient.Initialize("contClient", GetType(String))
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("contClient")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("contClient")
        '
        'contBalance
        '
        Me.contBalance.FormatSpecifier = "n"
        Me.contBalance.Title = "Тек. баланс"
        Me.contBalance.VisibleIndex = 4
        Me.contBalance.Width = 78
        Me.contBalance.Initialize("contBalance", GetType(Double))
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("contBalance")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("contBalance")
        '
        'contTitle
        '
        Me.contTitle.Title = "Наименование"
        Me.contTitle.VisibleIndex = 0
        Me.contTitle.Initialize("contTitle", GetType(String))
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("contTitle")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("contTitle")
        '
        'contFull
        '
        Me.contFull.FormatSpecifier = "n"
        Me.contFull.Title = "Баланс"
        Me.contFull.VisibleIndex = 5
        Me.contFull.Width = 83
        Me.contFull.Initialize("contFull", GetType(Double))
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("contFull")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("contFull")
        '
        'CtrlContractDiscounts1
        '
        Me.CtrlContractDiscounts1.Contract = Nothing
        Me.CtrlContractDiscounts1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlContractDiscounts1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CtrlContractDiscounts1.Location = New System.Drawing.Point(3, 3)
        Me.CtrlContractDiscounts1.Name = "CtrlContractDiscounts1"
        Me.CtrlContractDiscounts1.Size = New System.Drawing.Size(781, 264)
        Me.CtrlContractDiscounts1.TabIndex = 0
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1contID)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1contType)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1contClient)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1contBalance)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1contTitle)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1contFull)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1contID
        '
        Me.cellSummaryRow1contID.Initialize("contID")
        '
        'cellSummaryRow1contType
        '
        Me.cellSummaryRow1contType.Initialize("contType")
        '
        'cellSummaryRow1contClient
        '
        Me.cellSummaryRow1contClient.Initialize("contClient")
        '
        'cellSummaryRow1contBalance
        '
        Me.cellSummaryRow1contBalance.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1contBalance.Initialize("contBalance")
        '
        'cellSummaryRow1contTitle
        '
        Me.cellSummaryRow1contTitle.Initialize("contTitle")
        '
        'cellSummaryRow1contFull
        '
        Me.cellSummaryRow1contFull.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1contFull.Initialize("contFull")
        '
        'frmContractTypeBonus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(807, 333)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContractTypeBonus"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Бонусный счет"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tabPrimary.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.tapLinks.ResumeLayout(False)
        CType(Me.grdLinks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lnkClientOpen As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents chkLockMoney As System.Windows.Forms.CheckBox
    Friend WithEvents chkLockOut As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tabPrimary As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents CtrlContractDiscounts1 As soldaro.shop.ctrlContractDiscounts
    Friend WithEvents chkNotify As System.Windows.Forms.CheckBox
    Friend WithEvents tapLinks As System.Windows.Forms.TabPage
    Friend WithEvents grdLinks As Xceed.Grid.GridControl
    Friend WithEvents contID As Xceed.Grid.Column
    Friend WithEvents contType As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents contClient As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents contBalance As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents contTitle As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents contFull As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1contID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1contType As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1contClient As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1contBalance As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1contTitle As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1contFull As Xceed.Grid.SummaryCell

End Class
