' Dialog that shows barcode client activity: the configured device and host, the client assembly's
' full name, and a history list with the newest entries on top. ShowLog subscribes to live history
' events, fills the list from the supplied collection, then blocks in ShowDialog and unsubscribes
' once the dialog closes. Links let the user pick another device or inject a test string as an
' emulated barcode.
Imports soldaro.barcodeclient


Public Class frmBarcodeLog

    Private Delegate Sub HistoryInsertCallback(ByVal hi As GlobalBarcode.HistoryItem)
    Private Sub HistoryInsert(ByVal hi As GlobalBarcode.HistoryItem)
        ' History events may arrive on another thread, so the call is re-run through Invoke and
        ' the ListView is touched only on the form's thread.
        If (Me.InvokeRequired) Then
            Dim d As New HistoryInsertCallback(AddressOf HistoryInsert)
            Me.Invoke(d, New Object() {hi})
        Else
            ' Index 0 puts each new entry above older ones.
            Dim x As ListViewItem = lstItems.Items.Insert(0, hi.d)
            x.SubItems.Add(hi.memo)
            x = Nothing
        End If
    End Sub
    Private Sub LoadVersion(ByVal b As TCPClient)
        Label8.Text = b.GetType().Assembly.FullName
    End Sub

    Public Sub ShowLog(ByVal b As TCPClient, ByVal log As Collection)
        ' Subscribing before loading the backlog lets entries raised while the dialog is open
        ' appear live.
        AddHandler GlobalBarcode.OnBarcodeHistory, AddressOf HistoryInsert


        Dim DefaultSettings As PublicData.PortSettings = PublicData.GetDefaultDevice
        If Not DefaultSettings Is Nothing Then
            Label4.Text = DefaultSettings.DeviceID & ", " & DefaultSettings.SubDevice
            Label6.Text = DefaultSettings.Host
        End If

        LoadVersion(b)


        For Each hi As GlobalBarcode.HistoryItem In log
            HistoryInsert(hi)
        Next
        ShowDialog()
        ' Reached only after the modal dialog closes; without it the closed form would keep
        ' receiving history events.
        RemoveHandler GlobalBarcode.OnBarcodeHistory, AddressOf HistoryInsert

    End Sub


    Private Sub lnkChange_LinkClicked(ByVal sender As System.Object,
                                      ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkChange.LinkClicked
        Dim newSettings As PublicData.PortSettings = TCPClient.SelectDevice()
        If Not newSettings Is Nothing Then
            PublicData.SetDefaultDevice(newSettings)
        End If
        ' The server change is signalled even when device selection returned nothing.
        GlobalBarcode.ServerChanged()
    End Sub

    Private Sub frmBarcodeLog_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        NativeMethods.DragWindow(Me.Handle)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim v As String = InputBox("Тестовая строка", "Эмуляция события", "")
        ' An empty or cancelled input box gives an empty string, so nothing is emulated.
        If (v = "") Then Exit Sub
        GlobalBarcode.OnBarcodeEmulation(v)
    End Sub
End Class
