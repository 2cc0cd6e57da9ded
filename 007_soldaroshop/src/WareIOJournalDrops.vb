' Defines a journal section keyed "journal_drops" that opens its MDI child form on demand, keeping
' one form instance until that form is disposed.
Imports soldaro.pos

Public Class WareIOJournalDrops
    Inherits WareIOJournal


    Dim c_journal As frmWareIOJournalDrops


#Region "ПОДРАЗДЕЛ"


    Overrides ReadOnly Property ID As String
        Get
            Return "journal_drops"
        End Get
    End Property


    Overrides ReadOnly Property Name As String
        Get
            Return "Списания"
        End Get
    End Property


#End Region


#Region "JOURNAL"


    Public Overrides Sub OpenJournal()

        ' A disposed form cannot be shown again, so a fresh one replaces it.
        If Me.c_journal Is Nothing OrElse Me.c_journal.IsDisposed Then
            Me.c_journal = New frmWareIOJournalDrops
        End If

        With Me.c_journal
            .MdiParent = Program.PrimaryWindow
            .Show()
            .ShowJournal()
        End With

    End Sub


#End Region
End Class
