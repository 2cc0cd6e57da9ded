Imports DevExpress.Utils
Imports System.Net
Imports System.Collections.Specialized
Imports System.Text
Imports soldaro.services
Imports taa.ui

Public Class frmAcceptRequest
    Private c_reason As String = ""
    Private c_manager As Manager
    Private wc As WebClientEx
    ''' <summary>
    ''' The request runs in the background while a modal dialog blocks over the primary window until
    ''' the worker result or Cancel closes it. The result is true only when the dialog ends with OK.
    ''' </summary>
    Public Function RequestAcceptInt(ByVal reason As String, ByVal manager As Manager) As Boolean
        c_reason = reason
        c_manager = manager
        ProgressPanel1.Description = "Запрошено разрешение у " + manager.Name + " (" + manager.Phone + ")"

        wrkRequest.RunWorkerAsync()

        Return Me.ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK

    End Function

    ''' <summary>
    ''' The warehouse and division name for this computer is looked up first. The approval request
    ''' is then posted to the notification service, and its reply is returned as a string.
    ''' </summary>
    Private Sub wrkRequest_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles wrkRequest.DoWork
        wc = New WebClientEx

        Dim nvc As New NameValueCollection
        ' Single quotes are doubled so the computer name stays inside the SQL string literal.
        Dim where = Program.Session.ExecuteScalar(String.Format("select whName + ' / ' + otdName from Devision
inner join Warehouse on whID = otdWarehouse
where otdID = dbo.shop_getdevbydevice('{0}')", CompName.Replace("'", "''")), False, Nothing)

        ' A NULL name is sent as an empty "where".
        If IsDBNull(where) Then
            where = ""
        Else
            where = CStr(where)
        End If

        nvc.Add("action", "pos_rightget")
        ' A fresh GUID identifies each request.
        nvc.Add("id", Guid.NewGuid.ToString)
        ' Mid is 1-based, so the first two characters of the phone are dropped; for example,
        ' "xx5551234" becomes "5551234".
        nvc.Add("number", Mid(c_manager.Phone, 3))
        nvc.Add("who", CurrentManager.Name)
        nvc.Add("where", where)
        nvc.Add("what", c_reason)
        nvc.Add("comment", "")

        ' The worker blocks here until the service replies or fails. A timeout surfaces as a
        ' WebException with Timeout status.
        Dim s = wc.UploadValues(WebHosts.Map("http://notify.example:49142/telegram/"), nvc)

        e.Result = Encoding.Default.GetString(s)
    End Sub

    Public Shared Function RequestAccept(ByVal reason As String, ByVal manager As Manager) As Boolean
        Dim f = New frmAcceptRequest
        ' A new form is created for each request.
        Return f.RequestAcceptInt(reason, manager)
    End Function

    Private Sub wrkRequest_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkRequest.RunWorkerCompleted
        If e.Error Is Nothing Then
            ' A reply of "1" means approved, an empty reply means the manager does not allow
            ' remote requests, and any other text counts as a refusal.
            If e.Result = "1" Then
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            ElseIf e.Result = "" Then
                UI.Error("Сотрудник не допускает удаленный запрос разрешения на операцию", Nothing)
                DialogResult = Windows.Forms.DialogResult.Cancel
                Close()
            Else
                UI.Warning(String.Format("<b>{0}</b> отклонил ваш запрос", c_manager.Name), Nothing)
                DialogResult = Windows.Forms.DialogResult.Cancel
                Close()

            End If
        Else
            ' Only timeouts name the manager in the message, and every error path closes the
            ' dialog with Cancel.
            If TypeOf (e.Error) Is WebException Then
                Dim er As WebException = e.Error
                If er.Status = WebExceptionStatus.Timeout Then
                    UI.Error(String.Format("<b>{0}</b> не ответил на ваш запрос за отведенное время. Запрос отклонен.", c_manager.Name), Nothing)
                Else
                    UI.Error("При выполнении запроса на разрешение возникла техническая проблема. Запрос отклонен.", Nothing)
                End If
                DialogResult = Windows.Forms.DialogResult.Cancel
                Close()
            Else
                UI.Error("При выполнении запроса на разрешение возникла техническая проблема. Запрос отклонен.", Nothing)
                DialogResult = Windows.Forms.DialogResult.Cancel
                Close()
            End If
        End If
    End Sub

    Private Sub lnkCancel_Click(sender As Object, e As EventArgs) Handles lnkCancel.Click
        ' The client is disposed and cleared before the dialog is closed with Cancel, which makes
        ' RequestAcceptInt return false.
        If Not wc Is Nothing Then
            wc.Dispose()
            wc = Nothing
        End If
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
End Class
