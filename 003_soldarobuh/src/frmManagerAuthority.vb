' Dialog that edits one manager authority. Edit keeps the record, fills the position list from
' positions already saved, copies the record's fields into the controls and shows the form
' modally. The firm and manager links pick values through selection dialogs and write them
' straight into the record. OK copies the controls back, stores the attached scan's file ID (or 0
' after confirmation) as the scanid extra field, and saves. The form closes with OK only when
' saving succeeds.
Imports taa.ui
''' <summary>
''' Форма редактирования доверенности на подпись
''' </summary>
Public Class frmManagerAuthority

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Set by Edit before anything else runs; every other member reads or writes this record.
    ''' </summary>
    Private c_auth As ManagerAuthority
    Private c_cont As store.FileContainer

    Private Sub LoadHistory()
        Dim r As soldaro.services.SessionReader
        ' Distinct positions already entered become the suggestions in cmbDolgn.
        r = Database.Session.ExecuteReader("select distinct mauDolgn from [dbo].[ManagerAuthority] order by mauDolgn", False, Nothing)
        While r.Read
            cmbDolgn.Properties.Items.Add(CType(r("mauDolgn"), String))
        End While
        r.Close()
    End Sub

    Public Function Edit(ByVal ma As ManagerAuthority) As Boolean
        Me.c_auth = ma

        LoadHistory()

        LoadInfo()

        Return Me.ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK


    End Function
    Private Sub RefreshFirm()
        ' A firm ID of 0 or less is shown as not specified.
        If c_auth.Firm > 0 Then
            Dim f As New shop.Organisation(c_auth.Firm, Nothing)
            lnkFirm.Text = f.Name
        Else
            lnkFirm.Text = "не указана"
        End If

    End Sub
    Private Sub RefreshManager()
        If c_auth.Manager <> "" Then
            Dim man As pos.Manager = CType(pos.ManagersService.Managers(c_auth.Manager), pos.Manager)
            lnkManager.Text = man.FullName
        Else
            lnkManager.Text = "Не указан"
        End If

    End Sub

    Private Sub LoadInfo()
        RefreshFirm()
        RefreshManager()

        With c_auth
            txtInNumber.Text = .Number

            calDate.Value = .Date
            calEnd.Value = .EndDate

            cmbDolgn.Text = .Dolgn
        End With

        ' Kept in a field so btnOK can read the first attached file's ID.
        c_cont = New store.FileContainer(c_auth.GUID, 11)
        storeScan.LoadContainer(c_cont)

    End Sub
    Private Sub lnkManager_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkManager.LinkClicked
        Dim man As pos.Manager = New soldaro.pos.frmManagerSelect().SelectManager()

        If Not man Is Nothing Then
            ' The choice goes into the record at once, before OK is pressed.
            c_auth.Manager = man.UID
            RefreshManager()
        End If

    End Sub

    Private Sub lnkFirm_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFirm.LinkClicked
        Dim firm As shop.Organisation = (New shop.frmFirms).SelectFirm

        If Not firm Is Nothing Then
            c_auth.Firm = firm.ID
            RefreshFirm()
        End If

    End Sub

    ''' <summary>
    ''' These fields are copied into the record before the scan check, so they stay changed even if
    ''' the user declines below.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With c_auth
            .Number = Me.txtInNumber.Text

            .Date = Me.calDate.Value
            .EndDate = Me.calEnd.Value

            .Dolgn = Me.cmbDolgn.Text.Trim


            If Not storeScan.HaveFile Then
                If Not UI.QuestionImportant("Вы действительно хотите продолжить без вложения скан-копии доверенности?" _
                             & " Если продолжить без вложения договора будут печататься без копии доверенности.", Nothing) Then
                    ' Declining leaves the dialog open without saving.
                    Return
                Else
                    .SetEx("scanid", CStr(0))
                End If

            Else
                ' Only the first attached file's ID is recorded.
                .SetEx("scanid", CStr(c_cont.Files(0).ID))
            End If

            If .Save() Then
                DialogResult = DialogResult.OK
                Close()
            Else
                ' On failure the dialog stays open and shows the session's last exception.
                UI.Error(Database.Session.LastException, Nothing)
            End If
        End With
    End Sub
End Class
