' Registers the movings journal as a WareIOJournal entry with a fixed id, caption, small icon and
' small quick-access mode, and opens its window on request. OpenJournal checks the wh_movingslevel
' right, then reuses one frmWareIOMovings instance as an MDI child of the primary window.
Imports soldaro.pos
Imports lordetra.ui

Public Class WareIOJournalMovings
    Inherits WareIOJournal

    ''' <summary>
    ''' Kept between calls, so a second open brings the same window forward instead of creating
    ''' another.
    ''' </summary>
    Private c_journal As frmWareIOMovings


    Public Overrides ReadOnly Property ID() As String
        Get
            Return "ware_movings"
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Журнал перемещений"
        End Get
    End Property

    Public Overrides ReadOnly Property SmallImage() As System.Drawing.Image
        Get
            Return My.Resources.table_refresh_16
        End Get
    End Property

    Public Overrides ReadOnly Property QuickAccess() As QuickAccessMode
        Get
            Return QuickAccessMode.Small
        End Get
    End Property

    Public Overrides Sub OpenJournal()
        ' A right value of "no" shows a warning and stops; any other value lets the journal open.
        If Rights.GetRight("wh_movingslevel") = "no" Then
            UI.Warning("Нет доступа", Nothing)
            Exit Sub
        End If

        ' A closed form is disposed, so a new one is created in that case.
        If c_journal Is Nothing OrElse c_journal.IsDisposed Then
            c_journal = New frmWareIOMovings
            c_journal.MdiParent = soldaro.pos.Program.PrimaryWindow
        End If

        c_journal.Show()
        c_journal.Activate()
    End Sub
End Class
