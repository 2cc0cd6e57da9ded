<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlNaryadInvoice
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlNaryadInvoice))
        Dim TrackBarLabel1 As DevExpress.XtraEditors.Repository.TrackBarLabel = New DevExpress.XtraEditors.Repository.TrackBarLabel()
        Dim TrackBarLabel2 As DevExpress.XtraEditors.Repository.TrackBarLabel = New DevExpress.XtraEditors.Repository.TrackBarLabel()
        Dim TrackBarLabel3 As DevExpress.XtraEditors.Repository.TrackBarLabel = New DevExpress.XtraEditors.Repository.TrackBarLabel()
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.numRunned = New System.Windows.Forms.NumericUpDown()
        Me.lblRunned = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.trkFuel = New DevExpress.XtraEditors.TrackBarControl()
        Me.lnkChangeMaster = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.chkGettetWithout = New System.Windows.Forms.CheckBox()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.lnkCarScheme = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.lnkViewResults = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lnkMaster = New System.Windows.Forms.Label()
        Me.CtrlQuickSaleImages1 = New soldaro.tasks.ext.ctrlQuickSaleImages()
        Me.picDashBoard = New System.Windows.Forms.PictureBox()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.toolPrimary.SuspendLayout()
        CType(Me.numRunned, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkFuel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkFuel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDashBoard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Enabled = False
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRefresh, Me.ToolStripSeparator2})
        Me.toolPrimary.Location = New System.Drawing.Point(0, 0)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1006, 25)
        Me.toolPrimary.TabIndex = 0
        Me.toolPrimary.Text = "ToolStrip1"
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'numRunned
        '
        Me.numRunned.Enabled = False
        Me.numRunned.Location = New System.Drawing.Point(136, 63)
        Me.numRunned.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numRunned.Name = "numRunned"
        Me.numRunned.Size = New System.Drawing.Size(99, 21)
        Me.numRunned.TabIndex = 8
        Me.numRunned.ThousandsSeparator = True
        '
        'lblRunned
        '
        Me.lblRunned.AllowHtmlString = True
        Me.lblRunned.Appearance.Options.UseTextOptions = True
        Me.lblRunned.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.lblRunned.AutoEllipsis = True
        Me.lblRunned.Location = New System.Drawing.Point(241, 65)
        Me.lblRunned.Name = "lblRunned"
        Me.lblRunned.Size = New System.Drawing.Size(16, 13)
        Me.lblRunned.TabIndex = 6
        Me.lblRunned.Text = "км."
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(82, 65)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl4.TabIndex = 7
        Me.LabelControl4.Text = "Пробег:"
        '
        'trkFuel
        '
        Me.trkFuel.EditValue = Nothing
        Me.trkFuel.Enabled = False
        Me.trkFuel.Location = New System.Drawing.Point(282, 54)
        Me.trkFuel.Name = "trkFuel"
        Me.trkFuel.Properties.LabelAppearance.Options.UseTextOptions = True
        Me.trkFuel.Properties.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        TrackBarLabel1.Label = "E"
        TrackBarLabel2.Label = "1/2"
        TrackBarLabel2.Value = 5
        TrackBarLabel3.Label = "F"
        TrackBarLabel3.Value = 10
        Me.trkFuel.Properties.Labels.AddRange(New DevExpress.XtraEditors.Repository.TrackBarLabel() {TrackBarLabel1, TrackBarLabel2, TrackBarLabel3})
        Me.trkFuel.Properties.LargeChange = 2
        Me.trkFuel.Properties.ShowLabels = True
        Me.trkFuel.Size = New System.Drawing.Size(206, 72)
        Me.trkFuel.TabIndex = 9
        '
        'lnkChangeMaster
        '
        Me.lnkChangeMaster.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkChangeMaster.Location = New System.Drawing.Point(13, 29)
        Me.lnkChangeMaster.Name = "lnkChangeMaster"
        Me.lnkChangeMaster.Size = New System.Drawing.Size(110, 13)
        Me.lnkChangeMaster.TabIndex = 10
        Me.lnkChangeMaster.Text = "Мастер-консультант:"
        '
        'chkGettetWithout
        '
        Me.chkGettetWithout.AutoSize = True
        Me.chkGettetWithout.Location = New System.Drawing.Point(130, 295)
        Me.chkGettetWithout.Name = "chkGettetWithout"
        Me.chkGettetWithout.Size = New System.Drawing.Size(133, 17)
        Me.chkGettetWithout.TabIndex = 11
        Me.chkGettetWithout.Text = "Принято без осмотра"
        Me.chkGettetWithout.UseVisualStyleBackColor = True
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(19, 254)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(98, 13)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "Схема автомобиля:"
        '
        'lnkCarScheme
        '
        Me.lnkCarScheme.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkCarScheme.Location = New System.Drawing.Point(131, 254)
        Me.lnkCarScheme.Name = "lnkCarScheme"
        Me.lnkCarScheme.Size = New System.Drawing.Size(59, 13)
        Me.lnkCarScheme.TabIndex = 13
        Me.lnkCarScheme.Text = "не выбрана"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(16, 273)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(101, 13)
        Me.LabelControl3.TabIndex = 7
        Me.LabelControl3.Text = "Результат осмотра:"
        '
        'lnkViewResults
        '
        Me.lnkViewResults.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkViewResults.Location = New System.Drawing.Point(131, 273)
        Me.lnkViewResults.Name = "lnkViewResults"
        Me.lnkViewResults.Size = New System.Drawing.Size(90, 13)
        Me.lnkViewResults.TabIndex = 14
        Me.lnkViewResults.Text = "нет повреждений"
        '
        'lnkMaster
        '
        Me.lnkMaster.AutoSize = True
        Me.lnkMaster.Location = New System.Drawing.Point(135, 29)
        Me.lnkMaster.Name = "lnkMaster"
        Me.lnkMaster.Size = New System.Drawing.Size(38, 13)
        Me.lnkMaster.TabIndex = 15
        Me.lnkMaster.Text = "Label1"
        '
        'CtrlQuickSaleImages1
        '
        Me.CtrlQuickSaleImages1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlQuickSaleImages1.BackColor = System.Drawing.Color.White
        Me.CtrlQuickSaleImages1.Location = New System.Drawing.Point(144, 131)
        Me.CtrlQuickSaleImages1.MonitorAction = ""
        Me.CtrlQuickSaleImages1.MonitorParams = ""
        Me.CtrlQuickSaleImages1.Name = "CtrlQuickSaleImages1"
        Me.CtrlQuickSaleImages1.ReadOnly = True
        Me.CtrlQuickSaleImages1.Scope = 101
        Me.CtrlQuickSaleImages1.Size = New System.Drawing.Size(849, 106)
        Me.CtrlQuickSaleImages1.TabIndex = 16
        '
        'picDashBoard
        '
        Me.picDashBoard.BackColor = System.Drawing.Color.White
        Me.picDashBoard.Location = New System.Drawing.Point(16, 131)
        Me.picDashBoard.Name = "picDashBoard"
        Me.picDashBoard.Size = New System.Drawing.Size(119, 106)
        Me.picDashBoard.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDashBoard.TabIndex = 17
        Me.picDashBoard.TabStop = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(16, 112)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl1.TabIndex = 7
        Me.LabelControl1.Text = "Панель приборов:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(144, 112)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(96, 13)
        Me.LabelControl5.TabIndex = 7
        Me.LabelControl5.Text = "Состояние кузова:"
        '
        'ctrlNaryadInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.picDashBoard)
        Me.Controls.Add(Me.CtrlQuickSaleImages1)
        Me.Controls.Add(Me.lnkMaster)
        Me.Controls.Add(Me.lnkViewResults)
        Me.Controls.Add(Me.lnkCarScheme)
        Me.Controls.Add(Me.chkGettetWithout)
        Me.Controls.Add(Me.lnkChangeMaster)
        Me.Controls.Add(Me.numRunned)
        Me.Controls.Add(Me.lblRunned)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.toolPrimary)
        Me.Controls.Add(Me.trkFuel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "ctrlNaryadInvoice"
        Me.Size = New System.Drawing.Size(1006, 329)
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.numRunned, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkFuel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkFuel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDashBoard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As ToolStrip
    Friend WithEvents numRunned As NumericUpDown
    Friend WithEvents lblRunned As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents trkFuel As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents lnkChangeMaster As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents btnRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents chkGettetWithout As CheckBox
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lnkCarScheme As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lnkViewResults As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lnkMaster As Label
    Friend WithEvents CtrlQuickSaleImages1 As soldaro.tasks.ext.ctrlQuickSaleImages
    Friend WithEvents picDashBoard As PictureBox
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
End Class
