Imports soldaro.smartcards

''' <summary>
''' Modal dialog that checks a login and password against the server and, only if that check passes,
''' writes them onto the card passed to Activator. It closes itself when the reader reports a card
''' replacement.
''' </summary>
Public Class frmSmartCardActivator

    Private c_card As SmartCard
    Private WithEvents c_reader As SmartReader
    ''' <summary>
    ''' These are the card's ATR bytes. For SLE4442 cards, their hex text is used as the key
    ''' material for Protect.Crypt.
    ''' </summary>
    Private c_atr() As Byte

    ''' <summary>
    ''' The card, reader and ATR are stored before ShowDialog because the OK and CardReplaced
    ''' handlers read them while the dialog is open. Assigning c_reader also hooks its CardReplaced
    ''' event.
    ''' </summary>
    Public Sub Activator(ByVal c As SmartCard, ByVal r As SmartReader, ByVal atr() As Byte, ByVal own As Form)
        Me.c_card = c
        Me.c_reader = r
        Me.c_atr = atr
        Me.ShowDialog(own)
    End Sub

    ''' <summary>
    ''' Opacity rises by 0.1 per tick until it reaches 1. In a terminal-server session it jumps
    ''' straight to full opacity instead.
    ''' </summary>
    Private Sub tmrShow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrShow.Tick
        If SystemInformation.TerminalServerSession Then
            tmrShow.Stop()
            Me.Opacity = 1
        Else
            If Me.Opacity < 1 Then
                Me.Opacity += 0.1
            Else
                tmrShow.Stop()
            End If
        End If
    End Sub

    Private Sub frmSmartCardActivator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        tmrShow.Start()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCancel.LinkClicked
        Me.Close()
    End Sub

    Private Sub lnkOK_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkOK.LinkClicked
        ' A login under 2 characters or a password under 3 is rejected before any server call.
        If txtLogin.Text.Length < 2 Then
            lordetra.ui.UI.Warning("Не указан логин", Nothing)
            Exit Sub
        End If
        If txtPass.Text.Length < 3 Then
            lordetra.ui.UI.Warning("Слишком короткий пароль", Nothing)
            Exit Sub
        End If
        Dim _session As New soldaro.services.Session()
        ' Nothing is written to the card unless the server login succeeds.
        If Not _session.Login(Program.DefaultServer, txtLogin.Text, txtPass.Text, "de") Then
            lordetra.ui.UI.Warning("Введена не верная пара логин-пароль. Активация карты отменена.", Nothing)
            Exit Sub
        End If
        ' Any other card type falls through with no write and no message, and the dialog stays
        ' open.
        If TypeOf c_card Is SmartCardMIFARE Then
            With CType(c_card, SmartCardMIFARE)
                ' The login goes to block 4, then the password to block 5, then key A of sector 1
                ' is set. Each step runs only if the one before it succeeded, so a later failure
                ' leaves the earlier blocks written.
                If .WriteBinary(4, System.Text.Encoding.Default.GetBytes(txtLogin.Text)) Then
                    If .WriteBinary(5, System.Text.Encoding.Default.GetBytes(txtPass.Text)) Then
                        If Not .SetKeyA(1, System.Text.Encoding.Default.GetBytes("141AF8")) Then
                            lordetra.ui.UI.Error("Ошибка при записи ключа", Nothing)
                        Else
                            lordetra.ui.UI.Alert("Карта активирована. Удалите карту со считывателя.", Nothing)
                            Me.Close()
                        End If
                    Else
                        lordetra.ui.UI.Warning("Не удалось записать сектор 1", Nothing)
                    End If
                Else
                    lordetra.ui.UI.Warning("Не удалось записать сектор 2", Nothing)
                End If
            End With
        ElseIf TypeOf c_card Is SmartCardSLE4442 Then
            With CType(c_card, SmartCardSLE4442)
                ' The PIN must be accepted before Write is allowed.
                If .PIN(New Byte() {&HFF, &HFF, &HFF}) Then
                    Dim _str As String = ""
                    ' Hex gives no leading zero, so ATR bytes &H3B,&H04 produce "3B4", not "3B04".
                    For Each bt As Byte In c_atr
                        _str &= Hex(bt)
                    Next
                    ' The encrypted "login:password" is padded with spaces to at least 50
                    ' characters, not truncated, and written from address 100.
                    Dim _bytes() As Byte = System.Text.Encoding.Default.GetBytes(soldaro.services.Protect.Crypt(txtLogin.Text & ":" & txtPass.Text, _str, _str).PadRight(50, " "))
                    If .Write(100, _bytes) Then
                        lordetra.ui.UI.Alert("Карта активирована. Удалите карту со считывателя.", Nothing)
                        Me.Close()
                    Else
                        lordetra.ui.UI.Warning("Не удалось записать данные", Nothing)
                    End If
                Else
                    lordetra.ui.UI.Alert("Не удалось авторизовать смарт-карту, возможно исчерпано количество попыток ввода PIN", Nothing)
                End If
            End With
        End If
    End Sub


    Private Delegate Sub CloseFormCallback()

    ''' <summary>
    ''' The reader event may arrive off the UI thread, so Close is re-invoked on the form's own
    ''' thread.
    ''' </summary>
    Private Sub CloseForm()
        If Me.InvokeRequired Then
            Dim _callback As New CloseFormCallback(AddressOf CloseForm)
            Me.Invoke(_callback)
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Swapping the card ends the activation without writing anything.
    ''' </summary>
    Private Sub c_reader_CardReplaced() Handles c_reader.CardReplaced
        CloseForm()
    End Sub

End Class
