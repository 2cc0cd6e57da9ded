' Holds the order form's per-instance fields and its setup and teardown: the constructor builds
' the designer controls, and Dispose releases the designer's component container before the base
' form cleans itself up.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports soldaro.device
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports System.Runtime.CompilerServices
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Controls
Imports soldaro.tasks
Imports soldaro.core
Imports lordetra.modules
Imports System.Drawing
Imports soldaro.services.XceedEx
Imports Xceed.Grid
Imports Xceed.Grid.Editors
Imports Xceed.Grid.Printing
Imports GemBox.Spreadsheet

Partial Public Class frmOrder
    Inherits DevExpress.XtraEditors.XtraForm

    'Является обязательной для конструктора форм Windows Forms

    Dim c_loading As Boolean = True
#Region " images declaration "
    ''' <summary>
    ''' Both marking images come from project resources and are loaded once per form instance, when
    ''' field initialisers run before the constructor body.
    ''' </summary>
    Dim img_IsMarked As System.Drawing.Image = My.Resources.datamatrix
    Dim img_IsMarkedError As System.Drawing.Image = My.Resources.datamatrix_error
#End Region

#Region " private data  "

    Dim history As New pos.ctrlHistory
    Dim c_adddocumentimage As Image = My.Resources.bullet_add


    ''' <summary>
    ''' The auto-property initializer creates a new GridDragHandler for each form before
    ''' InitializeComponent runs.
    ''' </summary>
    Private Property drag_itmName As New GridDragHandler()



    Private c_canreturn As Integer() = New Integer() {0, 24}
#End Region

#Region " constructor "
    Public Sub New()

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().

    End Sub
#End Region

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on explicit disposal and only when it exists, so
            ' finalizer-driven calls skip it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
