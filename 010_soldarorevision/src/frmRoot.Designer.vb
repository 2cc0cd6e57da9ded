<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoot
    Inherits DevExpress.XtraEditors.XtraForm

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
    'Можно изменять ее с помощью конструктора форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TileItemElement1 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement2 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim TileItemElement3 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRoot))
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.TileBar1 = New DevExpress.XtraBars.Navigation.TileBar()
        Me.TileBarGroup2 = New DevExpress.XtraBars.Navigation.TileBarGroup()
        Me.btnExit = New DevExpress.XtraBars.Navigation.TileBarItem()
        Me.btnSettings = New DevExpress.XtraBars.Navigation.TileBarItem()
        Me.TileBarGroup3 = New DevExpress.XtraBars.Navigation.TileBarGroup()
        Me.btnNewThread = New DevExpress.XtraBars.Navigation.TileBarItem()
        Me.TileBarGroup4 = New DevExpress.XtraBars.Navigation.TileBarGroup()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.tmrTime = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'TileBar1
        '
        Me.TileBar1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TileBar1.DropDownOptions.BeakColor = System.Drawing.Color.Empty
        Me.TileBar1.Groups.Add(Me.TileBarGroup2)
        Me.TileBar1.Groups.Add(Me.TileBarGroup3)
        Me.TileBar1.ItemSize = 50
        Me.TileBar1.Location = New System.Drawing.Point(0, 0)
        Me.TileBar1.MaxId = 6
        Me.TileBar1.Name = "TileBar1"
        Me.TileBar1.Padding = New System.Windows.Forms.Padding(22, 0, 22, 0)
        Me.TileBar1.ScrollMode = DevExpress.XtraEditors.TileControlScrollMode.ScrollButtons
        Me.TileBar1.Size = New System.Drawing.Size(1366, 78)
        Me.TileBar1.TabIndex = 0
        Me.TileBar1.Text = "TileBar1"
        '
        'TileBarGroup2
        '
        Me.TileBarGroup2.Items.Add(Me.btnExit)
        Me.TileBarGroup2.Items.Add(Me.btnSettings)
        Me.TileBarGroup2.Name = "TileBarGroup2"
        '
        'btnExit
        '
        Me.btnExit.DropDownOptions.BeakColor = System.Drawing.Color.Empty
        TileItemElement1.Text = "Выход"
        Me.btnExit.Elements.Add(TileItemElement1)
        Me.btnExit.Id = 5
        Me.btnExit.ItemSize = DevExpress.XtraBars.Navigation.TileBarItemSize.Medium
        Me.btnExit.Name = "btnExit"
        '
        'btnSettings
        '
        Me.btnSettings.DropDownOptions.BeakColor = System.Drawing.Color.Empty
        TileItemElement2.Text = "Настройка"
        Me.btnSettings.Elements.Add(TileItemElement2)
        Me.btnSettings.Id = 2
        Me.btnSettings.ItemSize = DevExpress.XtraBars.Navigation.TileBarItemSize.Medium
        Me.btnSettings.Name = "btnSettings"
        ToolTipTitleItem1.Text = "Настройки"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Настройки принтера этикеток, другого" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "оборудования и общих параметров приложения."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btnSettings.SuperTip = SuperToolTip1
        '
        'TileBarGroup3
        '
        Me.TileBarGroup3.Items.Add(Me.btnNewThread)
        Me.TileBarGroup3.Name = "TileBarGroup3"
        '
        'btnNewThread
        '
        Me.btnNewThread.DropDownOptions.BeakColor = System.Drawing.Color.Empty
        TileItemElement3.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.TileControlImageToTextAlignment.Top
        TileItemElement3.ImageOptions.ImageUri.Uri = "Add;GrayScaled"
        TileItemElement3.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        TileItemElement3.StretchVertical = True
        TileItemElement3.Text = "Новый поток"
        Me.btnNewThread.Elements.Add(TileItemElement3)
        Me.btnNewThread.Id = 3
        Me.btnNewThread.ItemSize = DevExpress.XtraBars.Navigation.TileBarItemSize.Wide
        Me.btnNewThread.Name = "btnNewThread"
        ToolTipTitleItem2.Text = "Новый поток"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Создание нового потока для подсчета ревизии. Потребуется смарт-карта."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.btnNewThread.SuperTip = SuperToolTip2
        '
        'TileBarGroup4
        '
        Me.TileBarGroup4.Name = "TileBarGroup4"
        '
        'lblTime
        '
        Me.lblTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTime.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.DimGray
        Me.lblTime.Location = New System.Drawing.Point(1128, 27)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(216, 26)
        Me.lblTime.TabIndex = 1
        Me.lblTime.Text = "..."
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmrTime
        '
        Me.tmrTime.Enabled = True
        Me.tmrTime.Interval = 1000
        '
        'frmRoot
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1366, 768)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.TileBar1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.IconOptions.Icon = CType(resources.GetObject("frmRoot.IconOptions.Icon"), System.Drawing.Icon)
        Me.Name = "frmRoot"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TileBar1 As DevExpress.XtraBars.Navigation.TileBar
    Friend WithEvents TileBarGroup2 As DevExpress.XtraBars.Navigation.TileBarGroup
    Friend WithEvents btnSettings As DevExpress.XtraBars.Navigation.TileBarItem
    Friend WithEvents TileBarGroup3 As DevExpress.XtraBars.Navigation.TileBarGroup
    Friend WithEvents btnNewThread As DevExpress.XtraBars.Navigation.TileBarItem
    Friend WithEvents TileBarGroup4 As DevExpress.XtraBars.Navigation.TileBarGroup
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents tmrTime As System.Windows.Forms.Timer
    Friend WithEvents btnExit As DevExpress.XtraBars.Navigation.TileBarItem
End Class
