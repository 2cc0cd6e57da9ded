Imports soldaro.services
Imports soldaro.device


''' <summary>
''' Login dialog that produces a Session from either a typed login and password or credentials read
''' from a MIFARE card on an ACR reader. CreateThread is the entry point, and c_result holds a
''' session only after a successful login.
''' </summary>
Public Class frmNewThread
    Private WithEvents reader As soldaro.smartcards.SmartReader
    Private c_result As soldaro.services.Session


    ''' <summary>
    ''' Picks the first device whose name contains "ACR", ignoring case, and starts monitoring it.
    ''' If listing fails or nothing matches, reader stays Nothing and only typed login is possible.
    ''' </summary>
    Private Sub InitSmartCards()
        Try
            Dim Devs() As String

            Try
                Devs = soldaro.smartcards.SmartReader.ListDevices()
            Catch EX As Exception
                Exit Sub
            End Try

            Dim device As String = ""

            For Each dev As String In Devs
                If InStr(dev, "ACR", CompareMethod.Text) > 0 Then
                    device = dev
                    Exit For
                End If
            Next

            If device = "" Then
                Exit Sub
            End If

            reader = New soldaro.smartcards.SmartReader(device)
            reader.StartMonitoring()
        Catch ex As Exception
            ' A failure while creating or starting the reader leaves it Nothing, which
            ' CreateThread checks.
            reader = Nothing
        End Try
    End Sub


    Public Function CreateThread() As soldaro.services.Session
        InitSmartCards()

        ' Without a reader, the card status label is hidden, so the dialog offers only typed
        ' login.
        If reader Is Nothing Then
            lblState.Hide()
        End If

        ' Blocks until LoginInteractive sets DialogResult to OK and closes the form, or the user
        ' closes it with Escape. Any result other than OK returns Nothing.
        If ShowDialog(frmRoot) = DialogResult.OK Then
            Return c_result
        Else
            Return Nothing
        End If
    End Function

    Private Delegate Sub LogonStatusChangeCallback(ByVal txt As String)
    ''' <summary>
    ''' Card events may arrive off the UI thread, so the call re-enters itself through Invoke before
    ''' touching the label. DoEvents lets the new text paint before a blocking login starts.
    ''' </summary>
    Private Sub LogonStatusChange(ByVal txt As String)
        If InvokeRequired Then
            Dim x As New LogonStatusChangeCallback(AddressOf LogonStatusChange)
            Invoke(x, New Object() {txt})
        Else
            lblState.Text = txt
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Steps run in a fixed order: connect, start a transaction, load the key at 0, authenticate
    ''' block 4 with key A using that key, then read blocks 4 and 5 as login and password. Each
    ''' failure after the transaction starts ends it and disconnects before the status is shown.
    ''' </summary>
    Private Sub reader_CardInserted(ByVal reader As soldaro.smartcards.SmartReader, ByVal ata As Byte()) Handles reader.CardInserted
        Dim Card As New soldaro.smartcards.SmartCardMIFARE(reader)
        If Not Card.Connect Then
            LogonStatusChange("Предоставленная карта не может быть использована")
            Exit Sub
        End If

        Card.StartTransaction()
        If Not Card.LoadKey(0, "<MIFARE_KEY>") Then
            Card.EndTransaction()
            Card.Disconnect()
            LogonStatusChange("Предоставленная карта не может быть использована")
            Exit Sub
        End If

        If Not Card.Authentificate(4, soldaro.smartcards.SmartCardMIFARE.KEY_TYPE.KEY_A, 0) Then
            Card.EndTransaction()
            Card.Disconnect()
            LogonStatusChange("Предоставленная карта не может быть использована")
            Exit Sub
        End If

        Dim s_l As String = Card.ReadText(4)
        Dim s_p As String = Card.ReadText(5)

        Card.EndTransaction()
        Card.Disconnect()

        ' If either block reads empty, the card carries no usable credentials.
        If (s_l = "") Or (s_p = "") Then
            LogonStatusChange("Предоставленная карта не может быть использована")
            Exit Sub
        End If

        LogonStatusChange("Подождите, идет авториазация")
        LoginInteractive(s_l, s_p)
    End Sub

    Private Delegate Sub LoginInteractiveCallback(ByVal l As String, ByVal pass As String)
    ''' <summary>
    ''' Marshals itself onto the UI thread, like LogonStatusChange, so setting DialogResult and
    ''' closing happen on the form's own thread.
    ''' </summary>
    Private Sub LoginInteractive(ByVal l As String, ByVal pass As String)

        Dim SS As soldaro.services.Session


        If InvokeRequired Then
            Dim x As New LoginInteractiveCallback(AddressOf LoginInteractive)
            Invoke(x, New Object() {l, pass})
        Else
            SS = New soldaro.services.Session()

            ' Uses the IP of the first server in the "revision" FailProtector list. It falls back
            ' to a fixed host when the list is empty or that IP is Nothing.
            If SS.Login(If(New FailProtector("revision").Servers.FirstOrDefault()?.IP, "r720.inventoryhost.example"), l, pass, "de") Then
                c_result = SS

                ' These initialisers run before the dialog closes, so the caller receives a
                ' session that is already prepared.
                DevisionServices.DetectDevision(c_result)
                Barcodes.EAN_init(c_result)
                Place.Init(c_result)

                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                ' On failure the dialog stays open and shows the session's last exception message,
                ' so the user can retry.
                LogonStatusChange("Ошибка подключения: " & SS.LastException.Message)
            End If
        End If
    End Sub


    Private Sub frmNewThread_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops card monitoring whenever the form closes, including after a cancel, so reader
        ' events stop firing.
        If Not reader Is Nothing Then
            reader.StopMonitoring()
        End If
    End Sub

    Private Sub frmNewThread_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmNewThread_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles MyBase.PreviewKeyDown
        If e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub

    Private Sub reader_CardReplaced() Handles reader.CardReplaced
        LogonStatusChange("Положите свою карту на считыватель")
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPass.KeyPress
        ' Pressing Enter in the password box submits the typed credentials.
        If e.KeyChar = ChrW(13) Then
            LogonStatusChange("Подождите, идет авториазация")
            LoginInteractive(txtLogin.Text, txtPass.Text)
        End If
    End Sub

    Private Sub txtLogin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPass.KeyDown, txtLogin.KeyDown
        If e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub
End Class
