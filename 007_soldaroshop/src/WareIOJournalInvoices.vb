' Plugs the incoming-stock journal into WareIOJournal: it supplies a fixed ID, captions, a small
' quick-access icon, and an opener that shows one reused MDI child form.
Imports soldaro.pos
Public Class WareIOJournalInvoices
    Inherits WareIOJournal
    Public Overrides ReadOnly Property ID() As String
        Get
            Return "ware_invoices"
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Поступления"
        End Get
    End Property

    Public Overrides ReadOnly Property Description() As String
        Get
            Return "Журнал поступлений на склад"
        End Get
    End Property

    Private c_frm As frmWareIOInvoices
    Public Overrides Sub OpenJournal()
        ' A closed form is disposed, so it is recreated in that case; otherwise the same window is
        ' reused and only shown and brought to the front.
        If (c_frm Is Nothing) OrElse (c_frm.IsDisposed) Then
            c_frm = New frmWareIOInvoices
            ' Only a newly created form is attached as an MDI child of Program.PrimaryWindow.
            c_frm.MdiParent = Program.PrimaryWindow
        End If
        With c_frm
            .Show()
            .Activate()
        End With
    End Sub

    Public Overrides ReadOnly Property QuickAccess() As WareIOJournal.QuickAccessMode
        Get
            Return QuickAccessMode.Small
        End Get
    End Property

    Public Overrides ReadOnly Property SmallImage() As System.Drawing.Image
        Get
            Return My.Resources.box_down
        End Get
    End Property
End Class
