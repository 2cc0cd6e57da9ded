''' <summary>
''' Supplies the customer-returns journal's fixed ID and display name, and opens its window as a
''' child of the primary window, reusing one instance across calls.
''' </summary>
Public Class WareIOJournalClientReturns
    Inherits WareIOJournal

    Public Overrides ReadOnly Property ID As String
        Get
            Return "clientreturns"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            return "Возвраты покупателей"
        End Get
    End Property

    Private f As frmWareIOJournalClientReturns
    Public Overrides Sub OpenJournal()
        ' A closed form is disposed, so a new one is built only when none exists yet or the last
        ' was closed. Otherwise the existing window is brought to the front.
        If f Is Nothing OrElse f.IsDisposed Then
            f = New frmWareIOJournalClientReturns
            With f
                .MdiParent = soldaro.pos.Program.PrimaryWindow
            End With
        End If
        With f
            .Show
            .Activate
        End With
    End Sub

End Class
