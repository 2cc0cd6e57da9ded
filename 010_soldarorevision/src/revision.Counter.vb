' Counts items for one revision in a grid, fed by a barcode scanner and by edits the operator
' makes in the grid. Setting Session loads the current Manager, and that user's settings must
' exist before InitBarcode runs. InitBarcode reconnects the scanner saved for this revision. Each
' scan goes through c_bc_Barcode, which decodes it and either changes CurrentPlace or calls
' AddByCode. AddByCode runs revision_add and writes the returned record into the grid, reusing the
' last row when it is the same record. Grid edits, comment changes and place moves are written
' straight back to RevisionCount rows by their recID, which each row keeps in its Tag.
Imports System.Math
Imports soldaro.barcodeclient.BarcodeClient
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports soldaro.barcodeclient

Public Class Counter
    Private c_revision As Revision
    Private c_session As soldaro.services.Session
    Private c_user As Manager
    Private c_place As Place = Nothing
    ''' <summary>
    ''' Scanner client whose Barcode, Connected, ConnectionLost, DeviceActivated and ScannerOnOff
    ''' events drive most of this control. Counter_Load sets Invoker to this control again.
    ''' </summary>
    Private WithEvents c_bc As New barcodeclient.BarcodeClient With {.Invoker = Me}

    Private c_insertqueue As New Queue

    ''' <summary>
    ''' The place that later scans are booked to. AddByCode and the context-menu move both refuse to
    ''' act while it is Nothing.
    ''' </summary>
    Public Property CurrentPlace As Place
        Get
            Return c_place
        End Get
        Set(value As Place)
            ' A Nothing place counts as ID 0 on both sides. The replace sound plays only when the
            ' ID really changes, so rescanning the same place is silent. The search button is
            ' enabled only for an ID above 0.
            Dim p0 As Integer = 0
            If c_place IsNot Nothing Then p0 = c_place.ID
            Dim p1 As Integer = 0
            If value IsNot Nothing Then p1 = value.ID
            If p1 <> p0 Then
                My.Computer.Audio.Play(My.Resources.replace, AudioPlayMode.Background)
            End If
            c_place = value
            Me.btnSearchByCode.Enabled = p1 > 0
        End Set
    End Property


    Public Property Session As soldaro.services.Session
        Get
            Return c_session
        End Get
        Set(value As soldaro.services.Session)
            c_session = value
            ' Assigning a non-Nothing session loads the user through InitThread. InitBarcode and
            ' SetBarcode rely on c_user, so this must happen before either of them.
            If c_session IsNot Nothing Then InitThread()
        End Set
    End Property

    Public Property Revision As Revision
        Get
            Return c_revision
        End Get
        Set(value As Revision)
            c_revision = value
        End Set
    End Property

    Public Sub Close()
        ' Both c_session and c_bc are left as Nothing, so no other member that uses them may run
        ' after Close.
        c_session.Close()
        c_session = Nothing

        c_bc.Disconnect()
        c_bc = Nothing

        System.GC.Collect()
        System.GC.WaitForPendingFinalizers()
    End Sub

    Private Sub SetUser()
        c_user = New Manager(c_session.CurrentLogin.Login, c_session)
        lblUserName.Text = c_user.Name
    End Sub

    ''' <summary>
    ''' Saves the chosen port settings as Base64 XML under data/revision/barcode in the user's
    ''' settings, tagged with the revision ID, and then stores them through the session. It relies
    ''' on InitBarcode having already created those XML nodes.
    ''' </summary>
    Private Sub SetBarcode(dev As soldaro.barcodeclient.PublicData.PortSettings)
        With c_user
            .Ex("data")("revision")("barcode").SetAttribute("revisionid", c_revision.ID)
            .Ex("data")("revision")("barcode").InnerText = dev.GetXMLBase64()
            .Save(c_session)
        End With
    End Sub

    ''' <summary>
    ''' Fills the grid with every counted record of the revision, in the order shown by the reader.
    ''' The row Tag holds recID and the itmCode Tag holds reiID, which the edit and history handlers
    ''' read back.
    ''' </summary>
    Public Sub LoadHistory()
        Dim r As soldaro.services.SessionReader
        r = c_session.ExecuteReader("exec shop_RevisionHistory3 " & c_revision.ID, False, Nothing)
        While r.Read
            Dim xr As Xceed.Grid.DataRow = grdFlow.DataRows.AddNew()
            xr.Tag = r("recID")
            With xr.Cells("itmCode")
                .Tag = r("reiID")
                .Value = r("reiCode")
            End With
            xr.Cells("itmAdd").Value = r("recCount")
            xr.Cells("itmName").Value = r("reiName")
            xr.Cells("itmArt").Value = r("reiArt")
            xr.Cells("itmPrice").Value = r("reiPrice")
            xr.Cells("itmComment").Value = r("recComment")

            Dim placeID As Integer = r("recPlaceID")
            If placeID > 0 AndAlso Place.Places.Contains(placeID) Then
                Dim pl As Place = Place.Places(placeID)
                xr.Cells("itmPlace").Value = pl.PlacePath
            End If

            Dim count As Double = r("counted") ' Будет по разным размещениям или нет ???

            ' Before is the amount counted outside this record, shown only when it is positive.
            ' For example, counted 12 and recCount 5 gives 7, while counted 5 and recCount 5
            ' leaves the cell empty.
            If count - r("recCount") > 0 Then
                Dim before As Double = Math.Round(count - r("recCount"), 2, MidpointRounding.AwayFromZero)
                xr.Cells("itmBefore").Value = before
            End If

            ' The Result Tag keeps the expected quantity reiCount so EditHistory can recompute the
            ' cell. The value is counted minus expected, rounded to 2 places: counted 12 and
            ' reiCount 10 gives 2.
            With xr.Cells("itmResult")
                .Tag = r("reiCount")
                Dim rr As Double = Math.Round(count - r("reiCount"), 2, MidpointRounding.AwayFromZero)
                .Value = rr
            End With
            xr.EndEdit()
            xr.BringIntoView()
        End While
        r.Close()
    End Sub

    ''' <summary>
    ''' Holding Ctrl while this runs skips auto-connect. Otherwise the missing revision and barcode
    ''' nodes are created, and the saved device is connected only when its revisionid attribute
    ''' equals the current revision ID, so a scanner saved for another revision is not reused.
    ''' </summary>
    Public Sub InitBarcode()
        If My.Computer.Keyboard.CtrlKeyDown Then Exit Sub

        ' настройка автоподключения
        If c_user.Ex("data")("revision") Is Nothing Then c_user.Ex("data").AppendChild(c_user.Ex.CreateElement("revision"))
        If c_user.Ex("data")("revision")("barcode") Is Nothing Then c_user.Ex("data")("revision").AppendChild(c_user.Ex.CreateElement("barcode"))
        If c_user.Ex("data")("revision")("barcode").GetAttribute("revisionid") <> "" AndAlso c_user.Ex("data")("revision")("barcode").GetAttribute("revisionid") = c_revision.ID Then
            If c_user.Ex("data")("revision")("barcode").InnerText <> "" Then
                Dim dev = New soldaro.barcodeclient.PublicData.PortSettings(c_user.Ex("data")("revision")("barcode").InnerText)
                If dev IsNot Nothing Then
                    c_bc.Connect(dev)
                End If
            End If
        End If
    End Sub

    Private Sub InitThread()
        SetUser()
    End Sub

    ''' <summary>
    ''' A left click opens device selection. The settings are saved for this revision only after
    ''' Connect succeeds, so a failed device is not reconnected next time.
    ''' </summary>
    Private Sub lnkScanner_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkScanner.LinkClicked
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim dev = TCPClient.SelectDevice
            If dev IsNot Nothing Then
                If c_bc.Connect(dev) Then
                    SetBarcode(dev)
                End If
            End If
        End If
    End Sub

    Private Sub Counter_Load(sender As Object, e As EventArgs) Handles Me.Load
        c_bc.Invoker = Me
    End Sub

    ''' <summary>
    ''' Books count units of the element with this code to the current place through revision_add,
    ''' then shows the returned record. Without a place, nothing is sent and the scanner is switched
    ''' off until the operator turns it back on.
    ''' </summary>
    Public Sub AddByCode(code As Integer, count As Double)
        If c_place Is Nothing Then
            lblLastBK.Text = "Нет размещения"
            c_bc.ScannerOff()
            Exit Sub
        End If

        Dim sb = New soldaro.services.SQL.classSQLCollection
        With sb
            .Add("revision", Me.Revision.ID)
            .Add("code", code)
            .Add("count", count)
            If c_place IsNot Nothing Then .Add("place", c_place.ID) Else .Add("place", 0)
        End With
        Dim r = Session.ExecuteReader("exec revision_add " & sb.GetSPParameters, False, Nothing)
        ' A session error shows the warning panel and ends the call, so no sound plays and the
        ' grid is left unchanged.
        If Session.LastException IsNot Nothing Then
            ThreadWarning = True
            lblLastBK.Text = "Ошибка сети!"
            Exit Sub
        End If

        My.Computer.Audio.Play(My.Resources.start, AudioPlayMode.Background)
        If r.Read Then
            Dim id0 As Integer = 0

            ' Только если посчитали тот же эл. документа (в центр. части интерфейса)
            If (grdFlow.DataRows.Count > 0) Then
                id0 = grdFlow.DataRows((grdFlow.DataRows.Count - 1)).Tag
            End If

            Dim xr As Xceed.Grid.DataRow
            ' When the server returns the same recID as the last grid row, for example after a
            ' repeated scan of one item, that row is overwritten instead of a duplicate being
            ' added.
            If id0 = r("recID") Then
                ' исправление последнего
                xr = grdFlow.DataRows((grdFlow.DataRows.Count - 1))
            Else
                ' новая строка
                xr = grdFlow.DataRows.AddNew()
            End If

            With xr
                .Tag = r("recID")
                With .Cells("itmCode")
                    .Tag = r("reiID")
                    .Value = r("reiCode")
                End With
                .Cells("itmAdd").Value = r("recCount")
                .Cells("itmName").Value = r("reiName")
                .Cells("itmArt").Value = r("reiArt")
                .Cells("itmPrice").Value = r("reiPrice")

                Dim placeID As Integer = r("recPlaceID")

                If placeID > 0 AndAlso Place.Places.Contains(placeID) Then
                    Dim pl As Place = Place.Places(placeID)
                    .Cells("itmPlace").Value = pl.PlacePath
                End If

                Dim count1 As Double = r("counted") ' Будет по разным размещениям или нет ???
                If count1 - r("recCount") > 0 Then
                    Dim before As Double = Math.Round(count1 - r("recCount"), 2, MidpointRounding.AwayFromZero)
                    .Cells("itmBefore").Value = before
                End If

                With .Cells("itmResult")
                    .Tag = r("reiCount")
                    Dim rr As Double = Math.Round(count1 - r("reiCount"), 2, MidpointRounding.AwayFromZero)
                    .Value = rr
                    ' A positive result, meaning more has been counted than expected, also plays
                    ' the vosk sound.
                    If .Value > 0 Then
                        My.Computer.Audio.Play(My.Resources.vosk, Microsoft.VisualBasic.AudioPlayMode.Background)
                    End If
                End With
                .EndEdit()
                .BringIntoView()
            End With
            ' Only the affected row stays selected, so the context-menu move acts on it by
            ' default.
            grdFlow.SelectedRows.Clear()
            grdFlow.SelectedRows.Add(xr)
        End If
        r.Close()
    End Sub

    Public Event FilterBarcode(code As String, ByRef handled As Boolean)
    ''' <summary>
    ''' Subscribers to FilterBarcode may claim a scan first by setting handled. Otherwise the
    ''' branches are tried in order: EAN, D label, NT price tag, WH place, then any 5-character
    ''' short code. A 5-character code that starts with D, NT or WH therefore takes the prefix
    ''' branch.
    ''' </summary>
    Private Sub c_bc_Barcode(ByVal DeviceID As String, ByVal Code As String) Handles c_bc.Barcode

        Dim handled As Boolean = False
        RaiseEvent FilterBarcode(Code, handled)
        If handled Then
            Exit Sub
        End If

        Code = Code.Replace(vbCr, "")

        Dim playSound As Boolean = False
        If Barcodes.EAN_Check(Code) Then
            Dim c = Barcodes.EAN_Get(Code)
            If c > 0 Then
                lblLastBK.Text = "EAN, " & c
                AddByCode(c, 1)
            Else
                lblLastBK.Text = "Неизв. EAN, " & Code
                playSound = True
            End If
        ElseIf Code.StartsWith("D") Then
            ' Everything after the D is parsed as the element code, so D123 gives 123.
            Dim c As Integer = Mid(Code, 2)
            lblLastBK.Text = "Этикетка, " & c
            AddByCode(c, 1)
        ElseIf Code.StartsWith("NT") Then
            ' The element code is taken from characters 3 to 8, so NT000123 gives 123.
            Dim c As Integer = Mid(Code, 3, 6)
            Dim p As Integer = Mid(Code, 10)
            lblLastBK.Text = "Ценник, " & c
            AddByCode(c, 1)
        ElseIf Code.StartsWith("WH") Then
            ' размещение
            Dim c As Integer = Mid(Code, 3)
            If Place.Places.Contains(c) Then
                ' размещение найдено
                Dim pl As Place = Place.Places(c)

                ' A revision with Devision 0 accepts places of its own warehouse. Any other
                ' revision accepts only places of the same Devision.
                If c_revision.Devision = 0 Then
                    If pl.Warehouse <> c_revision.Warehouse Then
                        lblLastBK.Text = "Размещение другого подразделения"
                        playSound = True
                    End If
                Else
                    If pl.Devision <> c_revision.Devision Then
                        lblLastBK.Text = "Размещение другого отдела"
                        playSound = True
                    End If
                End If

                If Not playSound Then
                    Dim pr As Place = Place.Places(pl.Parent)
                    lblLastBK.Text = "Смена размещения (" & c & ")"
                    ' название меняется
                    lnkPosition.Text = pr.Title.PadLeft(3, "0") & "-" & pl.Title.PadLeft(2, "0")
                    CurrentPlace = pl
                End If
            Else
                Me.lblLastBK.Text = "Размещение не найдено"
                playSound = True
            End If
        ElseIf Code.Length = 5 Then
            ' The short code is decoded and its last character dropped before parsing. Any failure
            ' plays the warning sound and shows the code.
            Try
                Dim c = Code.TrimStart("-")
                Dim full = soldaro.services.ShortURL.Decode(c, True)
                full = Long.Parse(Mid(full, 1, full.ToString.Length - 1))
                AddByCode(full, 1)
            Catch ex As Exception
                playSound = True
                lblLastBK.Text = Code
            End Try
        Else
            playSound = True
            lblLastBK.Text = Code
        End If

        ' воспроизведение сигнала
        If playSound Then
            My.Computer.Audio.Play(My.Resources.vosk, AudioPlayMode.Background)
            ThreadWarning = True
            c_bc.ScannerOff()
        End If

    End Sub

    Private Sub c_bc_Connected() Handles c_bc.Connected
        lnkScanner.Text = "Подключен"
        Me.errScanner.Clear()
        ' The scanner is switched on right after each connection, so it is ready without operator
        ' action.
        c_bc.ScannerOn()
    End Sub

    ''' <summary>
    ''' Has no field of its own; the state is simply whether pnlWarning is visible.
    ''' </summary>
    Public Property ThreadWarning As Boolean
        Get
            Return pnlWarning.Visible
        End Get
        Set(value As Boolean)
            pnlWarning.Visible = value
        End Set
    End Property

    Private Sub c_bc_ConnectionLost() Handles c_bc.ConnectionLost
        lnkScanner.Text = "Не подключен"
    End Sub

    Private Sub c_bc_DeviceActivated(ByVal DeviceID As String) Handles c_bc.DeviceActivated
        lblLastBK.Text = "Сканер активен"
    End Sub

    Private Sub c_bc_ScannerOnOff(ByVal DeviceID As String, ByVal Mode As Boolean) Handles c_bc.ScannerOnOff
        ' While the scanner is off, the turn-on link and the warning panel are shown, and both are
        ' hidden when it comes back on.
        lnkTurnOn.Visible = Not Mode
        ThreadWarning = Not Mode
    End Sub

    Private Sub lnkTurnOn_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTurnOn.LinkClicked
        c_bc.ScannerOn()
    End Sub

    Private Sub btnSearchByCode_Click(sender As System.Object, e As System.EventArgs) Handles btnSearchByCode.Click
        If c_place Is Nothing Then
            taa.ui.UI.Alert("Укажите размещение", Nothing)
            Exit Sub
        End If

        ' The scanner stays off while the manual search runs, so scans cannot book items at the
        ' same time, and it is switched back on afterwards.
        c_bc.ScannerOff()

        Dim f As New frmManualSearch
        f.DoSearch(Me)

        c_bc.ScannerOn()
    End Sub

    Private Sub ShowHistory(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        Dim f As New frmElementHistory
        ' Opens the history for the element whose reiID was stored in the row's itmCode Tag.
        f.ShowHistory(Me, sender.ParentRow.Cells("itmCode").Tag)
    End Sub

    ''' <summary>
    ''' Runs when the operator leaves the count cell. The new count is written to the row's recID,
    ''' and on success the result is recomputed as before + count − expected: before 7, new count 4
    ''' and expected 10 give 1.
    ''' </summary>
    Private Sub EditHistory(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column15.EditLeft
        Dim id As Integer = sender.ParentRow.Tag

        Dim sb = New soldaro.services.SQL.classSQLCollection
        Dim v As Double = sender.Value
        If v = Nothing Then v = 0
        sb.Add("[recCount]", v, False)
        Session.Execute("update [dbo].[RevisionCount] " & sb.UpdateData() & " where [recID] = " & id, False, Nothing)
        If Session.LastException IsNot Nothing Then
            taa.ui.UI.Error("Ошибка при правке значения", Nothing)
            Exit Sub
        End If

        With sender.ParentRow.Cells("itmResult")
            .Value = CDbl(.ParentRow.Cells("itmBefore").Value + v - .Tag)
        End With
    End Sub

    ''' <summary>
    ''' Writes the edited comment to the row's recID, storing an empty text when the cell is blank.
    ''' </summary>
    Private Sub EditComment(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column18.EditLeft
        Dim id As Integer = sender.ParentRow.Tag

        Dim sb = New soldaro.services.SQL.classSQLCollection
        Dim v As String = sender.Value
        If v = Nothing Then v = ""
        sb.Add("[recComment]", v, False)
        Session.Execute("update [dbo].[RevisionCount] " & sb.UpdateData() & " where [recID] = " & id, False, Nothing)
        If Session.LastException IsNot Nothing Then
            taa.ui.UI.Error("Ошибка при правке значения", Nothing)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Colours the result: zero is lime (matches expected), above zero is sky blue (surplus) and
    ''' below zero is dark orange (shortfall).
    ''' </summary>
    Private Sub ColorChange(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column16.ValueChanged
        If sender.Value = 0 Then
            sender.ForeColor = Color.Lime
        ElseIf sender.Value > 0 Then
            sender.ForeColor = Color.LightSkyBlue
        ElseIf sender.Value < 0 Then
            sender.ForeColor = Color.DarkOrange
        Else
            sender.ResetForeColor()
        End If
    End Sub


    ''' <summary>
    ''' Shows the item menu at the cell's left edge, just below the row. Cursor (500,300), click
    ''' offset (40,8) and row height 20 give (460,312). The cell is kept in the menu Tag for
    ''' btnLabel.
    ''' </summary>
    Private Sub Context(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column12.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim p = Windows.Forms.Cursor.Position
            p.X -= e.X
            p.Y = p.Y - (e.Y - sender.ParentRow.Height)
            With ctxItem
                .Tag = sender
                .Show(p)
            End With
        End If
    End Sub


    Private Sub btnLabel_Click(sender As Object, e As EventArgs) Handles btnLabel.Click
        ' The row comes from the cell stored in the menu Tag by Context, not from the grid
        ' selection.
        Dim xr As Xceed.Grid.DataRow = ctxItem.Tag.ParentRow
        Printing.PrintLabel(xr.Cells("itmCode").Value, xr.Cells("itmName").Value, c_session.CurrentLogin.Login, 1)
    End Sub

    Private Sub btnMoveCurrentPlace_Click(sender As Object, e As EventArgs) Handles btnMoveCurrentPlace.Click
        If c_place Is Nothing Then Exit Sub

        ' Builds a comma list of the selected recIDs, so rows tagged 4 and 9 give "4,9". With
        ' nothing selected, no update is sent.
        Dim f As String = ""
        Dim c As String = c_place.PlacePath
        For Each xr As Xceed.Grid.DataRow In grdFlow.SelectedRows
            ' All selected records are moved in one statement, then the grid cells change.
            f &= (If(f = "", "", ",")) & xr.Tag
        Next
        If f = "" Then Exit Sub
        Session.Execute("update [dbo].[RevisionCount] set [recPlaceID] = " & c_place.ID & " where recID in (" & f & ")", False, Nothing)
        If Session.LastException IsNot Nothing Then
            taa.ui.UI.Error("Ошибка при правке значения", Nothing)
            Exit Sub
        End If
        ' Grid cells show the new place path only after the update succeeded.
        For Each xr As Xceed.Grid.DataRow In grdFlow.SelectedRows
            xr.Cells("itmPlace").Value = c
        Next
    End Sub

    Private Sub AddColor_ValueChanged(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column15.ValueChanged
    End Sub

    ''' <summary>
    ''' Moving to the current place is offered only while a place is set.
    ''' </summary>
    Private Sub ctxItem_Opening(sender As Object, e As CancelEventArgs) Handles ctxItem.Opening
        btnMoveCurrentPlace.Enabled = c_place IsNot Nothing
    End Sub
End Class
