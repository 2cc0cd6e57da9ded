' Holds a goods browser control's state: status images, nine string slots, flags and public
' switches, and releases its designer component container on disposal.
Imports soldaro.exceed

Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports DevExpress.Utils
Imports soldaro.tasks.ext
Imports soldaro.tasks.gui
Imports GemBox.Spreadsheet
Imports Janus.Windows.GridEX
Imports DevExpress.XtraGrid.Columns
Imports soldaro.robot.command

Partial Public Class ctrlBrowserGoods
    Inherits DevExpress.XtraEditors.XtraUserControl

    Dim c_loading As Boolean = True
    ''' <summary>
    ''' Nine slots; only the first starts filled, with tvGoodType = 0.
    ''' </summary>
    Dim c_goods() As String = New String() {"tvGoodType = 0", "", "", "", "", "", "", "", ""}
    ''' <summary>
    ''' Taken from DevisionServices.CurrentDevision as each instance is created, before
    ''' InitializeComponent runs.
    ''' </summary>
    Dim c_over As Devision = DevisionServices.CurrentDevision
    Dim img_IsLarge As Image = My.Resources.elefant
    Dim img_IsGlass As Image = My.Resources.glass_of_wine_empty
    Dim img_IsMarked As Image = My.Resources.datamatrix
    Dim img_empty As Image = My.Resources.bullet_red
    Dim img_warn As Image = My.Resources.bullet_error
    Dim img_ok As Image = My.Resources.bullet_green
    Dim c_lastsearch As String = ""
    Dim img_lock As Image = My.Resources.bullet_delete
    Dim c_isolated As Boolean = False
    Dim IsAdditionalGood As Boolean = False

    Dim c_damaged As Boolean = False

    Public Property AllowRemote As Boolean = True

    Public Property ShowNullsInDevision As Boolean = False

    Public Property MonitorAction As String = ""

    Public Property MonitorParams As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes base disposal run even if disposing the container throws.
        Try
            ' Components are released only on an explicit Dispose, not from a finalizer, and only
            ' when a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
