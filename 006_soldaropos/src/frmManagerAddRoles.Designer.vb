<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManagerAddRoles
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
        Me.grdItems = New Xceed.Grid.GridControl
        Me.itmRole = New Xceed.Grid.Column
        Me.itmCheck = New Xceed.Grid.Column
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        Me.wizPrimary = New DevExpress.XtraWizard.WizardControl
        Me.wipRoles = New DevExpress.XtraWizard.WelcomeWizardPage
        Me.wipDevisions = New DevExpress.XtraWizard.WizardPage
        Me.treeObjects = New System.Windows.Forms.TreeView
        Me.wipPeriod = New DevExpress.XtraWizard.CompletionWizardPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.calEnd = New System.Windows.Forms.DateTimePicker
        Me.calBegin = New System.Windows.Forms.DateTimePicker
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizPrimary.SuspendLayout()
        Me.wipRoles.SuspendLayout()
        Me.wipDevisions.SuspendLayout()
        Me.wipPeriod.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmRole)
        Me.grdItems.Columns.Add(Me.itmCheck)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(604, 294)
        Me.grdItems.TabIndex = 0
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmRole
        '
        Me.itmRole.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmRole.Title = "Роль"
        Me.itmRole.VisibleIndex = 1
        Me.itmRole.Width = 379
        Me.itmRole.Initialize("itmRole", GetType(String))
        '
        'itmCheck
        '
        Me.itmCheck.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCheck.Title = "Выбор"
        Me.itmCheck.VisibleIndex = 0
        Me.itmCheck.Width = 40
        Me.itmCheck.Initialize("itmCheck", GetType(Boolean))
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
        Me.celldataRowTemplate1Column1.Initialize("itmRole")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmCheck")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmRole")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmCheck")
        '
        'wizPrimary
        '
        Me.wizPrimary.Controls.Add(Me.wipRoles)
        Me.wizPrimary.Controls.Add(Me.wipDevisions)
        Me.wizPrimary.Controls.Add(Me.wipPeriod)
        Me.wizPrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizPrimary.Location = New System.Drawing.Point(0, 0)
        Me.wizPrimary.Name = "wizPrimary"
        Me.wizPrimary.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wipRoles, Me.wipDevisions, Me.wipPeriod})
        Me.wizPrimary.Size = New System.Drawing.Size(664, 461)
        Me.wizPrimary.Text = "Добавление ролей"
        Me.wizPrimary.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wipRoles
        '
        Me.wipRoles.Controls.Add(Me.grdItems)
        Me.wipRoles.Name = "wipRoles"
        Me.wipRoles.Size = New System.Drawing.Size(604, 294)
        Me.wipRoles.Text = "Роли"
        '
        'wipDevisions
        '
        Me.wipDevisions.Controls.Add(Me.treeObjects)
        Me.wipDevisions.Name = "wipDevisions"
        Me.wipDevisions.Size = New System.Drawing.Size(604, 294)
        Me.wipDevisions.Text = "Подразделения"
        '
        'treeObjects
        '
        Me.treeObjects.CheckBoxes = True
        Me.treeObjects.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeObjects.Location = New System.Drawing.Point(0, 0)
        Me.treeObjects.Name = "treeObjects"
        Me.treeObjects.Size = New System.Drawing.Size(604, 294)
        Me.treeObjects.TabIndex = 1
        '
        'wipPeriod
        '
        Me.wipPeriod.Controls.Add(Me.Label1)
        Me.wipPeriod.Controls.Add(Me.calEnd)
        Me.wipPeriod.Controls.Add(Me.calBegin)
        Me.wipPeriod.Name = "wipPeriod"
        Me.wipPeriod.Size = New System.Drawing.Size(604, 294)
        Me.wipPeriod.Text = "Срок действия"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(288, 139)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "-"
        '
        'calEnd
        '
        Me.calEnd.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(304, 136)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.Size = New System.Drawing.Size(103, 21)
        Me.calEnd.TabIndex = 0
        '
        'calBegin
        '
        Me.calBegin.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(180, 136)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(103, 21)
        Me.calBegin.TabIndex = 0
        '
        'frmManagerAddRoles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 461)
        Me.Controls.Add(Me.wizPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManagerAddRoles"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Добавить роли сотрудникам"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wizPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizPrimary.ResumeLayout(False)
        Me.wipRoles.ResumeLayout(False)
        Me.wipDevisions.ResumeLayout(False)
        Me.wipPeriod.ResumeLayout(False)
        Me.wipPeriod.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmRole As Xceed.Grid.Column
    Friend WithEvents itmCheck As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents wizPrimary As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wipRoles As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents wipDevisions As DevExpress.XtraWizard.WizardPage
    Friend WithEvents wipPeriod As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents treeObjects As System.Windows.Forms.TreeView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
End Class
