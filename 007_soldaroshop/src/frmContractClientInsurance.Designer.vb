<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractClientInsurance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContractClientInsurance))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.tapMain = New System.Windows.Forms.TabPage()
        Me.lblOrg = New System.Windows.Forms.LinkLabel()
        Me.lblClient = New System.Windows.Forms.LinkLabel()
        Me.calEnd = New System.Windows.Forms.DateTimePicker()
        Me.calBegin = New System.Windows.Forms.DateTimePicker()
        Me.txtInNumber = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tapPrograms = New System.Windows.Forms.TabPage()
        Me.toolPrograms = New System.Windows.Forms.ToolStrip()
        Me.grdPrograms = New Xceed.Grid.GridControl()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.itmName = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.itmStartup = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.itmTill = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.itmType = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.btnAddProgram = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.toolPrimary.SuspendLayout
        Me.tabPrimary.SuspendLayout
        Me.tapMain.SuspendLayout
        Me.tapPrograms.SuspendLayout
        Me.toolPrograms.SuspendLayout
        CType(Me.grdPrograms,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ColumnManagerRow1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.dataRowTemplate1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator2})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(551, 25)
        Me.toolPrimary.TabIndex = 0
        Me.toolPrimary.Text = "ToolStrip1"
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.tapMain)
        Me.tabPrimary.Controls.Add(Me.tapPrograms)
        Me.tabPrimary.Location = New System.Drawing.Point(6, 31)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(545, 259)
        Me.tabPrimary.TabIndex = 1
        '
        'tapMain
        '
        Me.tapMain.Controls.Add(Me.lblOrg)
        Me.tapMain.Controls.Add(Me.lblClient)
        Me.tapMain.Controls.Add(Me.calEnd)
        Me.tapMain.Controls.Add(Me.calBegin)
        Me.tapMain.Controls.Add(Me.txtInNumber)
        Me.tapMain.Controls.Add(Me.Label3)
        Me.tapMain.Controls.Add(Me.Label5)
        Me.tapMain.Controls.Add(Me.Label4)
        Me.tapMain.Controls.Add(Me.Label2)
        Me.tapMain.Controls.Add(Me.Label1)
        Me.tapMain.Location = New System.Drawing.Point(4, 22)
        Me.tapMain.Name = "tapMain"
        Me.tapMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tapMain.Size = New System.Drawing.Size(537, 233)
        Me.tapMain.TabIndex = 0
        Me.tapMain.Text = "Основое"
        Me.tapMain.UseVisualStyleBackColor = true
        '
        'lblOrg
        '
        Me.lblOrg.AutoSize = true
        Me.lblOrg.Location = New System.Drawing.Point(144, 124)
        Me.lblOrg.Name = "lblOrg"
        Me.lblOrg.Size = New System.Drawing.Size(56, 13)
        Me.lblOrg.TabIndex = 4
        Me.lblOrg.TabStop = true
        Me.lblOrg.Text = "LinkLabel1"
        '
        'lblClient
        '
        Me.lblClient.AutoSize = true
        Me.lblClient.Location = New System.Drawing.Point(143, 103)
        Me.lblClient.Name = "lblClient"
        Me.lblClient.Size = New System.Drawing.Size(57, 13)
        Me.lblClient.TabIndex = 3
        Me.lblClient.TabStop = true
        Me.lblClient.Text = "не укзаан"
        '
        'calEnd
        '
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(266, 49)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.ShowCheckBox = true
        Me.calEnd.Size = New System.Drawing.Size(116, 21)
        Me.calEnd.TabIndex = 2
        '
        'calBegin
        '
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(143, 49)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(100, 21)
        Me.calBegin.TabIndex = 2
        '
        'txtInNumber
        '
        Me.txtInNumber.Location = New System.Drawing.Point(143, 19)
        Me.txtInNumber.MaxLength = 50
        Me.txtInNumber.Name = "txtInNumber"
        Me.txtInNumber.Size = New System.Drawing.Size(130, 21)
        Me.txtInNumber.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(249, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "-"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Location = New System.Drawing.Point(44, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Проводки через:"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(20, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Страховая компания:"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(100, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Дата:"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(44, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Номер договора:"
        '
        'tapPrograms
        '
        Me.tapPrograms.Controls.Add(Me.grdPrograms)
        Me.tapPrograms.Controls.Add(Me.toolPrograms)
        Me.tapPrograms.Location = New System.Drawing.Point(4, 22)
        Me.tapPrograms.Name = "tapPrograms"
        Me.tapPrograms.Padding = New System.Windows.Forms.Padding(3)
        Me.tapPrograms.Size = New System.Drawing.Size(537, 233)
        Me.tapPrograms.TabIndex = 1
        Me.tapPrograms.Text = "Программы страхования"
        Me.tapPrograms.UseVisualStyleBackColor = true
        '
        'toolPrograms
        '
        Me.toolPrograms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddProgram, Me.btnDelete})
        Me.toolPrograms.Location = New System.Drawing.Point(3, 3)
        Me.toolPrograms.Name = "toolPrograms"
        Me.toolPrograms.Size = New System.Drawing.Size(531, 25)
        Me.toolPrograms.TabIndex = 0
        Me.toolPrograms.Text = "ToolStrip2"
        '
        'grdPrograms
        '
        Me.grdPrograms.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdPrograms.Columns.Add(Me.itmName)
        Me.grdPrograms.Columns.Add(Me.itmStartup)
        Me.grdPrograms.Columns.Add(Me.itmTill)
        Me.grdPrograms.Columns.Add(Me.itmType)
        Me.grdPrograms.DataRowTemplate = Me.dataRowTemplate1
        Me.grdPrograms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPrograms.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdPrograms.GridLineColor = System.Drawing.Color.LightGray
        Me.grdPrograms.Location = New System.Drawing.Point(3, 28)
        Me.grdPrograms.Name = "grdPrograms"
        Me.grdPrograms.ReadOnly = true
        Me.grdPrograms.RowSelectorPane.Visible = false
        Me.grdPrograms.Size = New System.Drawing.Size(531, 202)
        Me.grdPrograms.TabIndex = 1
        Me.grdPrograms.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 0
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmName")
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmName")
        '
        'itmStartup
        '
        Me.itmStartup.Title = "Начало"
        Me.itmStartup.VisibleIndex = 1
        Me.itmStartup.Initialize("itmStartup", GetType(Date))
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmStartup")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmStartup")
        '
        'itmTill
        '
        Me.itmTill.Title = "Срок действия"
        Me.itmTill.VisibleIndex = 2
        Me.itmTill.Initialize("itmTill", GetType(Date))
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmTill")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmTill")
        '
        'itmType
        '
        Me.itmType.Title = "Вид страхования"
        Me.itmType.VisibleIndex = 3
        Me.itmType.Width = 133
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmType")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmType")
        '
        'btnAddProgram
        '
        Me.btnAddProgram.Image = CType(resources.GetObject("btnAddProgram.Image"),System.Drawing.Image)
        Me.btnAddProgram.Name = "btnAddProgram"
        Me.btnAddProgram.Size = New System.Drawing.Size(79, 22)
        Me.btnAddProgram.Text = "Добавить"
        '
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"),System.Drawing.Image)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(23, 22)
        Me.btnSave.Text = "Сохранить"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"),System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'frmContractClientInsurance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(557, 296)
        Me.ControlBox = false
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmContractClientInsurance"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Страхование клиентов"
        Me.toolPrimary.ResumeLayout(false)
        Me.toolPrimary.PerformLayout
        Me.tabPrimary.ResumeLayout(false)
        Me.tapMain.ResumeLayout(false)
        Me.tapMain.PerformLayout
        Me.tapPrograms.ResumeLayout(false)
        Me.tapPrograms.PerformLayout
        Me.toolPrograms.ResumeLayout(false)
        Me.toolPrograms.PerformLayout
        CType(Me.grdPrograms,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ColumnManagerRow1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dataRowTemplate1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tabPrimary As System.Windows.Forms.TabControl
    Friend WithEvents tapMain As System.Windows.Forms.TabPage
    Friend WithEvents txtInNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tapPrograms As System.Windows.Forms.TabPage
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblClient As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblOrg As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents toolPrograms As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAddProgram As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdPrograms As Xceed.Grid.GridControl
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmStartup As Xceed.Grid.Column
    Friend WithEvents itmTill As Xceed.Grid.Column
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
End Class
