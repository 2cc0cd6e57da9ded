<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirm
    Inherits System.Windows.Forms.Form

    'Form is overriding Dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirm))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFullName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtINN = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtKPP = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtOGRN = New System.Windows.Forms.TextBox
        Me.calReg = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtOwner = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtCondition = New System.Windows.Forms.TextBox
        Me.tabPrimary = New Janus.Windows.UI.Tab.UITab
        Me.tapPrimary = New Janus.Windows.UI.Tab.UITabPage
        Me.cmbKKM = New System.Windows.Forms.ComboBox
        Me.lnkBuh = New DevExpress.XtraEditors.HyperlinkLabelControl
        Me.lnkDirector = New DevExpress.XtraEditors.HyperlinkLabelControl
        Me.chkDiscardNew = New System.Windows.Forms.CheckBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.numCode = New Janus.Windows.GridEX.EditControls.NumericEditBox
        Me.txtPAddress = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.calClosed = New System.Windows.Forms.DateTimePicker
        Me.txtPrefix = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtOKPO = New System.Windows.Forms.TextBox
        Me.txtBuh = New System.Windows.Forms.TextBox
        Me.tapRS = New Janus.Windows.UI.Tab.UITabPage
        Me.grdRS = New Xceed.Grid.GridControl
        Me.itmNumber = New Xceed.Grid.Column
        Me.itmBank = New Xceed.Grid.Column
        Me.itmName = New Xceed.Grid.Column
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnAdd = New System.Windows.Forms.ToolStripButton
        Me.btnAsDefault = New System.Windows.Forms.ToolStripButton
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.tapNalog = New Janus.Windows.UI.Tab.UITabPage
        Me.cmbNalogMode = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.grdNalogi = New Xceed.Grid.GridControl
        Me.nalBegin = New Xceed.Grid.Column
        Me.nalEnd = New Xceed.Grid.Column
        Me.nalStavka = New Xceed.Grid.Column
        Me.nalGoodType = New Xceed.Grid.Column
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell
        Me.InsertionRow1 = New Xceed.Grid.InsertionRow
        Me.cellInsertionRow1nalBegin = New Xceed.Grid.InsertionCell
        Me.cellInsertionRow1nalEnd = New Xceed.Grid.InsertionCell
        Me.cellInsertionRow1nalStavka = New Xceed.Grid.InsertionCell
        Me.cellInsertionRow1Column1 = New Xceed.Grid.InsertionCell
        Me.tapEDO = New Janus.Windows.UI.Tab.UITabPage
        Me.cmbEDO = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ctxNalog = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnNalogAll = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.tapPrimary.SuspendLayout()
        Me.tapRS.SuspendLayout()
        CType(Me.grdRS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.tapNalog.SuspendLayout()
        CType(Me.grdNalogi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsertionRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapEDO.SuspendLayout()
        Me.ctxNalog.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(101, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Код:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(48, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Наименование:"
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(138, 43)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(232, 21)
        Me.txtName.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(57, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Официально:"
        '
        'txtFullName
        '
        Me.txtFullName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFullName.Location = New System.Drawing.Point(138, 70)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(409, 21)
        Me.txtFullName.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(100, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "ИНН:"
        '
        'txtINN
        '
        Me.txtINN.Location = New System.Drawing.Point(138, 107)
        Me.txtINN.MaxLength = 12
        Me.txtINN.Name = "txtINN"
        Me.txtINN.Size = New System.Drawing.Size(123, 21)
        Me.txtINN.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(280, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "КПП:"
        '
        'txtKPP
        '
        Me.txtKPP.Location = New System.Drawing.Point(318, 107)
        Me.txtKPP.MaxLength = 10
        Me.txtKPP.Name = "txtKPP"
        Me.txtKPP.Size = New System.Drawing.Size(123, 21)
        Me.txtKPP.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(94, 137)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "ОГРН:"
        '
        'txtOGRN
        '
        Me.txtOGRN.Location = New System.Drawing.Point(138, 134)
        Me.txtOGRN.MaxLength = 15
        Me.txtOGRN.Name = "txtOGRN"
        Me.txtOGRN.Size = New System.Drawing.Size(123, 21)
        Me.txtOGRN.TabIndex = 5
        '
        'calReg
        '
        Me.calReg.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calReg.Location = New System.Drawing.Point(318, 135)
        Me.calReg.Name = "calReg"
        Me.calReg.Size = New System.Drawing.Size(98, 21)
        Me.calReg.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(275, 138)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Дата:"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(503, 523)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(422, 523)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(48, 305)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Руководитель:"
        '
        'txtOwner
        '
        Me.txtOwner.Location = New System.Drawing.Point(138, 326)
        Me.txtOwner.MaxLength = 250
        Me.txtOwner.Name = "txtOwner"
        Me.txtOwner.Size = New System.Drawing.Size(409, 21)
        Me.txtOwner.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(66, 356)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Основание:"
        '
        'txtCondition
        '
        Me.txtCondition.Location = New System.Drawing.Point(138, 353)
        Me.txtCondition.MaxLength = 13
        Me.txtCondition.Name = "txtCondition"
        Me.txtCondition.Size = New System.Drawing.Size(195, 21)
        Me.txtCondition.TabIndex = 12
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.FirstTabOffset = 3
        Me.tabPrimary.Location = New System.Drawing.Point(12, 12)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.Size = New System.Drawing.Size(566, 505)
        Me.tabPrimary.TabIndex = 2
        Me.tabPrimary.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tapPrimary, Me.tapRS, Me.tapNalog, Me.tapEDO})
        '
        'tapPrimary
        '
        Me.tapPrimary.Controls.Add(Me.cmbKKM)
        Me.tapPrimary.Controls.Add(Me.lnkBuh)
        Me.tapPrimary.Controls.Add(Me.lnkDirector)
        Me.tapPrimary.Controls.Add(Me.chkDiscardNew)
        Me.tapPrimary.Controls.Add(Me.Label14)
        Me.tapPrimary.Controls.Add(Me.numCode)
        Me.tapPrimary.Controls.Add(Me.txtPAddress)
        Me.tapPrimary.Controls.Add(Me.txtAddress)
        Me.tapPrimary.Controls.Add(Me.calClosed)
        Me.tapPrimary.Controls.Add(Me.calReg)
        Me.tapPrimary.Controls.Add(Me.txtPrefix)
        Me.tapPrimary.Controls.Add(Me.txtINN)
        Me.tapPrimary.Controls.Add(Me.Label1)
        Me.tapPrimary.Controls.Add(Me.Label4)
        Me.tapPrimary.Controls.Add(Me.txtKPP)
        Me.tapPrimary.Controls.Add(Me.Label15)
        Me.tapPrimary.Controls.Add(Me.Label6)
        Me.tapPrimary.Controls.Add(Me.Label2)
        Me.tapPrimary.Controls.Add(Me.Label11)
        Me.tapPrimary.Controls.Add(Me.txtFullName)
        Me.tapPrimary.Controls.Add(Me.Label7)
        Me.tapPrimary.Controls.Add(Me.Label13)
        Me.tapPrimary.Controls.Add(Me.Label20)
        Me.tapPrimary.Controls.Add(Me.Label18)
        Me.tapPrimary.Controls.Add(Me.Label10)
        Me.tapPrimary.Controls.Add(Me.Label12)
        Me.tapPrimary.Controls.Add(Me.Label17)
        Me.tapPrimary.Controls.Add(Me.Label8)
        Me.tapPrimary.Controls.Add(Me.txtName)
        Me.tapPrimary.Controls.Add(Me.txtOKPO)
        Me.tapPrimary.Controls.Add(Me.txtOGRN)
        Me.tapPrimary.Controls.Add(Me.Label5)
        Me.tapPrimary.Controls.Add(Me.Label9)
        Me.tapPrimary.Controls.Add(Me.Label3)
        Me.tapPrimary.Controls.Add(Me.txtBuh)
        Me.tapPrimary.Controls.Add(Me.txtOwner)
        Me.tapPrimary.Controls.Add(Me.txtCondition)
        Me.tapPrimary.Location = New System.Drawing.Point(1, 21)
        Me.tapPrimary.Name = "tapPrimary"
        Me.tapPrimary.Size = New System.Drawing.Size(562, 481)
        Me.tapPrimary.TabStop = True
        Me.tapPrimary.Text = "Общие сведения"
        '
        'cmbKKM
        '
        Me.cmbKKM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKKM.FormattingEnabled = True
        Me.cmbKKM.Location = New System.Drawing.Point(138, 436)
        Me.cmbKKM.Name = "cmbKKM"
        Me.cmbKKM.Size = New System.Drawing.Size(409, 21)
        Me.cmbKKM.TabIndex = 17
        '
        'lnkBuh
        '
        Me.lnkBuh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkBuh.Location = New System.Drawing.Point(138, 381)
        Me.lnkBuh.Name = "lnkBuh"
        Me.lnkBuh.Size = New System.Drawing.Size(50, 13)
        Me.lnkBuh.TabIndex = 16
        Me.lnkBuh.Text = "не указан"
        '
        'lnkDirector
        '
        Me.lnkDirector.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkDirector.Location = New System.Drawing.Point(138, 305)
        Me.lnkDirector.Name = "lnkDirector"
        Me.lnkDirector.Size = New System.Drawing.Size(50, 13)
        Me.lnkDirector.TabIndex = 16
        Me.lnkDirector.Text = "не указан"
        '
        'chkDiscardNew
        '
        Me.chkDiscardNew.AutoSize = True
        Me.chkDiscardNew.BackColor = System.Drawing.Color.Transparent
        Me.chkDiscardNew.Location = New System.Drawing.Point(255, 199)
        Me.chkDiscardNew.Name = "chkDiscardNew"
        Me.chkDiscardNew.Size = New System.Drawing.Size(166, 17)
        Me.chkDiscardNew.TabIndex = 15
        Me.chkDiscardNew.Text = "Запретить новые договора"
        Me.chkDiscardNew.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(217, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Префикс:"
        '
        'numCode
        '
        Me.numCode.DecimalDigits = 0
        Me.numCode.Location = New System.Drawing.Point(138, 16)
        Me.numCode.Name = "numCode"
        Me.numCode.Size = New System.Drawing.Size(64, 21)
        Me.numCode.TabIndex = 14
        Me.numCode.Text = "0"
        Me.numCode.Value = 0
        Me.numCode.ValueType = CType(9, Janus.Windows.GridEX.NumericEditValueType)
        '
        'txtPAddress
        '
        Me.txtPAddress.Location = New System.Drawing.Point(138, 260)
        Me.txtPAddress.Name = "txtPAddress"
        Me.txtPAddress.Size = New System.Drawing.Size(409, 21)
        Me.txtPAddress.TabIndex = 10
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(138, 233)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(409, 21)
        Me.txtAddress.TabIndex = 9
        '
        'calClosed
        '
        Me.calClosed.Checked = False
        Me.calClosed.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calClosed.Location = New System.Drawing.Point(138, 197)
        Me.calClosed.Name = "calClosed"
        Me.calClosed.ShowCheckBox = True
        Me.calClosed.Size = New System.Drawing.Size(111, 21)
        Me.calClosed.TabIndex = 8
        '
        'txtPrefix
        '
        Me.txtPrefix.Location = New System.Drawing.Point(278, 16)
        Me.txtPrefix.MaxLength = 5
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(92, 21)
        Me.txtPrefix.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(92, 164)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "ОКПО:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(77, 200)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Закрыто:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(37, 263)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(95, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Почтовый адрес:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(55, 439)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Главная ККМ:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(35, 407)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(95, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Для документов:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(66, 383)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Бухгалтер:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(17, 236)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(114, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Юридический адрес:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(36, 329)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(95, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Для документов:"
        '
        'txtOKPO
        '
        Me.txtOKPO.Location = New System.Drawing.Point(138, 161)
        Me.txtOKPO.MaxLength = 8
        Me.txtOKPO.Name = "txtOKPO"
        Me.txtOKPO.Size = New System.Drawing.Size(123, 21)
        Me.txtOKPO.TabIndex = 5
        '
        'txtBuh
        '
        Me.txtBuh.Location = New System.Drawing.Point(138, 404)
        Me.txtBuh.MaxLength = 250
        Me.txtBuh.Name = "txtBuh"
        Me.txtBuh.Size = New System.Drawing.Size(409, 21)
        Me.txtBuh.TabIndex = 13
        '
        'tapRS
        '
        Me.tapRS.Controls.Add(Me.grdRS)
        Me.tapRS.Controls.Add(Me.ToolStrip1)
        Me.tapRS.Location = New System.Drawing.Point(1, 21)
        Me.tapRS.Name = "tapRS"
        Me.tapRS.Padding = New System.Windows.Forms.Padding(3)
        Me.tapRS.Size = New System.Drawing.Size(562, 481)
        Me.tapRS.TabStop = True
        Me.tapRS.Text = "Расчетные счета"
        '
        'grdRS
        '
        Me.grdRS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdRS.Columns.Add(Me.itmNumber)
        Me.grdRS.Columns.Add(Me.itmBank)
        Me.grdRS.Columns.Add(Me.itmName)
        Me.grdRS.DataRowTemplate = Me.dataRowTemplate1
        Me.grdRS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdRS.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdRS.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdRS.GridLineColor = System.Drawing.Color.LightGray
        Me.grdRS.HideSelection = True
        Me.grdRS.Location = New System.Drawing.Point(3, 28)
        Me.grdRS.Name = "grdRS"
        Me.grdRS.ReadOnly = True
        Me.grdRS.RowSelectorPane.Visible = False
        Me.grdRS.Size = New System.Drawing.Size(556, 450)
        Me.grdRS.TabIndex = 0
        '
        'itmNumber
        '
        Me.itmNumber.Title = "Номер счета"
        Me.itmNumber.VisibleIndex = 1
        Me.itmNumber.Width = 162
        Me.itmNumber.Initialize("itmNumber", GetType(String))
        '
        'itmBank
        '
        Me.itmBank.Title = "Банк"
        Me.itmBank.VisibleIndex = 2
        Me.itmBank.Width = 238
        Me.itmBank.Initialize("itmBank", GetType(String))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 0
        Me.itmName.Width = 124
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmNumber")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmBank")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmName")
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
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmNumber")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmBank")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmName")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdd, Me.btnAsDefault, Me.btnDelete})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(556, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnAdd
        '
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(79, 22)
        Me.btnAdd.Text = "Добавить"
        '
        'btnAsDefault
        '
        Me.btnAsDefault.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAsDefault.Image = CType(resources.GetObject("btnAsDefault.Image"), System.Drawing.Image)
        Me.btnAsDefault.Name = "btnAsDefault"
        Me.btnAsDefault.Size = New System.Drawing.Size(23, 22)
        Me.btnAsDefault.Text = "Установить по умолчанию"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'tapNalog
        '
        Me.tapNalog.Controls.Add(Me.cmbNalogMode)
        Me.tapNalog.Controls.Add(Me.Label19)
        Me.tapNalog.Controls.Add(Me.grdNalogi)
        Me.tapNalog.Location = New System.Drawing.Point(1, 21)
        Me.tapNalog.Name = "tapNalog"
        Me.tapNalog.Padding = New System.Windows.Forms.Padding(3)
        Me.tapNalog.Size = New System.Drawing.Size(562, 481)
        Me.tapNalog.TabStop = True
        Me.tapNalog.Text = "Налогообложение"
        '
        'cmbNalogMode
        '
        Me.cmbNalogMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNalogMode.FormattingEnabled = True
        Me.cmbNalogMode.Location = New System.Drawing.Point(162, 17)
        Me.cmbNalogMode.Name = "cmbNalogMode"
        Me.cmbNalogMode.Size = New System.Drawing.Size(311, 21)
        Me.cmbNalogMode.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(9, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(147, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Система налогооблажения:"
        '
        'grdNalogi
        '
        Me.grdNalogi.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdNalogi.Columns.Add(Me.nalBegin)
        Me.grdNalogi.Columns.Add(Me.nalEnd)
        Me.grdNalogi.Columns.Add(Me.nalStavka)
        Me.grdNalogi.Columns.Add(Me.nalGoodType)
        Me.grdNalogi.DataRowTemplate = Me.dataRowTemplate2
        Me.grdNalogi.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.grdNalogi.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdNalogi.FooterRows.Add(Me.InsertionRow1)
        Me.grdNalogi.GridLineColor = System.Drawing.Color.LightGray
        Me.grdNalogi.HideSelection = True
        Me.grdNalogi.Location = New System.Drawing.Point(3, 53)
        Me.grdNalogi.Name = "grdNalogi"
        Me.grdNalogi.RowSelectorPane.Visible = False
        Me.grdNalogi.Size = New System.Drawing.Size(556, 387)
        Me.grdNalogi.TabIndex = 0
        Me.grdNalogi.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'nalBegin
        '
        Me.nalBegin.Title = "Начало"
        Me.nalBegin.VisibleIndex = 1
        Me.nalBegin.Initialize("nalBegin", GetType(Date))
        '
        'nalEnd
        '
        Me.nalEnd.Title = "Окончание"
        Me.nalEnd.VisibleIndex = 2
        Me.nalEnd.Initialize("nalEnd", GetType(Date))
        '
        'nalStavka
        '
        Me.nalStavka.FormatSpecifier = "n"
        Me.nalStavka.Title = "Ставка"
        Me.nalStavka.VisibleIndex = 3
        Me.nalStavka.Width = 62
        Me.nalStavka.Initialize("nalStavka", GetType(Double))
        '
        'nalGoodType
        '
        Me.nalGoodType.Title = "Тип"
        Me.nalGoodType.VisibleIndex = 0
        Me.nalGoodType.Width = 167
        Me.nalGoodType.Initialize("nalGoodType", GetType(String))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column13)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("nalBegin")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("nalEnd")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("nalStavka")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("nalGoodType")
        '
        'GroupByRow2
        '
        Me.GroupByRow2.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column12)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column13)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("nalBegin")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("nalEnd")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("nalStavka")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("nalGoodType")
        '
        'InsertionRow1
        '
        Me.InsertionRow1.Cells.Add(Me.cellInsertionRow1nalBegin)
        Me.InsertionRow1.Cells.Add(Me.cellInsertionRow1nalEnd)
        Me.InsertionRow1.Cells.Add(Me.cellInsertionRow1nalStavka)
        Me.InsertionRow1.Cells.Add(Me.cellInsertionRow1Column1)
        Me.InsertionRow1.MinHeight = 21
        Me.InsertionRow1.VerticalAlignment = CType(1, Xceed.Grid.VerticalAlignment)
        '
        'cellInsertionRow1nalBegin
        '
        Me.cellInsertionRow1nalBegin.Initialize("nalBegin")
        '
        'cellInsertionRow1nalEnd
        '
        Me.cellInsertionRow1nalEnd.Initialize("nalEnd")
        '
        'cellInsertionRow1nalStavka
        '
        Me.cellInsertionRow1nalStavka.Initialize("nalStavka")
        '
        'cellInsertionRow1Column1
        '
        Me.cellInsertionRow1Column1.Initialize("nalGoodType")
        '
        'tapEDO
        '
        Me.tapEDO.Controls.Add(Me.cmbEDO)
        Me.tapEDO.Controls.Add(Me.Label16)
        Me.tapEDO.Location = New System.Drawing.Point(1, 21)
        Me.tapEDO.Name = "tapEDO"
        Me.tapEDO.Size = New System.Drawing.Size(562, 450)
        Me.tapEDO.TabStop = True
        Me.tapEDO.Text = "ЭДО"
        '
        'cmbEDO
        '
        Me.cmbEDO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEDO.FormattingEnabled = True
        Me.cmbEDO.Items.AddRange(New Object() {"Не использовать ЭДО"})
        Me.cmbEDO.Location = New System.Drawing.Point(68, 15)
        Me.cmbEDO.Name = "cmbEDO"
        Me.cmbEDO.Size = New System.Drawing.Size(480, 21)
        Me.cmbEDO.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(20, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Адрес:"
        '
        'ctxNalog
        '
        Me.ctxNalog.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNalogAll})
        Me.ctxNalog.Name = "ctxNalog"
        Me.ctxNalog.Size = New System.Drawing.Size(180, 26)
        '
        'btnNalogAll
        '
        Me.btnNalogAll.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnNalogAll.Name = "btnNalogAll"
        Me.btnNalogAll.Size = New System.Drawing.Size(179, 22)
        Me.btnNalogAll.Text = "Все виды товаров"
        '
        'frmFirm
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(590, 558)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFirm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Пердприятие"
        CType(Me.tabPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.tapPrimary.ResumeLayout(False)
        Me.tapPrimary.PerformLayout()
        Me.tapRS.ResumeLayout(False)
        Me.tapRS.PerformLayout()
        CType(Me.grdRS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tapNalog.ResumeLayout(False)
        Me.tapNalog.PerformLayout()
        CType(Me.grdNalogi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsertionRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapEDO.ResumeLayout(False)
        Me.tapEDO.PerformLayout()
        Me.ctxNalog.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtINN As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtKPP As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtOGRN As System.Windows.Forms.TextBox
    Friend WithEvents calReg As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtCondition As System.Windows.Forms.TextBox
    Friend WithEvents txtOwner As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tabPrimary As Janus.Windows.UI.Tab.UITab
    Friend WithEvents tapPrimary As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtBuh As System.Windows.Forms.TextBox
    Friend WithEvents calClosed As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tapRS As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdRS As Xceed.Grid.GridControl
    Friend WithEvents itmNumber As Xceed.Grid.Column
    Friend WithEvents itmBank As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAsDefault As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtPAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents numCode As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPrefix As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtOKPO As System.Windows.Forms.TextBox
    Friend WithEvents tapNalog As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdNalogi As Xceed.Grid.GridControl
    Friend WithEvents nalBegin As Xceed.Grid.Column
    Friend WithEvents nalEnd As Xceed.Grid.Column
    Friend WithEvents nalStavka As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents InsertionRow1 As Xceed.Grid.InsertionRow
    Friend WithEvents cellInsertionRow1nalBegin As Xceed.Grid.InsertionCell
    Friend WithEvents cellInsertionRow1nalEnd As Xceed.Grid.InsertionCell
    Friend WithEvents cellInsertionRow1nalStavka As Xceed.Grid.InsertionCell
    Friend WithEvents nalGoodType As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellInsertionRow1Column1 As Xceed.Grid.InsertionCell
    Friend WithEvents ctxNalog As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnNalogAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkDiscardNew As System.Windows.Forms.CheckBox
    Friend WithEvents tapEDO As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lnkBuh As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lnkDirector As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbNalogMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbEDO As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKKM As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
End Class
