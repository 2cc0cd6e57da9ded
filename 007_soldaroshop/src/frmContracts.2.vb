' Builds the contracts form, releases its designer components on disposal, and keeps a loading
' flag, fixed filter strings and the last search text.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports soldaro.store

Partial Public Class frmContracts
  Inherits System.Windows.Forms.Form

  Private c_loading As Boolean = True
  ''' <summary>
  ''' Only index 2 holds a filter, matching entries whose contClosed is null.
  ''' </summary>
  Private ReadOnly c_filter() As String = {"", "", "[contClosed] is null", "", "", "", "", "", "", ""}
  Private c_lastsearch As String = ""

  Public Sub New()
    InitializeComponent()
  End Sub

  <System.Diagnostics.DebuggerNonUserCode()>
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso (components IsNot Nothing) Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

End Class
