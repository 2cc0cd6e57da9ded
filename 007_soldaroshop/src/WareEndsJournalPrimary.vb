' Journal variant with ID 0 that opens its summary form as a child of the primary window.
Imports soldaro.store
Imports soldaro.pos

Public Class WareEndsJournalPrimary
    Inherits WareEndsJournal

    Private c_form As frmWareEndsPrimary

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 0
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Сводка по отделам"
        End Get
    End Property

    Public Sub New()

    End Sub

    Public Overrides Sub Open()
        ' Closed forms are disposed, so one is recreated; otherwise the existing window is reused
        ' and brought forward.
        If c_form Is Nothing OrElse c_form.IsDisposed Then
            c_form = New frmWareEndsPrimary
            c_form.MdiParent = soldaro.pos.Program.PrimaryWindow
        End If
        c_form.Show()
        c_form.Activate()
    End Sub
End Class
