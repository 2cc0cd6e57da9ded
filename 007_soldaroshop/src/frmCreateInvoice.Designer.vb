<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateInvoice
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreateInvoice))
        Me.wizPrimary = New DevExpress.XtraWizard.WizardControl()
        Me.wipClient = New DevExpress.XtraWizard.WizardPage()
        Me.grdClients = New Xceed.Grid.GridControl()
        Me.clName = New Xceed.Grid.Column()
        Me.clType = New Xceed.Grid.Column()
        Me.clINN = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.toolClient = New System.Windows.Forms.ToolStrip()
        Me.txtClientSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnClSearch = New System.Windows.Forms.ToolStripButton()
        Me.wipContracts = New DevExpress.XtraWizard.WizardPage()
        Me.grdContracts = New Xceed.Grid.GridControl()
        Me.contNumber = New Xceed.Grid.Column()
        Me.contDate = New Xceed.Grid.Column()
        Me.contTill = New Xceed.Grid.Column()
        Me.contType = New Xceed.Grid.Column()
        Me.contFirm = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.toolContracts = New System.Windows.Forms.ToolStrip()
        Me.mnuAddContract = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.wipClient.SuspendLayout()
        CType(Me.grdClients, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolClient.SuspendLayout()
        Me.wipContracts.SuspendLayout()
        CType(Me.grdContracts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolContracts.SuspendLayout()
        Me.SuspendLayout()
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipClient)
        Me.wizPrimary.Controls.Add(Me.wipContracts)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.FinishText = "Создать"
        Me.wizPrimary.Location = New System.Drawing.Point(0, 0)
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipClient, Me.wipContracts})
        Me.wizPrimary.Size = New System.Drawing.Size(689, 469)
        Me.wizPrimary.Text = "Приходная накладная"
        Me.wizPrimary.UseAcceptButton = False
        Me.wizPrimary.UseCancelButton = False
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipClient
        '
        Me.wipClient.AllowNext = False
        Me.wipClient.Controls.Add(Me.grdClients)
        Me.wipClient.Controls.Add(Me.toolClient)
        Me.wipClient.DescriptionText = "Укажите поставщика, от которого необходимо оформить приход"
        Me.wipClient.Name = "wipClient"
        Me.wipClient.Size = New System.Drawing.Size(629, 302)
        Me.wipClient.Text = "Укажите поставщика"
        '
        'grdClients
        '
        Me.grdClients.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdClients.Columns.Add(Me.clName)
        Me.grdClients.Columns.Add(Me.clType)
        Me.grdClients.Columns.Add(Me.clINN)
        Me.grdClients.DataRowTemplate = Me.dataRowTemplate1
        Me.grdClients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdClients.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdClients.GridLineColor = System.Drawing.Color.LightGray
        Me.grdClients.HideSelection = True
        Me.grdClients.Location = New System.Drawing.Point(0, 25)
        Me.grdClients.Name = "grdClients"
        Me.grdClients.ReadOnly = True
        Me.grdClients.RowSelectorPane.Visible = False
        Me.grdClients.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.grdClients.Size = New System.Drawing.Size(629, 277)
        Me.grdClients.TabIndex = 0
        '
        'clName
        '
        Me.clName.Title = "Наименование"
        Me.clName.VisibleIndex = 0
        Me.clName.Width = 275
        Me.clName.Initialize("clName", GetType(String))
        '
        'clType
        '
        Me.clType.Title = "Тип"
        Me.clType.VisibleIndex = 1
        Me.clType.Width = 172
        Me.clType.Initialize("clType", GetType(String))
        '
        'clINN
        '
        Me.clINN.Title = "ИНН"
        Me.clINN.VisibleIndex = 2
        Me.clINN.Width = 159
        Me.clINN.Initialize("clINN", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("clName")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("clType")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("clINN")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("clName")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("clType")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("clINN")
        '
        'toolClient
        '
        Me.toolClient.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtClientSearch, Me.btnClSearch})
        Me.toolClient.Location = New System.Drawing.Point(0, 0)
        Me.toolClient.Name = "toolClient"
        Me.toolClient.Size = New System.Drawing.Size(629, 25)
        Me.toolClient.TabIndex = 1
        Me.toolClient.Text = "ToolStrip1"
        '
        'txtClientSearch
        '
        Me.txtClientSearch.Name = "txtClientSearch"
        Me.txtClientSearch.Size = New System.Drawing.Size(200, 25)
        '
        'btnClSearch
        '
        Me.btnClSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnClSearch.Image = CType(resources.GetObject("btnClSearch.Image"), System.Drawing.Image)
        Me.btnClSearch.Name = "btnClSearch"
        Me.btnClSearch.Size = New System.Drawing.Size(23, 22)
        Me.btnClSearch.Text = "Поиск"
        '
        'wipContracts
        '
        Me.wipContracts.Controls.Add(Me.grdContracts)
        Me.wipContracts.Controls.Add(Me.toolContracts)
        Me.wipContracts.Name = "wipContracts"
        Me.wipContracts.Size = New System.Drawing.Size(629, 302)
        Me.wipContracts.Text = "Укажите договор по которому проходит поставка"
        '
        'grdContracts
        '
        Me.grdContracts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdContracts.Columns.Add(Me.contNumber)
        Me.grdContracts.Columns.Add(Me.contDate)
        Me.grdContracts.Columns.Add(Me.contTill)
        Me.grdContracts.Columns.Add(Me.contType)
        Me.grdContracts.Columns.Add(Me.contFirm)
        Me.grdContracts.DataRowTemplate = Me.dataRowTemplate2
        Me.grdContracts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdContracts.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdContracts.GridLineColor = System.Drawing.Color.LightGray
        Me.grdContracts.Location = New System.Drawing.Point(0, 25)
        Me.grdContracts.Name = "grdContracts"
        Me.grdContracts.ReadOnly = True
        Me.grdContracts.RowSelectorPane.Visible = False
        Me.grdContracts.Size = New System.Drawing.Size(629, 277)
        Me.grdContracts.TabIndex = 1
        Me.grdContracts.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'contNumber
        '
        Me.contNumber.Title = "Номер"
        Me.contNumber.VisibleIndex = 0
        Me.contNumber.Width = 65
        Me.contNumber.Initialize("contNumber", GetType(String))
        '
        'contDate
        '
        Me.contDate.FormatSpecifier = "d"
        Me.contDate.Title = "Дата"
        Me.contDate.VisibleIndex = 1
        Me.contDate.Initialize("contDate", GetType(Date))
        '
        'contTill
        '
        Me.contTill.FormatSpecifier = "d"
        Me.contTill.Title = "Срок действия"
        Me.contTill.VisibleIndex = 2
        Me.contTill.Initialize("contTill", GetType(Date))
        '
        'contType
        '
        Me.contType.Title = "Тип договора"
        Me.contType.VisibleIndex = 4
        Me.contType.Width = 187
        Me.contType.Initialize("contType", GetType(String))
        '
        'contFirm
        '
        Me.contFirm.Title = "Организация"
        Me.contFirm.VisibleIndex = 3
        Me.contFirm.Width = 132
        Me.contFirm.Initialize("contFirm", GetType(String))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column13)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column14)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("contNumber")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("contDate")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("contTill")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("contType")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("contFirm")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column12)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column13)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column14)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("contNumber")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("contDate")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("contTill")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("contType")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("contFirm")
        '
        'toolContracts
        '
        Me.toolContracts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddContract, Me.ToolStripSeparator1})
        Me.toolContracts.Location = New System.Drawing.Point(0, 0)
        Me.toolContracts.Name = "toolContracts"
        Me.toolContracts.Size = New System.Drawing.Size(629, 25)
        Me.toolContracts.TabIndex = 0
        Me.toolContracts.Text = "ToolStrip2"
        '
        'mnuAddContract
        '
        Me.mnuAddContract.Image = CType(resources.GetObject("mnuAddContract.Image"), System.Drawing.Image)
        Me.mnuAddContract.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuAddContract.Name = "mnuAddContract"
        Me.mnuAddContract.Size = New System.Drawing.Size(88, 22)
        Me.mnuAddContract.Text = "Добавить"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'frmCreateInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 469)
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCreateInvoice"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Создание приходной накладной"
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.wipClient.ResumeLayout(False)
        Me.wipClient.PerformLayout()
        CType(Me.grdClients, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolClient.ResumeLayout(False)
        Me.toolClient.PerformLayout()
        Me.wipContracts.ResumeLayout(False)
        Me.wipContracts.PerformLayout()
        CType(Me.grdContracts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolContracts.ResumeLayout(False)
        Me.toolContracts.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipClient As DevExpress.XtraWizard.WizardPage
    Friend WithEvents grdClients As Xceed.Grid.GridControl
    Friend WithEvents clName As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents toolClient As System.Windows.Forms.ToolStrip
    Friend WithEvents txtClientSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents wipContracts As DevExpress.XtraWizard.WizardPage
    Friend WithEvents toolContracts As System.Windows.Forms.ToolStrip
    Friend WithEvents mnuAddContract As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents grdContracts As Xceed.Grid.GridControl
    Friend WithEvents contNumber As Xceed.Grid.Column
    Friend WithEvents contDate As Xceed.Grid.Column
    Friend WithEvents contTill As Xceed.Grid.Column
    Friend WithEvents contType As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column13 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents clType As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnClSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents contFirm As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents clINN As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
