<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRightsRefresh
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
        Me.wizPrimary = New DevExpress.XtraWizard.WizardControl()
        Me.wipIntro = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.lblRight = New DevExpress.XtraEditors.LabelControl()
        Me.lblMy = New System.Windows.Forms.Label()
        Me.lblNeed = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.wipManagers = New DevExpress.XtraWizard.WizardPage()
        Me.chkOnWork = New DevExpress.XtraEditors.CheckEdit()
        Me.grdManagers = New Xceed.Grid.GridControl()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmDolgn = New Xceed.Grid.Column()
        Me.itmPhone = New Xceed.Grid.Column()
        Me.itmAllow = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.wipRequest = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.lblTimer = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.wipComment = New DevExpress.XtraWizard.WizardPage()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.wrkRequest = New System.ComponentModel.BackgroundWorker()
        Me.tmrTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.wipIntro.SuspendLayout()
        Me.wipManagers.SuspendLayout()
        CType(Me.chkOnWork.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdManagers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wipRequest.SuspendLayout()
        Me.wipComment.SuspendLayout()
        Me.SuspendLayout()
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipIntro)
        Me.wizPrimary.Controls.Add(Me.wipManagers)
        Me.wizPrimary.Controls.Add(Me.wipRequest)
        Me.wizPrimary.Controls.Add(Me.wipComment)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.Location = New System.Drawing.Point(0, 0)
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipIntro, Me.wipManagers, Me.wipComment, Me.wipRequest})
        Me.wizPrimary.Size = New System.Drawing.Size(687, 438)
        Me.wizPrimary.Text = "Запрос разрешения"
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipIntro
        '
        Me.wipIntro.Controls.Add(Me.lblRight)
        Me.wipIntro.Controls.Add(Me.lblMy)
        Me.wipIntro.Controls.Add(Me.lblNeed)
        Me.wipIntro.Controls.Add(Me.Label10)
        Me.wipIntro.Controls.Add(Me.Label3)
        Me.wipIntro.Controls.Add(Me.Label2)
        Me.wipIntro.Controls.Add(Me.Label1)
        Me.wipIntro.Name = "wipIntro"
        Me.wipIntro.Size = New System.Drawing.Size(627, 271)
        Me.wipIntro.Text = "Отсутствует необходимое разрешение"
        '
        'lblRight
        '
        Me.lblRight.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblRight.Location = New System.Drawing.Point(199, 74)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(406, 13)
        Me.lblRight.TabIndex = 3
        Me.lblRight.Text = "не определено"
        '
        'lblMy
        '
        Me.lblMy.AutoSize = True
        Me.lblMy.Location = New System.Drawing.Point(196, 114)
        Me.lblMy.Name = "lblMy"
        Me.lblMy.Size = New System.Drawing.Size(83, 13)
        Me.lblMy.TabIndex = 2
        Me.lblMy.Text = "не определено"
        '
        'lblNeed
        '
        Me.lblNeed.AutoSize = True
        Me.lblNeed.Location = New System.Drawing.Point(196, 135)
        Me.lblNeed.Name = "lblNeed"
        Me.lblNeed.Size = New System.Drawing.Size(83, 13)
        Me.lblNeed.TabIndex = 2
        Me.lblNeed.Text = "не определено"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(69, 114)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(121, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Ваш уровень доступа:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(171, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Необходимый уровень доступа:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(118, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Разрешение:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(19, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(586, 35)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "У вас отсутствует необходимое для выполнения действия разрешение. Вы можете запр" & _
    "осить подтверждение у сотрудника, который имеет необходимое разрешение."
        '
        'wipManagers
        '
        Me.wipManagers.Controls.Add(Me.chkOnWork)
        Me.wipManagers.Controls.Add(Me.grdManagers)
        Me.wipManagers.Controls.Add(Me.Label4)
        Me.wipManagers.Name = "wipManagers"
        Me.wipManagers.Size = New System.Drawing.Size(627, 271)
        Me.wipManagers.Text = "Укажите сотрудника"
        '
        'chkOnWork
        '
        Me.chkOnWork.Location = New System.Drawing.Point(22, 249)
        Me.chkOnWork.Name = "chkOnWork"
        Me.chkOnWork.Properties.Caption = "Только присутствующие на работе"
        Me.chkOnWork.Size = New System.Drawing.Size(209, 19)
        Me.chkOnWork.TabIndex = 2
        '
        'grdManagers
        '
        Me.grdManagers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdManagers.Columns.Add(Me.itmName)
        Me.grdManagers.Columns.Add(Me.itmDolgn)
        Me.grdManagers.Columns.Add(Me.itmPhone)
        Me.grdManagers.Columns.Add(Me.itmAllow)
        Me.grdManagers.DataRowTemplate = Me.dataRowTemplate1
        Me.grdManagers.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdManagers.GridLineColor = System.Drawing.Color.LightGray
        Me.grdManagers.Location = New System.Drawing.Point(22, 49)
        Me.grdManagers.Name = "grdManagers"
        Me.grdManagers.ReadOnly = True
        Me.grdManagers.RowSelectorPane.Visible = False
        Me.grdManagers.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.grdManagers.Size = New System.Drawing.Size(583, 194)
        Me.grdManagers.TabIndex = 0
        Me.grdManagers.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmName
        '
        Me.itmName.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmName.Title = "Сотрудник"
        Me.itmName.VisibleIndex = 1
        Me.itmName.Width = 238
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmDolgn
        '
        Me.itmDolgn.Title = "Должность"
        Me.itmDolgn.VisibleIndex = 2
        Me.itmDolgn.Width = 163
        Me.itmDolgn.Initialize("itmDolgn", GetType(String))
        '
        'itmPhone
        '
        Me.itmPhone.Title = "Телефон"
        Me.itmPhone.VisibleIndex = 3
        Me.itmPhone.Width = 121
        Me.itmPhone.Initialize("itmPhone", GetType(String))
        '
        'itmAllow
        '
        Me.itmAllow.Title = "Поддерживает запрос разрешения"
        Me.itmAllow.VisibleIndex = 0
        Me.itmAllow.Width = 19
        Me.itmAllow.Initialize("itmAllow", GetType(Image))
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
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmName")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmDolgn")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmPhone")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmAllow")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmName")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmDolgn")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmPhone")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmAllow")
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(18, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(586, 32)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Укажите сотрудника имеющего необходимые полномочия, у которого необходимо запроси" & _
    "ть подтверджение. Сотрудники допускающие быстрый запрос разрешения отмечены в сп" & _
    "иске галочкой." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'wipRequest
        '
        Me.wipRequest.AllowBack = False
        Me.wipRequest.AllowFinish = False
        Me.wipRequest.AllowNext = False
        Me.wipRequest.Controls.Add(Me.lblTimer)
        Me.wipRequest.Controls.Add(Me.Label9)
        Me.wipRequest.Controls.Add(Me.Label6)
        Me.wipRequest.Name = "wipRequest"
        Me.wipRequest.Size = New System.Drawing.Size(627, 271)
        Me.wipRequest.Text = "Ожидание разрешения..."
        '
        'lblTimer
        '
        Me.lblTimer.AutoSize = True
        Me.lblTimer.Location = New System.Drawing.Point(293, 128)
        Me.lblTimer.Name = "lblTimer"
        Me.lblTimer.Size = New System.Drawing.Size(45, 13)
        Me.lblTimer.TabIndex = 0
        Me.lblTimer.Text = "0:00:00"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.Location = New System.Drawing.Point(205, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(163, 21)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Ожидание решения..."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(223, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Ожидание:"
        '
        'wipComment
        '
        Me.wipComment.Controls.Add(Me.txtComment)
        Me.wipComment.Controls.Add(Me.Label5)
        Me.wipComment.Name = "wipComment"
        Me.wipComment.Size = New System.Drawing.Size(627, 271)
        Me.wipComment.Text = "Сообщение для сотрудника"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(21, 38)
        Me.txtComment.MaxLength = 150
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(584, 107)
        Me.txtComment.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(430, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Введите сообщение для сотрудника, оспиывающее причину запроса разрешения:"
        '
        'wrkRequest
        '
        '
        'tmrTimer
        '
        Me.tmrTimer.Interval = 1000
        '
        'frmRightsRefresh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 438)
        Me.ControlBox = False
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRightsRefresh"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Запрос разрешения"
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.wipIntro.ResumeLayout(False)
        Me.wipIntro.PerformLayout()
        Me.wipManagers.ResumeLayout(False)
        CType(Me.chkOnWork.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdManagers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wipRequest.ResumeLayout(False)
        Me.wipRequest.PerformLayout()
        Me.wipComment.ResumeLayout(False)
        Me.wipComment.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipIntro As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents wipManagers As DevExpress.XtraWizard.WizardPage
    Friend WithEvents wipRequest As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents lblNeed As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblRight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grdManagers As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents chkOnWork As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmDolgn As Xceed.Grid.Column
    Friend WithEvents itmPhone As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents wipComment As DevExpress.XtraWizard.WizardPage
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTimer As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblMy As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents itmAllow As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents wrkRequest As System.ComponentModel.BackgroundWorker
    Friend WithEvents tmrTimer As System.Windows.Forms.Timer
End Class
