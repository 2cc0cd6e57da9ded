Imports taa.ui
Public Class frmQuickImageSnaps
    Private c_user As String = ""
    Private c_id As Integer = 0
    Private c_scope As Integer = 0
    ''' <summary>
    ''' Stores the user, target object and scope that btnInsert_Click later sends with the copy
    ''' request, then loads the list. A network failure returns False without showing the form, and
    ''' the result is True only when the dialog closes with OK.
    ''' </summary>
    Public Function InsertFromSnap(user As String, obj As Integer, scope As Integer) As Boolean
        c_user = user
        c_id = obj
        c_scope = scope
        Dim loaded As Boolean
        Try
            loaded = LoadItems()
        Catch ex As System.Net.WebException
            UI.Error(ex.Message, Nothing)
            Return False
        End Try
        If loaded Then
            Return Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
        Else
            UI.Alert("Ваш буфер обмена пуст. Зайдите с мобильного устройства на страницу snap.example для добавления изображений в буфер обмена.", Nothing)
            Return False
        End If
    End Function
    ''' <summary>
    ''' Fetches a comma-separated list of snap ids for the user and builds one ctrlQuickImageSnap
    ''' per id. For example, "12,,7" gives controls for ids 12 and 7, because empty entries are
    ''' dropped. An empty response clears the panel and returns False.
    ''' </summary>
    Private Function LoadItems() As Boolean
        Dim w As New System.Net.WebClient
        Dim response As String = w.DownloadString(String.Format("http://snap.example/services/snaps/items.php?user={0}", Uri.EscapeDataString(c_user)))
        If response <> "" Then
            ' Layout is suspended while the controls are replaced, so the panel lays itself out
            ' once at ResumeLayout.
            items.SuspendLayout()
            items.Controls.Clear()
            For Each itm As String In response.Split(New String() {","}, System.StringSplitOptions.RemoveEmptyEntries)
                If itm <> "" Then
                    Dim view As New ctrlQuickImageSnap
                    view.SetItem(CInt(itm))
                    items.Controls.Add(view)
                End If
            Next
            items.ResumeLayout()
        Else
            items.Controls.Clear()
            Return False
        End If
        Return True
    End Function

    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        Dim sel As String = ""
        For Each btn As ctrlQuickImageSnap In items.Controls
            ' Each selected id is prepended, so if controls 12 then 7 are both checked, sel
            ' becomes "7,12".
            If btn.Selected Then sel = btn.ID & If(sel = "", "", ",") & sel
        Next
        If sel <> "" Then

            Dim w As New System.Net.WebClient
            Dim answer As String
            Try
                answer = w.DownloadString(String.Format("http://snap.example/services/snaps/copyit.php?ids={0}&id={1}&scope={2}&login={3}", sel, c_id, c_scope, Uri.EscapeDataString(c_user)))
            Catch ex As System.Net.WebException
                UI.Error(ex.Message, Nothing)
                Return
            End Try
            ' Only the exact reply "OK" counts as success; any other body is shown as an error and
            ' the form stays open.
            If answer = "OK" Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error(answer, Nothing)
            End If
        Else
            ui.Alert("Не выбрано ни одного изображения", Nothing)
        End If
    End Sub

End Class
