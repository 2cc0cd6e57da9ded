' The main MDI window of the point-of-sale client reacts to login and logout events from
' GlobalAutentification. It enables ribbon commands according to Rights and, when the hiding right
' is set, hides commands, groups and pages the user cannot use. InitForm must be called to
' subscribe these handlers, run the first logon pass, start the barcode service and register this
' form as GlobalSettings.PrimaryWindows. Background threads reach the UI through Invoke-wrapped
' methods that write the message and error logs, show the auto-update countdown and forward
' scanned barcodes to forms. The DDS windows are kept as single instances in fields and are
' reactivated instead of reopened.
Imports DevExpress.Utils.Svg
Imports DevExpress.XtraEditors
Imports System.Timers
Imports DevExpress.XtraBars
Imports soldaro.pos.Updates
Imports soldaro.services
Imports soldaro.device.client
Imports soldaro.barcodeclient
Imports soldaro.images.client
Imports taa.ui

Public Class frmMain
    ''' <summary>
    ''' Set to False once the form's Load event has run.
    ''' </summary>
    Private c_loading As Boolean = True
    Private c_directclose As Boolean = False
    ''' <summary>
    ''' Blinks the auto-update icon every 500 ms. It is started by the UpdateRestartTimerStart
    ''' handler registered in InitForm, and its Elapsed event is handled by tmrAutoUpdate_Tick.
    ''' </summary>
    Private WithEvents c_updateicon As New System.Timers.Timer(500)
    ''' <summary>
    ''' Login of the user who last logged out, recorded by the UserOut handler. UserLogonHandler
    ''' compares it with the new login to decide whether MDI children must be closed; an empty value
    ''' means no logout has happened yet.
    ''' </summary>
    Private _prevuser As String = ""
    ''' <summary>
    ''' Number of errors logged while the error panel was not visible. It is shown in the panel
    ''' title and reset when the panel is expanded.
    ''' </summary>
    Private c_newerrors As Integer = 0

    Public Sub New()
        Xceed.Grid.Licenser.LicenseKey = "XXXXX-XXXXX-XXXXX-XXXX"

        InitializeComponent()
        ' Makes Elapsed run on this form's UI thread, so tmrAutoUpdate_Tick can change
        ' lblAutoUpdate directly without Invoke.
        c_updateicon.SynchronizingObject = Me
    End Sub

    ''' <summary>
    ''' Each DDS button is enabled only when its right equals Boolean.TrueString ("True"); any other
    ''' value disables it. This must run before HideLocked, which derives visibility from these
    ''' Enabled flags.
    ''' </summary>
    Private Sub RefreshRights()
        btnDDSItems.Enabled = Rights.GetRight("dds_manage") = Boolean.TrueString
        btnDDSGroups.Enabled = Rights.GetRight("dds_mnggroups") = Boolean.TrueString
        btnDDSMonitor.Enabled = Rights.GetRight("dds_monacc") = Boolean.TrueString
    End Sub

    ''' <summary>
    ''' Runs after login through UserInAfter. When security_hidecmd is "True", a link is visible
    ''' only if it is enabled, a group only if it has an enabled link, and a page only if it has a
    ''' visible group. Otherwise visibility is left as an earlier pass set it.
    ''' </summary>
    Private Sub HideLocked()
        If Rights.GetRight("security_hidecmd") = Boolean.TrueString Then
            For Each page As DevExpress.XtraBars.Ribbon.RibbonPage In Ribbon.Pages
                Dim pageused = False
                For Each grp As DevExpress.XtraBars.Ribbon.RibbonPageGroup In page.Groups
                    Dim grpused = False
                    For Each itm As BarItemLink In grp.ItemLinks
                        If itm.Enabled Then
                            grpused = True
                            itm.Visible = True
                        Else
                            itm.Visible = False
                        End If
                    Next

                    If grpused Then
                        pageused = True
                        grp.Visible = True
                    Else
                        grp.Visible = False
                    End If
                Next

                If Not pageused Then
                    page.Visible = False
                Else
                    page.Visible = True
                End If
            Next
        End If

        ' Shown whatever the right's value, so the main window appears after every login.
        Me.Show()
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        AppStop()
    End Sub

    ''' <summary>
    ''' Lets AutoUpdateTick re-enter itself on the UI thread through Invoke.
    ''' </summary>
    Private Delegate Sub AutoUpdateTickCallback(el As Integer)
    ''' <summary>
    ''' el is the number of seconds left. TimeSerial turns it into a time for the caption, e.g. el =
    ''' 90 is shown as 00:01:30. The label is made visible on the first tick.
    ''' </summary>
    Private Sub AutoUpdateTick(el As Integer)
        If Me.InvokeRequired Then
            Dim d As New AutoUpdateTickCallback(AddressOf AutoUpdateTick)
            Me.Invoke(d, New Object() {el})
        Else
            If lblAutoUpdate.Visibility <> BarItemVisibility.Always Then
                lblAutoUpdate.Visibility = BarItemVisibility.Always
            End If

            lblAutoUpdate.Caption = "Обновление через " & TimeSerial(0, 0, el)
        End If
    End Sub

    Private Sub tmrAutoUpdate_Tick(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles c_updateicon.Elapsed
        ' Tag toggles between 1 and 0 so the glyph alternates on each 500 ms tick. While Tag is
        ' still unset, the comparison is false, so the first tick shows the blank glyph and sets
        ' Tag to 1.
        If lblAutoUpdate.Tag = 1 Then
            lblAutoUpdate.Glyph = My.Resources.asterisk_orange
            lblAutoUpdate.Tag = 0
        Else
            lblAutoUpdate.Glyph = My.Resources.blank
            lblAutoUpdate.Tag = 1
        End If
    End Sub

    ''' <summary>
    ''' Closes every MDI child. An exception from one form is swallowed so the remaining forms are
    ''' still closed.
    ''' </summary>
    Private Sub ClosePreviousWindows()
        For Each frm In Me.MdiChildren
            Try
                frm.Close()
            Catch ex As Exception

            End Try
        Next
    End Sub

    Public Sub InitForm()
        AddHandler GlobalAutentification.UserIn, AddressOf UserLogonHandler
        ' Called once immediately, so the current session is reflected without waiting for the
        ' next UserIn event.
        UserLogonHandler()


        AddHandler GlobalAutentification.UserInAfter, AddressOf HideLocked
        ' On logout, records the login and closes top-level forms other than the main and logon
        ' windows. MDI children stay open and are closed later only if a different user logs in.
        AddHandler GlobalAutentification.UserOut, Sub(s As soldaro.services.Session)
                                                      _prevuser = s.CurrentLogin.Login

                                                      ' Open forms are copied into a list first, because
                                                      ' closing a form while enumerating
                                                      ' Application.OpenForms would change the collection
                                                      ' being enumerated.
                                                      Dim frms As New List(Of Form)
                                                      Try
                                                          For Each frmx As Form In Application.OpenForms
                                                              frms.Add(frmx)
                                                          Next
                                                      Catch ex As Exception

                                                      End Try

                                                      For Each frmx As Form In frms
                                                          If (TryCast(frmx, frmMain) Is Nothing) And (TryCast(frmx, frmLogon) Is Nothing) Then
                                                              If frmx.MdiParent Is Nothing Then
                                                                  Try
                                                                      frmx.Close()
                                                                  Catch ex As Exception

                                                                  End Try
                                                              End If
                                                          End If
                                                      Next

                                                  End Sub

        AddHandler UpdateController.UpdateRestartTimerTick, AddressOf AutoUpdateTick
        ' Starts the blink timer only if it is not already running, so repeated start events do
        ' not restart it.
        AddHandler UpdateController.UpdateRestartTimerStart, Sub()
                                                                 If c_updateicon.Enabled = False Then
                                                                     c_updateicon.Start()
                                                                 End If
                                                             End Sub

        ' A barcode service failure is reported to the user but does not stop the rest of the
        ' initialisation.
        Try
            InitBarcodeService()
        Catch ex As Exception
            UI.Error("При инициализации сервиса торгового оборудования произошла ошибка: " & ex.Message, Nothing)
        End Try

        If FormServices.IsSmallScreenHeight Then
            Ribbon.Minimized = True
        End If

        GlobalSettings.PrimaryWindows = Me
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        c_loading = False
    End Sub

    Private Delegate Sub SendBarcodeToCallback(frm As Object, code As String)
    ''' <summary>
    ''' Uses late binding, so the target form must expose a public BarcodeCallback(String) or the
    ''' call fails at run time. The call is marshalled onto the target form's own thread.
    ''' </summary>
    Private Sub SendBarcodeTo(ByVal frm As Form, ByVal code As String)

        If frm.InvokeRequired Then
            Dim d As New SendBarcodeToCallback(AddressOf SendBarcodeTo)
            frm.Invoke(d, New Object() {frm, code})
        Else

            CObj(frm).BarcodeCallback(code)
        End If
    End Sub

    Private Sub LogoutButton(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnLogout.ItemClick
        soldaro.pos.GlobalAutentification.DropAuthorisation()
    End Sub

    Protected Overrides Function ProcessDialogKey(keyData As System.Windows.Forms.Keys) As Boolean

        ' Returning True marks Alt+F4 as handled, so the key combination cannot close the main
        ' window.
        If (keyData = (Keys.Alt Or Keys.F4)) Then
            Return True
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Sets the direct-close flag and closes the form, then pumps pending messages and forces a
    ''' collection before AppStop. End then terminates the process.
    ''' </summary>
    Private Sub btnExit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        c_directclose = True
        Me.Close()
        Application.DoEvents()
        GC.Collect()

        AppStop()
        End
    End Sub

    ''' <summary>
    ''' Keeps the debugger from stepping into this once-a-tick clock update.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub tmrDate_Tick(sender As Object, e As EventArgs) Handles tmrDate.Tick
        lblTime.Caption = Now()
    End Sub

    Private Delegate Sub AddMessageCallback(txt As String, ex As Object)
    ''' <summary>
    ''' Newest messages are inserted at the top. The ex argument is stored in the Tag of the message
    ''' subitem, and the messages panel is forced visible on every call.
    ''' </summary>
    Public Sub LogAddMessage(message As String, ex As Object)
        If Me.InvokeRequired Then
            Dim d As New AddMessageCallback(AddressOf LogAddMessage)
            Me.Invoke(d, New Object() {message, ex})
        Else
            Dim itm = lstlog.Items.Insert(0, Now.ToString())

            itm.SubItems.Add(message).Tag = ex
            If docMessages.Visibility <> DevExpress.XtraBars.Docking.DockVisibility.Visible Then
                docMessages.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Visible
            End If

            itm = Nothing
        End If
    End Sub

    Public Delegate Sub AddErrorMessageCallback(message As String, ex As Exception)
    ''' <summary>
    ''' Newest errors go on top, with the exception kept in the item Tag for ShowError. The unread
    ''' counter grows only while the error panel is not visible.
    ''' </summary>
    Public Sub AddErrorMessage(message As String, ex As Exception)
        If Me.InvokeRequired Then
            Dim d As New AddErrorMessageCallback(AddressOf AddErrorMessage)
            Me.Invoke(d, New Object() {message, ex})
        Else
            Dim itm = lstError.Items.Insert(0, Now())
            itm.SubItems.Add(message)
            itm.Tag = ex
            If docErrorLog.Visibility <> DevExpress.XtraBars.Docking.DockVisibility.Visible Then
                c_newerrors += 1
                RefreshErrorsCount()
            End If
            itm = Nothing
        End If
    End Sub

    Private Sub RefreshErrorsCount()
        ' For example, c_newerrors = 3 gives the title suffix " [3]", and 0 leaves the title
        ' without a suffix.
        docErrorLog.Text = "Журнал ошибок" & If(c_newerrors > 0, " [" & c_newerrors & "]", "")
    End Sub

    Private Sub docErrorLog_Expanded(sender As Object, e As DevExpress.XtraBars.Docking.DockPanelEventArgs) Handles docErrorLog.Expanded
        c_newerrors = 0
        RefreshErrorsCount()
    End Sub

    Private Sub ShowError(sender As Object, e As EventArgs) Handles lstError.ItemActivate
        ' Activation implies a selected item. Only entries whose Tag holds an Exception are passed
        ' to mdlError.RaiseDebugger.
        Dim itm = lstError.SelectedItems(0)
        If TypeOf (itm.Tag) Is Exception Then
            mdlError.RaiseDebugger(itm.Tag)
        End If
    End Sub

    Private Sub btnPrinter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrinter.ItemClick
        Dim frmDev As New DeviceSelect
        Dim dev As Servers.Server.EntryPoint = frmDev.SelectDevice(Servers.Server.EntryPoint.PointMode.All)
    End Sub

    Private Sub SwitchPosition(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSwitchDevision.ItemClick

    End Sub

    Private Sub popupUser_Popup(sender As Object, e As EventArgs) Handles popupUser.Popup
        ' The right is checked each time the popup opens, so the button follows whoever is
        ' currently logged in.
        btnSwitchDevision.Enabled = (Rights.GetRight("main_switchdevision") = Boolean.TrueString)
    End Sub

    Private Sub btnSettings_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSettings.ItemClick
        ' The settings dialog is modal and is disposed when it closes.
        Using frm As New frmProgramSettings
            frm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub btnCloseDay_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCloseDay.ItemClick
        Using f As New frmCloseDayStatus
            f.CloseDays()
        End Using
    End Sub

    Private Sub wrkLoading_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkLoading.RunWorkerCompleted

    End Sub

    Private Sub btnMonitors_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMonitors.ItemClick
        ' Each click opens a new instance; these windows are not reused like the DDS windows.
        With New frmMonitros()
            .MdiParent = Me
            .Show()
        End With
    End Sub

    Private Sub btnRadios_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRadios.ItemClick
        With New frmRadios()
            .MdiParent = Me
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Holds the single DDS items window. It is recreated only when it is missing or has been
    ''' disposed by closing; otherwise the existing window is activated. The same pattern applies to
    ''' the groups and monitor windows below.
    ''' </summary>
    Private c_ddsitems As frmDDSs
    Private Sub BtnDDSItems_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDDSItems.ItemClick
        If c_ddsitems Is Nothing OrElse c_ddsitems.IsDisposed Then
            c_ddsitems = New frmDDSs()
            With c_ddsitems
                .MdiParent = Program.PrimaryWindow
                .Show()
            End With
        Else
            c_ddsitems.Activate()
        End If

    End Sub

    Private c_ddsgroups As frmDDSGroups
    Private Sub BtnDDSGroups_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDDSGroups.ItemClick
        If c_ddsgroups Is Nothing OrElse c_ddsgroups.IsDisposed Then
            c_ddsgroups = New frmDDSGroups()
            With c_ddsgroups
                .MdiParent = Program.PrimaryWindow
                .Show()
            End With
        Else
            c_ddsgroups.Activate()
        End If

    End Sub

    Private c_ddsmon As frmDDSMonitor
    Private Sub BtnDDSMonitor_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDDSMonitor.ItemClick
        If c_ddsmon Is Nothing OrElse c_ddsmon.IsDisposed Then
            c_ddsmon = New frmDDSMonitor()
            With c_ddsmon
                .MdiParent = Program.PrimaryWindow
                .Show()
            End With
        Else
            c_ddsmon.Activate()
        End If

    End Sub

    ''' <summary>
    ''' Async Sub, so callers do not wait: everything after the Await runs later on the UI thread.
    ''' If Managers is Nothing after settings are loaded, End terminates the application.
    ''' </summary>
    Private Async Sub UserLogonHandler()
        Settings.InitPropertys()

        If ManagersService.Managers Is Nothing Then End

        Dim cur = Program.Session.CurrentLogin
        lblConnection.Caption = cur.Server & "\" & cur.Login & " (" & cur.Database & ")"
        cur = Nothing
        With lblUser
            .Hint = "Группа доступа: " & Rights.CurrentSecurityGroup.Title & vbNewLine & "Сессия пользователя начата: " & Now()
        End With

        ' Windows are closed only when a different user logs in after a logout. The first login,
        ' or the same user logging in again, keeps the open MDI children.
        If (_prevuser <> "") And (_prevuser <> Program.Session.CurrentLogin.Login) Then
            ClosePreviousWindows()
        End If

        ' Rights are refreshed before UserInAfter triggers HideLocked, which depends on the
        ' Enabled states set here.
        RefreshRights()

        ' The Journals check runs on a thread-pool thread, and End terminates the process if
        ' Journals is Nothing.
        Await Task.Run(Sub()
                           If Objects.Journals Is Nothing Then End
                       End Sub)

        ' Any failure while showing the unclosed-day warning is swallowed, so the login still
        ' completes.
        Try
            Using ft As New frmUnClosedDay()
                ft.ShowWarning()
            End Using
        Catch ex As Exception

        End Try
    End Sub
End Class
