' Lets a user edit one recall campaign (a CarCallbacks object), manage its attached documents and
' work through its list of car entries in a grid, marking them notified or closed. Open must run
' first: it binds the campaign, seeds the campaign slot of c_filter, builds the file container,
' fills the controls and only then clears c_loading. Until then every change handler returns
' early, so filling the controls never calls Save or reloads the grid. Header edits are saved on
' each change. The grid is rebuilt by LoadCars from the filter slots, and each bulk action reloads
' it on success.
Imports taa.ui
Imports Xceed.Grid
Imports System.Data.SqlClient

Public Class frmCarCallback
    ''' <summary>
    ''' Stays True until the end of Open. Handlers test it so that LoadInfo's assignments to the
    ''' controls are not written back through Save.
    ''' </summary>
    Private c_loading As Boolean = True
    Private WithEvents c_call As CarCallbacks

    ''' <summary>
    ''' Four WHERE fragments: 0 is the campaign ID, 1 the client-only check, 2 the notification
    ''' stage and 3 the open-only check. SetFilter stores an empty string in a slot when its control
    ''' adds no condition.
    ''' </summary>
    Private c_filter As String() = New String() {"", "", "", ""}
    ''' <summary>
    ''' Holds the campaign's files, keyed by its GUID. Its file count is one of the activation
    ''' checks, and it is opened read-only once the campaign is active.
    ''' </summary>
    Private c_cont As soldaro.store.FileContainer

    ''' <summary>
    ''' c_call must be assigned before the filter and the container are built, because both read its
    ''' ID or GUID.
    ''' </summary>
    Public Sub Open(ByVal c As CarCallbacks)
        c_call = c
        c_filter(0) = String.Format("ccbeCallback = {0}", c_call.ID)
        c_cont = New soldaro.store.FileContainer(c_call.GUID, soldaro.store.FileContainer.ConfirmedFileType.ReglamentDocument)
        LoadInfo()
        RefreshActiveState()

        ' A right grants access only when it returns exactly the string "True". Any other value
        ' disables the button.
        btnUnfound.Enabled = soldaro.pos.Rights.GetRight("callb_close0") = "True"
        btnFixedAnother.Enabled = soldaro.pos.Rights.GetRight("callb_close2") = "True"

        Me.MdiParent = soldaro.pos.Program.PrimaryWindow
        MyBase.Show()
        c_loading = False
    End Sub

    Private Sub LoadInfo()
        With c_call
            txtTitle.Text = .Title
            txtNumber.Text = .DocNumber
            calDate.Value = .DocDate
            txtMemo.Text = .Description

            ' If Priority matches none of the three cases, no priority radio button is checked.
            Select Case .Priority
                Case CarCallbacks.ePriority.LOW
                    rbtP0.Checked = True
                Case CarCallbacks.ePriority.NORMAL
                    rbtP1.Checked = True
                Case CarCallbacks.ePriority.HIGHT
                    rbtP2.Checked = True
            End Select
        End With
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Slots 1 and 3 are always rewritten. Slot 2 keeps its previous value if none of the five
    ''' stage radios is checked.
    ''' </summary>
    Private Sub SetFilter()
        If chkOnlyClients.Checked Then
            c_filter(1) = "carID is not null"
        Else
            c_filter(1) = ""
        End If

        If rbtAll.Checked Then
            c_filter(2) = ""
        ElseIf rbtNotNotified.Checked Then
            c_filter(2) = "[ccbeNotifyDate] is null"
        ElseIf rbtNotClosed.Checked Then
            c_filter(2) = "[ccbeNotifyDate] is not null and [ccbeNaryad] is null"
        ElseIf rbtNotClosed10.Checked Then
            ' Example: an entry notified 12 days ago with no work order gives datediff 12 > 10 and
            ' is included. One notified 10 days ago is not.
            c_filter(2) = "[ccbeNotifyDate] is not null and [ccbeNaryad] is null and datediff(day, [ccbeNotifyDate], getdate()) > 10"
        ElseIf rbtClosed.Checked Then
            c_filter(2) = "[ccbeNaryad] is not null"
        End If

        If chkOpen.Checked Then
            c_filter(3) = "[ccbeClosed] is null"
        Else
            c_filter(3) = ""
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds every grid row from the reader. GetFilter's result is placed between the table name
    ''' and the ORDER BY.
    ''' </summary>
    Private Sub LoadCars()
        SetFilter()
        Dim r = PublicData.Session.ExecuteReader(String.Format("select * from dbo.callbacks_CallbackEntry {0} order by ccbeVIN", soldaro.services.mdlSQL.GetFilter(c_filter)), False, Nothing)

        ' BeginInit and EndInit suspend the grid while rows are cleared and added. The Finally
        ' block closes the reader and ends the init even if a read throws.
        grdItems.BeginInit()
        Try
        grdItems.DataRows.Clear()

        While r.Read
            Dim row = grdItems.DataRows.AddNew
            ' The Tag keeps the entry ID so the bulk actions below can collect the IDs of the
            ' selected rows.
            row.Tag = r("ccbeID")
            row.Cells("itmID").Value = CInt(r("ccbeID"))
            row.Cells("itmVIN").Value = CStr(r("ccbeVIN"))
            If Not IsDBNull(r("ccbeModel")) Then row.Cells("itmModel").Value = CStr(r("ccbeModel"))
            If Not IsDBNull(r("ccbeSerial")) Then row.Cells("itmSerial").Value = CStr(r("ccbeSerial"))
            If Not IsDBNull(r("ccbeSeller")) Then row.Cells("itmSeller").Value = CStr(r("ccbeSeller"))
            ' The plate cell is filled only for entries linked to a car. An empty plate is shown
            ' as a fixed placeholder text.
            If Not IsDBNull(r("carID")) Then
                If r("carGosNumber") = "" Then
                    row.Cells("itmGosNumber").Value = "БЕЗ НОМЕРА"
                Else
                    row.Cells("itmGosNumber").Value = CStr(r("carGosNumber"))
                End If
            End If

            If Not IsDBNull(r("clID")) Then
                row.Cells("itmClient").Value = CStr(r("clName"))
                row.Cells("itmPhone").Value = CStr(r("clPhone"))
            End If

            If Not IsDBNull(r("ccbeNotifyType")) Then
                Dim notifyToCarOwner As String = ""
                Select Case r("ccbeNotifyType")
                    Case CarCallbacks.eNotifyType.SMS
                        notifyToCarOwner = "SMS"
                    Case CarCallbacks.eNotifyType.CALL
                        notifyToCarOwner = "Телефон"
                    Case CarCallbacks.eNotifyType.POST
                        notifyToCarOwner = "Почта"
                End Select
                row.Cells("itmNotified").Value = notifyToCarOwner
            End If

            If Not IsDBNull(r("ccbeNotifyDate")) Then row.Cells("itmDate").Value = CDate(r("ccbeNotifyDate"))

            ' A non-null close date maps the close type to a label, and an unmatched type leaves
            ' an empty label. A null close date marks the entry as not yet processed.
            If Not IsDBNull(r("ccbeClosed")) Then
                Dim state As String = ""
                Select Case r("ccbeCloseType")
                    Case CarCallbacks.eCloseType.UNFOUNDED : state = "Не обнаружено"
                    Case CarCallbacks.eCloseType.FIXED : state = "Устранено"
                    Case CarCallbacks.eCloseType.FIXED_OTHER : state = "Устранено другим дилером"
                End Select
                row.Cells("itmStatus").Value = state
            Else
                row.Cells("itmStatus").Value = "Не обработано"
            End If

            If Not IsDBNull(r("ccbeNaryad")) Then row.Cells("itmZN").Value = CInt(r("ccbeNaryad"))
            If Not IsDBNull(r("ccbeNaryad")) Then row.Cells("itmZN").Value = CInt(r("ccbeNaryad"))
            If Not IsDBNull(r("ccbeAGO")) Then row.Cells("itmAGO").Value = CStr(r("ccbeAGO"))
            If Not IsDBNull(r("ccbeCloseComment")) Then row.Cells("itmCloseComment").Value = CStr(r("ccbeCloseComment"))

            row.EndEdit()
        End While

        Finally
            r.Close()

            grdItems.EndInit()
        End Try
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim frm As New frmCarCallbackImportVINs
        ' The campaign data is re-prepared and the grid reloaded only when the import dialog
        ' reports success.
        If frm.DoImport(c_call) Then
            CarCallbacks.Prepare()
            LoadCars()
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadCars()
    End Sub

    Private Sub tabPrimary_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabPrimary.SelectedPageChanged
        ' The grid loads only when the entries tab is selected, not during Open.
        If e.Page Is tapEntrys Then
            LoadCars()
        End If
    End Sub

    Private Sub chkOnlyClients_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOnlyClients.CheckedChanged, chkOpen.CheckedChanged
        If c_loading Then Return
        LoadCars()
    End Sub

    Private Sub rbtAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtAll.CheckedChanged, rbtNotNotified.CheckedChanged, rbtNotClosed.CheckedChanged, rbtClosed.CheckedChanged, rbtNotClosed10.CheckedChanged
        If c_loading Then Return
        ' Switching radios raises CheckedChanged on both the old and the new button. Ignoring the
        ' unchecked sender stops the grid from loading twice.
        If sender.Checked = False Then Return
        LoadCars()
    End Sub

    ''' <summary>
    ''' Every change is saved at once. A failed Save is reported using the session's LastException.
    ''' </summary>
    Private Sub txtTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged
        If c_loading Then Return
        With c_call
            .Title = txtTitle.Text
            If Not .Save(Nothing) Then UI.[Error](PublicData.Session.LastException, Nothing)
        End With
    End Sub

    Private Sub txtNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumber.TextChanged
        If c_loading Then Return
        With c_call
            .DocNumber = txtNumber.Text
            If Not .Save(Nothing) Then UI.[Error](PublicData.Session.LastException, Nothing)
        End With
    End Sub

    Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged
        If c_loading Then Return
        With c_call
            ' The date is parsed from the control's Text with CDate, not taken from Value.
            .DocDate = CDate(calDate.Text)
            If Not .Save(Nothing) Then UI.[Error](PublicData.Session.LastException, Nothing)
        End With
    End Sub

    Private Sub MemoEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemo.TextChanged
        If c_loading Then Return
        With c_call
            .Description = txtMemo.Text
            If Not .Save(Nothing) Then UI.[Error](PublicData.Session.LastException, Nothing)
        End With
    End Sub

    Private Sub lnkFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkFiles.Click
        ' Attachments are read-only while the campaign is active and editable otherwise.
        If c_call.IsActive Then
            c_cont.OpenReadOnly()
        Else
            c_cont.Open()
        End If
    End Sub

    ''' <summary>
    ''' Everything is locked first and unlocked only for an inactive campaign. The deactivate
    ''' button's Enabled depends on a right, but it is visible only while the campaign is active.
    ''' </summary>
    Private Sub RefreshActiveState()
        btnImport.Enabled = False
        btnClear.Enabled = False
        txtTitle.ReadOnly = True
        txtNumber.ReadOnly = True
        calDate.Enabled = False
        txtMemo.ReadOnly = True
        Panel1.Enabled = False


        btnUnActive.Enabled = soldaro.pos.Rights.GetRight("callb_unact") = "True"


        If Not c_call.IsActive Then
            btnImport.Enabled = True
            btnClear.Enabled = True
            btnActive.Visible = True
            btnUnActive.Visible = False
            txtTitle.ReadOnly = False
            txtNumber.ReadOnly = False
            calDate.Enabled = True
            txtMemo.ReadOnly = False
            Panel1.Enabled = True
        Else
            btnActive.Visible = False
            btnUnActive.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The checks run in order, and the first one that fails shows its warning and stops. Title,
    ''' number, attached files and description come first, then the number of entries in the
    ''' database. RefreshActiveState runs only if Activate returns True.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActive.Click
        If c_call.Title = "" Then
            taa.ui.UI.Warning("Не указано наименование отзывной компании", Nothing)
        ElseIf c_call.DocNumber = "" Then
            taa.ui.UI.Warning("Не указано номер документа основания", Nothing)
        ElseIf c_cont.Files.Count = 0 Then
            taa.ui.UI.Warning("Необходимо вложить регламентирующие документы", Nothing)
        ElseIf c_call.Description = "" Then
            taa.ui.UI.Warning("Необходимо указать краткое описание отзывной компании", Nothing)
        Else
            Dim cnt As Integer = CInt(PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[CarCallbackEntry] where [ccbeCallback] = {0}", c_call.ID), False, Nothing))
            If cnt = 0 Then
                taa.ui.UI.Warning("Необходимо импортировать список автомобилей подпадающих под отзывную компанию", Nothing)
                Return
            End If
            If c_call.Activate() Then RefreshActiveState()
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtP0.CheckedChanged, rbtP1.CheckedChanged, rbtP2.CheckedChanged

        If c_loading Then Return
        If sender.Checked = False Then Return

        With c_call
            ' Each priority radio's Tag holds the priority value that is stored.
            .Priority = CInt(sender.Tag)
            If Not .Save(Nothing) Then UI.[Error](PublicData.Session.LastException, Nothing)
        End With
    End Sub

    Private Sub btnUnActive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnActive.Click
        ' The controls are relocked or unlocked only if UnActivate reports success.
        If c_call.UnActivate Then RefreshActiveState()
    End Sub

    ''' <summary>
    ''' Gathers the integer IDs of the selected data rows, skipping any selected row that is not a
    ''' DataRow. The grid is reloaded only if the SMS dialog returns True.
    ''' </summary>
    Private Sub btnViaSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViaSMS.Click
        If grdItems.SelectedRows.Count = 0 Then Return
        Dim IDs As New List(Of Integer)

        For Each o In grdItems.SelectedRows
            If TypeOf (o) Is DataRow Then
                IDs.Add(CInt(o.Tag))
            End If
        Next

        Dim f As New frmCallbackSMSNotify

        If f.Notify(IDs) Then
            LoadCars()
        End If
    End Sub


    ''' <summary>
    ''' Builds a comma-separated ID list from the selected rows' tags, so tags 5 and 8 give "5,8".
    ''' The close type comes from the clicked menu item's Tag. Nothing is written if no data row is
    ''' selected or the user declines the question.
    ''' </summary>
    Private Sub mnuClose_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuClose.DropDownItemClicked
        Dim IDs As String = ""

        For Each o In grdItems.SelectedRows
            If TypeOf (o) Is DataRow Then
                IDs &= (If(IDs = "", "", ",") & o.tag)
            End If
        Next

        If IDs <> "" AndAlso UI.Question("Вы действительно хотите закрыть выбранные предписания?", Nothing) Then
            ' Records the database login as the closer and the server time as the close date.
            ' Success is judged by LastException after the call.
            PublicData.Session.Execute("update [dbo].[CarCallbackEntry] set [ccbeCloser] = suser_sname(), [ccbeClosed] = getdate(), [ccbeCloseType] = " & e.ClickedItem.Tag & " where [ccbeID] in (" & IDs & ")", False, Nothing)
            If PublicData.Session.LastException Is Nothing Then
                LoadCars()
            Else
                UI.[Error](PublicData.Session.LastException, Nothing)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Marks the selected entries as notified with a fixed notify type, the server time and the
    ''' login. Unlike closing, it asks no confirmation.
    ''' </summary>
    Private Sub btnViaCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViaCall.Click
        Dim IDs As String = ""

        For Each o In grdItems.SelectedRows
            If TypeOf (o) Is DataRow Then
                IDs &= (If(IDs = "", "", ",") & o.tag)
            End If
        Next

        If IDs <> "" Then
            PublicData.Session.Execute(String.Format("update [dbo].[CarCallbackEntry] set [ccbeNotifyType] = 0, [ccbeNotifyDate] = getdate(), [ccbeNotifer] = suser_sname() where [ccbeID] in ({0})", IDs), False, Nothing)
            If PublicData.Session.LastException Is Nothing Then
                LoadCars()
            Else
                UI.[Error](PublicData.Session.LastException, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the handler above but writes a different fixed notify type.
    ''' </summary>
    Private Sub btnNotPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotPost.Click
        Dim IDs As String = ""

        For Each o In grdItems.SelectedRows
            If TypeOf (o) Is DataRow Then
                IDs &= (If(IDs = "", "", ",") & o.tag)
            End If
        Next

        If IDs <> "" Then
            PublicData.Session.Execute(String.Format("update [dbo].[CarCallbackEntry] set [ccbeNotifyType] = 2, [ccbeNotifyDate] = getdate(), [ccbeNotifer] = suser_sname() where [ccbeID] in ({0})", IDs), False, Nothing)
            If PublicData.Session.LastException Is Nothing Then
                LoadCars()
            Else
                UI.[Error](PublicData.Session.LastException, Nothing)
            End If
        End If
    End Sub

End Class
