''' <summary>
''' Supplies a general journal of stock documents as a WareIOJournal entry with fixed ID, texts,
''' icon and large quick-access mode, and opens it as one MDI child form kept and reused until it is
''' disposed.
''' </summary>
Public Class WareIOJournalFull
    Inherits WareIOJournal

    ''' <summary>
    ''' Nothing until the first OpenJournal call; afterwards reused by each later call.
    ''' </summary>
    Private c_journal As frmWareIOJournalFull

    Public Overrides ReadOnly Property ID As String
        Get
            Return "wio_full"
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Общий журнал"
        End Get
    End Property
    Public Overrides ReadOnly Property Description As String
        Get
            Return "Общий журнал складских документов"
        End Get
    End Property
    Public Overrides ReadOnly Property LargeImage As Image
        Get
            Return My.Resources.cog_go
        End Get
    End Property

    Public Overrides ReadOnly Property QuickAccess As WareIOJournal.QuickAccessMode
        Get
            Return QuickAccessMode.Large
        End Get
    End Property

    Public Overrides Sub OpenJournal()
        ' A closed form is disposed and cannot be shown again, so a new one is created.
        If c_journal Is Nothing OrElse c_journal.IsDisposed Then
            c_journal = New frmWareIOJournalFull
            With c_journal
                .MdiParent = pos.Program.PrimaryWindow
                .Show()
            End With
        End If

        ' Runs for both a new and an existing form.
        c_journal.ShowJournal()
    End Sub
End Class
