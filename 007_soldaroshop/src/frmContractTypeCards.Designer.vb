<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractTypeCards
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
        Me.components = New System.ComponentModel.Container()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.calDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numComission = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numPayOffset = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lnkRS = New System.Windows.Forms.LinkLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.calEnd = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTerminals = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lnkBank = New System.Windows.Forms.LinkLabel()
        Me.errprov = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tabPrimary = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmbDocsMode = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkOnlyIntegrated = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.disPrimary = New soldaro.shop.ctrlContractDiscounts()
        Me.tapComissions = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.grdCommission = New Xceed.Grid.GridControl()
        Me.itmCardType = New Xceed.Grid.Column()
        Me.itmComission = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.InsertionRow1 = New Xceed.Grid.InsertionRow()
        Me.cellInsertionRow1itmCardType = New Xceed.Grid.InsertionCell()
        Me.cellInsertionRow1itmComission = New Xceed.Grid.InsertionCell()
        Me.CtrlContractAttachments1 = New soldaro.shop.ctrlContractAttachments()
        CType(Me.numComission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPayOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errprov, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrimary.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tapComissions.SuspendLayout()
        CType(Me.grdCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsertionRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(521, 479)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(440, 479)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Закрыть"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(81, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Номер:"
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(126, 77)
        Me.txtNumber.MaxLength = 50
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(166, 21)
        Me.txtNumber.TabIndex = 2
        '
        'calDate
        '
        Me.calDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDate.Location = New System.Drawing.Point(323, 77)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New System.Drawing.Size(106, 21)
        Me.calDate.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(298, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "от"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(31, 253)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Коммисия банка:"
        '
        'numComission
        '
        Me.numComission.DecimalPlaces = 4
        Me.numComission.Location = New System.Drawing.Point(126, 251)
        Me.numComission.Name = "numComission"
        Me.numComission.Size = New System.Drawing.Size(72, 21)
        Me.numComission.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(46, 281)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Срок оплаты:"
        '
        'numPayOffset
        '
        Me.numPayOffset.Location = New System.Drawing.Point(126, 279)
        Me.numPayOffset.Name = "numPayOffset"
        Me.numPayOffset.Size = New System.Drawing.Size(72, 21)
        Me.numPayOffset.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(204, 281)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "раб. дней"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(204, 253)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(18, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "%"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Внутренний номер:"
        '
        'lblNumber
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.Location = New System.Drawing.Point(126, 18)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(63, 13)
        Me.lblNumber.TabIndex = 1
        Me.lblNumber.Text = "без номера"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(26, 198)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Счет зачисления:"
        '
        'lnkRS
        '
        Me.lnkRS.AutoSize = True
        Me.lnkRS.Location = New System.Drawing.Point(123, 198)
        Me.lnkRS.Name = "lnkRS"
        Me.lnkRS.Size = New System.Drawing.Size(57, 13)
        Me.lnkRS.TabIndex = 7
        Me.lnkRS.TabStop = True
        Me.lnkRS.Text = "не указан"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(36, 148)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Срок действия:"
        '
        'calEnd
        '
        Me.calEnd.Checked = False
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(126, 142)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.ShowCheckBox = True
        Me.calEnd.Size = New System.Drawing.Size(116, 21)
        Me.calEnd.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(56, 224)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Терминалы:"
        '
        'txtTerminals
        '
        Me.txtTerminals.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTerminals.Location = New System.Drawing.Point(126, 221)
        Me.txtTerminals.Name = "txtTerminals"
        Me.txtTerminals.Size = New System.Drawing.Size(426, 21)
        Me.txtTerminals.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(43, 175)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Банк-эквайер:"
        '
        'lnkBank
        '
        Me.lnkBank.AutoSize = True
        Me.lnkBank.Location = New System.Drawing.Point(123, 175)
        Me.lnkBank.Name = "lnkBank"
        Me.lnkBank.Size = New System.Drawing.Size(57, 13)
        Me.lnkBank.TabIndex = 7
        Me.lnkBank.TabStop = True
        Me.lnkBank.Text = "не указан"
        '
        'errprov
        '
        Me.errprov.ContainerControl = Me
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Firebrick
        Me.Label12.Location = New System.Drawing.Point(123, 363)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(306, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Часть параметров заблокировано из-за наличия проводок"
        Me.Label12.Visible = False
        '
        'tabPrimary
        '
        Me.tabPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPrimary.Controls.Add(Me.TabPage1)
        Me.tabPrimary.Controls.Add(Me.TabPage2)
        Me.tabPrimary.Controls.Add(Me.tapComissions)
        Me.tabPrimary.Location = New System.Drawing.Point(12, 12)
        Me.tabPrimary.Name = "tabPrimary"
        Me.tabPrimary.SelectedIndex = 0
        Me.tabPrimary.Size = New System.Drawing.Size(584, 451)
        Me.tabPrimary.TabIndex = 11
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CtrlContractAttachments1)
        Me.TabPage1.Controls.Add(Me.cmbDocsMode)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.chkOnlyIntegrated)
        Me.TabPage1.Controls.Add(Me.lblNumber)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtTerminals)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.calEnd)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.lnkBank)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.lnkRS)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.numPayOffset)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.numComission)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.calDate)
        Me.TabPage1.Controls.Add(Me.txtTitle)
        Me.TabPage1.Controls.Add(Me.txtNumber)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(576, 425)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = ""
        Me.TabPage1.Text = "Общее"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cmbDocsMode
        '
        Me.cmbDocsMode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDocsMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocsMode.FormattingEnabled = True
        Me.cmbDocsMode.Items.AddRange(New Object() {"Счет-фактура, накладная ТОРГ-12", "Универсальный передаточный документ"})
        Me.cmbDocsMode.Location = New System.Drawing.Point(126, 334)
        Me.cmbDocsMode.Name = "cmbDocsMode"
        Me.cmbDocsMode.Size = New System.Drawing.Size(361, 21)
        Me.cmbDocsMode.TabIndex = 18
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(51, 337)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 13)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Документы:"
        '
        'chkOnlyIntegrated
        '
        Me.chkOnlyIntegrated.AutoSize = True
        Me.chkOnlyIntegrated.Location = New System.Drawing.Point(126, 311)
        Me.chkOnlyIntegrated.Name = "chkOnlyIntegrated"
        Me.chkOnlyIntegrated.Size = New System.Drawing.Size(296, 17)
        Me.chkOnlyIntegrated.TabIndex = 11
        Me.chkOnlyIntegrated.Text = "Только интегрированное использование терминалов"
        Me.chkOnlyIntegrated.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(39, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(84, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Наименование:"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(126, 51)
        Me.txtTitle.MaxLength = 50
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(426, 21)
        Me.txtTitle.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.disPrimary)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(576, 425)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Скидки"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'disPrimary
        '
        Me.disPrimary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.disPrimary.Contract = Nothing
        Me.disPrimary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.disPrimary.Location = New System.Drawing.Point(6, 6)
        Me.disPrimary.Name = "disPrimary"
        Me.disPrimary.Size = New System.Drawing.Size(564, 413)
        Me.disPrimary.TabIndex = 0
        '
        'tapComissions
        '
        Me.tapComissions.Controls.Add(Me.Label14)
        Me.tapComissions.Controls.Add(Me.grdCommission)
        Me.tapComissions.Location = New System.Drawing.Point(4, 22)
        Me.tapComissions.Name = "tapComissions"
        Me.tapComissions.Padding = New System.Windows.Forms.Padding(3)
        Me.tapComissions.Size = New System.Drawing.Size(576, 425)
        Me.tapComissions.TabIndex = 2
        Me.tapComissions.Text = "Комиссии эквайера"
        Me.tapComissions.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(349, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Настройка комиссии банка предоставляющего услуги эквайринга:"
        '
        'grdCommission
        '
        Me.grdCommission.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdCommission.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdCommission.Columns.Add(Me.itmCardType)
        Me.grdCommission.Columns.Add(Me.itmComission)
        Me.grdCommission.DataRowTemplate = Me.dataRowTemplate1
        Me.grdCommission.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdCommission.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdCommission.FooterRows.Add(Me.InsertionRow1)
        Me.grdCommission.GridLineColor = System.Drawing.Color.LightGray
        Me.grdCommission.Location = New System.Drawing.Point(6, 31)
        Me.grdCommission.Name = "grdCommission"
        Me.grdCommission.Size = New System.Drawing.Size(564, 388)
        Me.grdCommission.TabIndex = 0
        Me.grdCommission.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmCardType
        '
        Me.itmCardType.Title = "Тип карты"
        Me.itmCardType.VisibleIndex = 0
        Me.itmCardType.Width = 120
        Me.itmCardType.Initialize("itmCardType", GetType(String))
        '
        'itmComission
        '
        Me.itmComission.FormatSpecifier = "n"
        Me.itmComission.Title = "Комиссия"
        Me.itmComission.VisibleIndex = 1
        Me.itmComission.Initialize("itmComission", GetType(Double))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmCardType")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmComission")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.cellColumnManagerRow1Column1.Initialize("itmCardType")
        Me.cellColumnManagerRow1Column11.Initialize("itmComission")
        '
        'InsertionRow1
        '
        Me.InsertionRow1.Cells.Add(Me.cellInsertionRow1itmCardType)
        Me.InsertionRow1.Cells.Add(Me.cellInsertionRow1itmComission)
        Me.InsertionRow1.MinHeight = 21
        Me.InsertionRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellInsertionRow1itmCardType
        '
        Me.cellInsertionRow1itmCardType.Initialize("itmCardType")
        '
        'cellInsertionRow1itmComission
        '
        Me.cellInsertionRow1itmComission.Initialize("itmComission")
        '
        'CtrlContractAttachments1
        '
        Me.CtrlContractAttachments1.AutoSize = True
        Me.CtrlContractAttachments1.Location = New System.Drawing.Point(58, 108)
        Me.CtrlContractAttachments1.Name = "CtrlContractAttachments1"
        Me.CtrlContractAttachments1.Size = New System.Drawing.Size(143, 19)
        Me.CtrlContractAttachments1.TabIndex = 19
        '
        'frmContractTypeCards
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 514)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPrimary)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContractTypeCards"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Договор обслуживания банковских терминалов"
        CType(Me.numComission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPayOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errprov, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrimary.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.tapComissions.ResumeLayout(False)
        Me.tapComissions.PerformLayout()
        CType(Me.grdCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsertionRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents calDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numComission As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numPayOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lnkRS As System.Windows.Forms.LinkLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTerminals As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lnkBank As System.Windows.Forms.LinkLabel
    Friend WithEvents errprov As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tabPrimary As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents disPrimary As soldaro.shop.ctrlContractDiscounts
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents chkOnlyIntegrated As System.Windows.Forms.CheckBox
    Friend WithEvents tapComissions As System.Windows.Forms.TabPage
    Friend WithEvents grdCommission As Xceed.Grid.GridControl
    Friend WithEvents itmCardType As Xceed.Grid.Column
    Friend WithEvents itmComission As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents InsertionRow1 As Xceed.Grid.InsertionRow
    Friend WithEvents cellInsertionRow1itmCardType As Xceed.Grid.InsertionCell
    Friend WithEvents cellInsertionRow1itmComission As Xceed.Grid.InsertionCell
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbDocsMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents CtrlContractAttachments1 As soldaro.shop.ctrlContractAttachments
End Class
