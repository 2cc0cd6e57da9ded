' Gives the vendor returns journal a fixed ID and display name, and opens its window as an MDI
' child of the main POS window, keeping at most one instance open.
Imports soldaro.store.Types

Public Class WareIOJournalVendorReturns
    Inherits WareIOJournal

    Public Overrides ReadOnly Property ID As String
        Get
            Return "venkfs"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Возвраты поставщикам"
        End Get
    End Property

    Public Sub New(
    )

        MyBase.New()


    End Sub

    Public Overrides Sub OpenJournal()

        ' A closed form stays referenced but disposed, so only a live one is reactivated;
        ' otherwise a new one replaces it.
        If Not c_f Is Nothing AndAlso Not c_f.IsDisposed Then
            c_f.Activate()
            Exit Sub
        End If

        c_f = New frmWareJournalVendorReturns
        With c_f
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With

    End Sub

    Private c_f As frmWareJournalVendorReturns

End Class
