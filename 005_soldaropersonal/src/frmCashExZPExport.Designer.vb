<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashExZPExport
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
        Me.WizardControl1 = New DevExpress.XtraWizard.WizardControl()
        Me.wipBegin = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.grdPeriods = New Xceed.Grid.GridControl()
        Me.perID = New Xceed.Grid.Column()
        Me.perYear = New Xceed.Grid.Column()
        Me.perMonth = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.wipFound = New DevExpress.XtraWizard.WizardPage()
        Me.grdContracts = New Xceed.Grid.GridControl()
        Me.contID = New Xceed.Grid.Column()
        Me.contName = New Xceed.Grid.Column()
        Me.contBalance = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.wipRun = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.numSumm = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardControl1.SuspendLayout()
        Me.wipBegin.SuspendLayout()
        CType(Me.grdPeriods, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wipFound.SuspendLayout()
        CType(Me.grdContracts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wipRun.SuspendLayout()
        CType(Me.numSumm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WizardControl1
        '
        Me.WizardControl1.Controls.Add(Me.wipBegin)
        Me.WizardControl1.Controls.Add(Me.wipFound)
        Me.WizardControl1.Controls.Add(Me.wipRun)
        Me.WizardControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardControl1.FinishText = "Передать"
        Me.WizardControl1.Location = New System.Drawing.Point(0, 0)
        Me.WizardControl1.Name = "WizardControl1"
        Me.WizardControl1.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipBegin, Me.wipFound, Me.wipRun})
        Me.WizardControl1.Size = New System.Drawing.Size(688, 534)
        Me.WizardControl1.Text = "Передача в фонд заработной платы"
        Me.WizardControl1.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipBegin
        '
        Me.wipBegin.Controls.Add(Me.grdPeriods)
        Me.wipBegin.Name = "wipBegin"
        Me.wipBegin.Size = New System.Drawing.Size(628, 366)
        Me.wipBegin.Text = "Укажите расчетный период"
        '
        'grdPeriods
        '
        Me.grdPeriods.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdPeriods.Columns.Add(Me.perID)
        Me.grdPeriods.Columns.Add(Me.perYear)
        Me.grdPeriods.Columns.Add(Me.perMonth)
        Me.grdPeriods.DataRowTemplate = Me.dataRowTemplate1
        Me.grdPeriods.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPeriods.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdPeriods.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdPeriods.GridLineColor = System.Drawing.Color.LightGray
        Me.grdPeriods.HideSelection = True
        Me.grdPeriods.Location = New System.Drawing.Point(0, 0)
        Me.grdPeriods.Name = "grdPeriods"
        Me.grdPeriods.ReadOnly = True
        Me.grdPeriods.RowSelectorPane.Visible = False
        Me.grdPeriods.Size = New System.Drawing.Size(628, 366)
        Me.grdPeriods.TabIndex = 0
        Me.grdPeriods.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'perID
        '
        Me.perID.Title = "Рег. №"
        Me.perID.VisibleIndex = 0
        Me.perID.Width = 56
        Me.perID.Initialize("perID", GetType(Integer))
        '
        'perYear
        '
        Me.perYear.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Left
        Me.perYear.Title = "Год"
        Me.perYear.VisibleIndex = 1
        Me.perYear.Width = 69
        Me.perYear.Initialize("perYear", GetType(Integer))
        '
        'perMonth
        '
        Me.perMonth.Title = "Месяц"
        Me.perMonth.VisibleIndex = 2
        Me.perMonth.Width = 116
        Me.perMonth.Initialize("perMonth", GetType(String))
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
        Me.celldataRowTemplate1Column1.Initialize("perID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("perYear")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("perMonth")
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
        Me.cellColumnManagerRow1Column1.Initialize("perID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("perYear")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("perMonth")
        '
        'wipFound
        '
        Me.wipFound.Controls.Add(Me.grdContracts)
        Me.wipFound.Name = "wipFound"
        Me.wipFound.Size = New System.Drawing.Size(628, 366)
        Me.wipFound.Text = "Укажите фонд"
        '
        'grdContracts
        '
        Me.grdContracts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdContracts.Columns.Add(Me.contID)
        Me.grdContracts.Columns.Add(Me.contName)
        Me.grdContracts.Columns.Add(Me.contBalance)
        Me.grdContracts.DataRowTemplate = Me.dataRowTemplate2
        Me.grdContracts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdContracts.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.grdContracts.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdContracts.GridLineColor = System.Drawing.Color.LightGray
        Me.grdContracts.HideSelection = True
        Me.grdContracts.Location = New System.Drawing.Point(0, 0)
        Me.grdContracts.Name = "grdContracts"
        Me.grdContracts.ReadOnly = True
        Me.grdContracts.RowSelectorPane.Visible = False
        Me.grdContracts.Size = New System.Drawing.Size(628, 366)
        Me.grdContracts.TabIndex = 0
        Me.grdContracts.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'contID
        '
        Me.contID.Title = "Рег. №"
        Me.contID.VisibleIndex = 0
        Me.contID.Width = 60
        Me.contID.Initialize("contID", GetType(Integer))
        '
        'contName
        '
        Me.contName.Title = "Наименование фонда"
        Me.contName.VisibleIndex = 1
        Me.contName.Width = 318
        Me.contName.Initialize("contName", GetType(String))
        '
        'contBalance
        '
        Me.contBalance.FormatSpecifier = "n"
        Me.contBalance.Title = "Текущий баланс"
        Me.contBalance.VisibleIndex = 2
        Me.contBalance.Initialize("contBalance", GetType(Double))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("contID")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("contName")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("contBalance")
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
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("contID")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("contName")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("contBalance")
        '
        'wipRun
        '
        Me.wipRun.Controls.Add(Me.numSumm)
        Me.wipRun.Controls.Add(Me.Label1)
        Me.wipRun.Name = "wipRun"
        Me.wipRun.Size = New System.Drawing.Size(628, 366)
        Me.wipRun.Text = "Укажите сумму"
        '
        'numSumm
        '
        Me.numSumm.DecimalPlaces = 2
        Me.numSumm.Location = New System.Drawing.Point(302, 161)
        Me.numSumm.Maximum = New Decimal(New Integer() {500000, 0, 0, 0})
        Me.numSumm.Name = "numSumm"
        Me.numSumm.Size = New System.Drawing.Size(91, 21)
        Me.numSumm.TabIndex = 1
        Me.numSumm.ThousandsSeparator = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(182, 163)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Сумма для переноса:"
        '
        'frmCashExZPExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(688, 534)
        Me.ControlBox = False
        Me.Controls.Add(Me.WizardControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCashExZPExport"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Передача в фонд заработной платы"
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardControl1.ResumeLayout(False)
        Me.wipBegin.ResumeLayout(False)
        CType(Me.grdPeriods, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wipFound.ResumeLayout(False)
        CType(Me.grdContracts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wipRun.ResumeLayout(False)
        Me.wipRun.PerformLayout()
        CType(Me.numSumm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WizardControl1 As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipBegin As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents wipFound As DevExpress.XtraWizard.WizardPage
    Friend WithEvents wipRun As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents grdPeriods As Xceed.Grid.GridControl
    Friend WithEvents perID As Xceed.Grid.Column
    Friend WithEvents perYear As Xceed.Grid.Column
    Friend WithEvents perMonth As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents grdContracts As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents contID As Xceed.Grid.Column
    Friend WithEvents contName As Xceed.Grid.Column
    Friend WithEvents contBalance As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents numSumm As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
