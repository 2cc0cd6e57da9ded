' Hosts revision-counting panels on a root tile-bar form, one Counter control per user session.
' The new-thread tile gets a session from frmNewThread, rejects it if a counter already uses the
' same login, and binds it to an open revision. It then adds the counter to the form and to
' c_counters, which DoLayout stacks vertically. The same list backs the Counters property and is
' closed item by item on exit. Primary screen height caps how many counters fit by hiding the
' new-thread tile.
Imports DevExpress.XtraEditors
Imports soldaro.services
Imports soldaro.smartcards
Imports taa.ui
Imports Xceed.Grid

Public Class frmRoot

    ''' <summary>
    ''' Holds every open counter in display order; DoLayout uses the index as the row position.
    ''' </summary>
    Dim c_counters As New List(Of Counter)

    Public Sub New()
        ' Runs before InitializeComponent so the key is set before the designer builds the form's
        ' controls.
        Licenser.LicenseKey = "<XCEED_LICENSE_KEY>"

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

    End Sub

    Private Sub btnExit_ItemClick(sender As Object, e As TileItemEventArgs) Handles btnExit.ItemClick
        For Each c As Counter In c_counters
            c.Close()
        Next

        Application.Exit()
    End Sub

    Private Sub btnSettings_ItemClick(sender As Object, e As TileItemEventArgs) Handles btnSettings.ItemClick
        Dim _frm As New frmSettings
        _frm.ShowDialog(Me)
    End Sub

    Public ReadOnly Property Counters() As List(Of Counter)
        Get
            Return c_counters
        End Get
    End Property

    Private Sub btnNewThread_ItemClick(sender As Object, e As TileItemEventArgs) Handles btnNewThread.ItemClick
        Dim _frm As New frmNewThread
        Dim _session = _frm.CreateThread
        If _session Is Nothing Then Exit Sub

        ' The rejected session is closed here, since no counter will own it.
        For Each cnt In c_counters
            If cnt.Session.CurrentLogin.Login = _session.CurrentLogin.Login Then
                _session.Close()
                _session = Nothing
                UI.Warning("Нельзя создавать несколько потоков подсчета ревизии для одного пользователя", Nothing)
                Exit Sub
            End If
        Next

        Dim _counter As New Counter
        _counter.Session = _session

        Dim _revisions = Revision.GetOpenRevisions(_session)
        ' With one open revision it is picked automatically; with several the user chooses, and
        ' cancelling closes the session.
        If _revisions.Count = 0 Then
            _session.Close()
            _counter = Nothing
            UI.Warning("Нет ниодной действующей ревизии.", Nothing)
            Exit Sub
        ElseIf _revisions.Count = 1 Then
            _counter.Revision = _revisions(0)
        ElseIf _revisions.Count > 1 Then
            Dim _selectRevisionFrom As New frmSelectRevision
            Dim _rev = _selectRevisionFrom.SelectRevision(_revisions)
            If Not _rev Is Nothing Then
                _counter.Revision = _rev
            Else
                _session.Close()
                _counter = Nothing
                Exit Sub
            End If
        End If


        _counter.LoadHistory()
        _counter.InitBarcode()

        Me.Controls.Add(_counter)
        c_counters.Add(_counter)
        DoLayout()

        ' Пролайотим счетчики в зависимости от разрешения экрана
        Dim maxCount = 1
        Dim screenHeight = Screen.PrimaryScreen.Bounds.Height

        If screenHeight >= 1000 Then
            maxCount = 3
        ElseIf screenHeight >= 768 Then
            maxCount = 2
        End If

        ' For example, at 900 pixels tall maxCount is 2, so the tile hides once two counters
        ' exist.
        Me.btnNewThread.Visible = c_counters.Count < maxCount
    End Sub

    Private Sub DoLayout()
        ' распределяем счетчики по длине формы после добавления или удаления нового счетчика.
        Dim h = Me.Height - TileBar1.Height
        ' The only caller runs after an Add, so Count is at least 1. For example, 900 for two
        ' counters gives rows of 450, each panel 434 high.
        Dim rowHeight = CInt(h / c_counters.Count)

        For i = 0 To c_counters.Count - 1
            Dim cnt = c_counters(i)
            With cnt
                .Left = 16
                .Width = Me.Width - 32
                .Height = rowHeight - 16
                .Top = TileBar1.Height + TileBar1.Top
                .Top += i * rowHeight
            End With
        Next
    End Sub

#Region "Counter"
    Private Sub Counter_1_Load(sender As Object, e As EventArgs)

    End Sub
#End Region

    Private Sub tmrTime_Tick(sender As Object, e As EventArgs) Handles tmrTime.Tick
        ' Now is converted implicitly to text on each tick.
        lblTime.Text = Now

    End Sub
End Class
