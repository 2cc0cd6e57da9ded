Imports System.ComponentModel
Imports System.Net
Imports System.Xml
Imports soldaro.services
Imports taa.ui

Public Class frmRightsRefresh

    'Запрос обновления разрешений на выполнение действия

    Private Class ManagerData
        ''' <summary>
        ''' Reads the manager columns from the current reader row. Room stays empty when roomID is
        ''' null, and an empty Room marks a manager who cannot be asked remotely.
        ''' </summary>
        Public Sub New(reader As SessionReader)
            'mngID, mngFullName, mngDolgn, mngPhone, roomID, roomNumber
            Me.ID = CInt(reader("mngID"))
            Me.Name = CStr(reader("mngFullName"))
            Me.Dolgn = CStr(reader("mngDolgn"))
            Me.Phone = CStr(reader("mngPhone"))

            If (Not IsDBNull(reader("roomID"))) Then
                ' roomNumber is read only when roomID is present. A value of "0" is kept as it is
                ' and is also treated as not reachable later on.
                Me.Room = CStr(reader("roomNumber"))
            Else
                Me.Room = ""
            End If
        End Sub

        Public ID As Integer
        Public Name As String
        Public Dolgn As String
        Public Phone As String
        Public Room As String
    End Class

    ''' <summary>
    ''' need holds the required value IDs. For a boolean right only need(0) is read and compared
    ''' with "True". The first load happens with the checkbox's initial state. If even that returns
    ''' nobody, the method returns False without showing the dialog. Otherwise it reloads limited to
    ''' on-work managers and waits for the wizard's outcome.
    ''' </summary>
    Public Function RightRequest(rightid As String, need As String(), objectdesc As String, current As String) As Boolean
        Me.c_right = rightid
        Me.c_need = need
        Me.c_desc = objectdesc
        Me.LoadInfo()
        Me.LoadManagers()

        If Me.grdManagers.DataRows.Count = 0 Then
            Return False
        End If

        ' c_loading is still True here because Load fires only inside ShowDialog. The
        ' CheckedChanged handler therefore skips its reload, and the explicit LoadManagers call
        ' below is required.
        Me.chkOnWork.Checked = True
        Me.LoadManagers()
        Return Me.ShowDialog(Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub LoadInfo()
        Dim definition As RightsDefinitions.RightGroup.Right = DirectCast(Rights.RightsDefinotionsDumped(Me.c_right), RightsDefinitions.RightGroup.Right)
        Me.lblRight.Text = definition.Title

        ' Values being Nothing means a yes/no right. The current grant is compared with
        ' Boolean.TrueString and shown as Да/Нет.
        If definition.Values Is Nothing Then
            If Rights.GetRight(definition.ID) = Boolean.TrueString Then
                Me.lblMy.Text = "Да"
            Else
                Me.lblMy.Text = "Нет"
            End If
            Me.lblNeed.Text = If((Me.c_need(0) = Boolean.TrueString), "Да", "Нет")
        Else
            Dim myRight As String = Rights.GetRight(definition.ID)
            Dim needText As String = ""

            ' Titles are joined in definition order. For example, values 1:A, 2:B, 3:C with need
            ' {"3","2"} give "B, C". If no value matches myRight, lblMy keeps its previous text.
            For Each value As RightsDefinitions.RightGroup.Right.RightValue In definition.Values
                If value.ID = myRight Then
                    Me.lblMy.Text = value.Title
                End If

                If Me.c_need.Contains(value.ID) Then
                    needText &= If(needText = "", "", ", ") & value.Title
                End If
            Next

            Me.lblNeed.Text = needText
        End If
    End Sub

    Private Sub LoadManagers()
        Dim parameters As New SQL.classSQLCollection

        With parameters
            .Add("right", Me.c_right, False)
            .Add("need", Join(Me.c_need, ","), False)
            .Add("dev", "@devid", True)
            .Add("man", ManagersService.CurrentManager.ID, False)
            .Add("onwork", Me.chkOnWork.Checked, False)
        End With

        ' The device id is looked up in the same batch from the computer name. Quotes are doubled
        ' so the name stays inside the SQL string literal.
        Dim reader As SessionReader = Program.Session.ExecuteReader(String.Format("declare @devid int = dbo.shop_getdevbydevice('{0}')" & vbCrLf & "exec dbo.security_rightsrequest " & parameters.GetSPParameters(), GlobalAutentification.CompName().Replace("'", "''")), False, Nothing)
        ' The grid is cleared and refilled between BeginInit and EndInit, so each call replaces
        ' the list rather than appending to it.
        Me.grdManagers.BeginInit()
        Me.grdManagers.DataRows.Clear()

        While reader.Read()
            Dim row As Xceed.Grid.DataRow = Me.grdManagers.DataRows.AddNew()
            Dim manager As New ManagerData(reader)
            row.Tag = manager
            row.Cells("itmName").Value = manager.Name
            row.Cells("itmDolgn").Value = manager.Dolgn
            row.Cells("itmPhone").Value = manager.Phone
            ' Room is a string compared with a number, so "0" fails the test. Only managers with a
            ' non-empty, positive room get the allow icon.
            If manager.Room <> "" AndAlso manager.Room > 0 Then row.Cells("itmAllow").Value = My.Resources.bullet_valid_cent
            row.EndEdit()
        End While

        reader.Close()
        Me.grdManagers.EndInit()
    End Sub

    Private Sub chkOnWork_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkOnWork.CheckedChanged
        ' This skips reloads triggered while RightRequest sets the checkbox before the form has
        ' loaded.
        If Me.c_loading Then
            Return
        End If

        Me.LoadManagers()
    End Sub

    Private Sub frmRightsRefresh_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.c_loading = False
    End Sub

    Private Sub wipManagers_PageValidating(sender As System.Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipManagers.PageValidating
        If Not e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            Return
        End If

        If Me.grdManagers.SelectedRows.Count = 0 Then
            e.Valid = False
            e.ErrorIconType = MessageBoxIcon.Exclamation
            e.ErrorText = "Укажите сотрудника у которого необходимо запросить разрешение на выполнение операции"
            Return
        End If

        Me.c_manager = CType(Me.grdManagers.SelectedRows(0).Tag, ManagerData)

        ' Same reachability rule as the allow icon. The selection is cleared so the worker never
        ' starts with a manager who cannot be reached.
        If Me.c_manager.Room = "" OrElse Me.c_manager.Room = 0 Then
            Me.c_manager = Nothing
            e.Valid = False
            e.ErrorIconType = MessageBoxIcon.Exclamation
            e.ErrorText = "Выбранный сотрудник имеет полномочия на запрошенную операцию, но он не допускает удаленный запрос разрешения. Необходимо связаться с сотрудником для выполнения нужной операции самостоятельно."
        End If
    End Sub

    Private Sub wipComment_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipComment.PageValidating
        If Not e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            Return
        End If

        ' A reason shorter than 10 characters blocks moving forward. Otherwise the elapsed-time
        ' display starts and the request runs in the background, so the dialog stays responsive
        ' while it waits.
        If Me.txtComment.TextLength < 10 Then
            e.Valid = False
            e.ErrorIconType = MessageBoxIcon.Exclamation
            e.ErrorText = "Укажите сведения о причине запроса разрешения"
        Else
            Me.c_comment = Me.txtComment.Text
            Me.tmrTimer.Start()
            Me.wrkRequest.RunWorkerAsync()
        End If
    End Sub

    Private Class WebClientEx
        Inherits WebClient

        Protected Overrides Function GetWebRequest(address As Uri) As WebRequest
            Dim request As WebRequest = MyBase.GetWebRequest(address)
            ' 300000 ms is five minutes. The upload blocks until the manager answers or this limit
            ' passes. A timeout surfaces as a WebException with Timeout status in
            ' RunWorkerCompleted.
            request.Timeout = 300000
            Return request
        End Function
    End Class

    Private Sub wrkRequest_DoWork(sender As Object, e As DoWorkEventArgs) Handles wrkRequest.DoWork
        Dim client As New WebClientEx()
        Dim values As New System.Collections.Specialized.NameValueCollection()

        ' Builds the location text as "warehouse / division" for the device. A null result becomes
        ' an empty string.
        Dim devObject As Object = Program.Session.ExecuteScalar(String.Format("select whName + ' / ' + otdName from Devision" & vbCrLf & "inner join Warehouse on whID = otdWarehouse" & vbCrLf & "where otdID = dbo.shop_getdevbydevice('{0}')", GlobalAutentification.CompName().Replace("'", "''")), False, Nothing)
        If IsDBNull(devObject) Then
            devObject = ""
        Else
            devObject = CStr(devObject)
        End If

        values.Add("action", "pos_rightget")
        ' A fresh GUID is sent as the request id, so each submission is distinct.
        values.Add("id", Guid.NewGuid().ToString())
        values.Add("number", Me.c_manager.Room)
        values.Add("who", ManagersService.CurrentManager.Name)
        values.Add("where", CStr(devObject))
        values.Add("what", Me.c_desc)
        values.Add("comment", Me.c_comment)
        Dim response As Byte() = client.UploadValues(WebHosts.Map("http://gateway.example:49142/telegram/"), values)
        Dim document As New XmlDocument()
        ' The reply is decoded with the system default encoding and parsed as XML. Any network,
        ' parse or missing-element exception ends up in e.Error.
        document.LoadXml(System.Text.Encoding.Default.GetString(response))
        e.Result = document("data")("values")("service")("result").InnerText
    End Sub

    Private Sub wrkRequest_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles wrkRequest.RunWorkerCompleted
        If e.Error Is Nothing Then
            ' Only the result text "1" counts as approval. Any other text is reported as a refusal
            ' by the chosen manager.
            If e.Result = "1" Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                UI.Warning(String.Format("<b>{0}</b> отклонил ваш запрос", Me.c_manager.Name), Nothing)
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
            End If
        ElseIf TypeOf e.Error Is WebException Then
            Dim ex As WebException = CType(e.Error, WebException)
            ' A timeout is reported as the manager not answering in time. Other web errors and all
            ' other exceptions get the generic technical-problem message. Every failure closes the
            ' dialog with Cancel.
            If ex.Status = WebExceptionStatus.Timeout Then
                UI.Error(String.Format("<b>{0}</b> не ответил на ваш запрос за отведенное время. Запрос отклонен.", Me.c_manager.Name), Nothing)
            Else
                UI.Error("При выполнении запроса на разрешение возникла техническая проблема. Запрос отклонен.", Nothing)
            End If
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Else
            UI.Error("При выполнении запроса на разрешение возникла техническая проблема. Запрос отклонен.", Nothing)
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub tmrTimer_Tick(sender As Object, e As EventArgs) Handles tmrTimer.Tick
        ' Each tick adds one to the counter, which is displayed as seconds; for example, 75 shows
        ' as 00:01:15.
        Me.c_elapsed += 1
        Me.lblTimer.Text = New TimeSpan(0, 0, Me.c_elapsed).ToString()
    End Sub

    Private Sub frmRightsRefresh_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stops the elapsed-time display on every way the dialog closes.
        Me.tmrTimer.Stop()
    End Sub

    Private c_right As String
    ''' <summary>
    ''' Value IDs the operation requires. LoadManagers sends them comma-joined.
    ''' </summary>
    Private c_need As String()
    Private c_desc As String
    Private c_result As String = ""
    ''' <summary>
    ''' True until the form's Load event. It suppresses the checkbox reload during RightRequest
    ''' setup.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' Set when the manager page validates, then read by the background request and the result
    ''' messages.
    ''' </summary>
    Private c_manager As ManagerData = Nothing
    Private c_comment As String
    Private c_elapsed As Integer = 0
End Class
