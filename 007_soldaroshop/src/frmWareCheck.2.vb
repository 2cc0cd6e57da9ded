' Holds the state shared across this form's partial class: loading and row-change suppression
' flags that both start True, a scales flag, row filter expressions, styling resources and source
' captions. The constructor builds the designer controls, and Dispose releases the designer's
' components.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Xceed.Editors
Imports Xceed.Grid
Imports S = System.Globalization.CultureInfo
Imports TS = ToStr
Imports CM = common
Partial Public Class frmWareCheck

    Inherits System.Windows.Forms.Form

    Private c_loading As Boolean = True

    Private c_UseScales As Boolean = False

    ''' <summary>
    ''' Filters are picked by position. The first two add no condition. The third keeps only rows
    ''' where wceCount differs from wccSum (a NULL sum counts as 0, so a count of 3 with no sum is
    ''' kept), rows where wceLink is 0, or rows where wceToReturn is above zero.
    ''' </summary>
    Private ReadOnly c_filter As String() = {"", "", "([wceCount] <> ISNULL([wccSum], 0) or wceLink = 0 or wceToReturn > 0)"}

    Private c_IsReduced As Boolean = False

    Private ReadOnly c_RedWarehouses As New Collection()
    Private ReadOnly c_RedFont As New Font("Segoe UI", 8F, FontStyle.Italic Or FontStyle.Bold)

    Private c_skiprowchange As Boolean = True

    Private ReadOnly img_IsLarge As Image = My.Resources.elefant
    Private ReadOnly img_IsGlass As Image = My.Resources.glass_of_wine_empty

    Private ReadOnly c_sources As String() = New String() {"Вручную", "Этикетка", "Ценник", "EAN"}

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Освободить все используемые ресурсы.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not when called from
            ' finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes sure the base Form cleanup still runs even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

#Disable Warning IDE1006 ' Стили именования
End Class
#Enable Warning IDE1006 ' Стили именования
