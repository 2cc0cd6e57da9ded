' Constructs the user control from its designer layout and, on disposal, releases the designer's
' component container before the base UserControl cleans up.
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTab
Imports Xceed.Grid.Editors
Imports System.ComponentModel
Imports Xceed.Grid
Imports soldaro.tasks.ext

Partial Public Class ctrlNaryadEntry
    Inherits System.Windows.Forms.UserControl

    Dim c_loading As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            ' Placed in Finally so the base control is still disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
