' A user control for viewing and editing a work order's intake details: odometer reading, fuel
' level, receiving master, car scheme, the "without inspection" flag and the damage count.
' SetNaryad binds the order, fills the controls, applies rights-based locking and the damage
' state, and only then clears c_loading. Each edit handler writes one property back and saves at
' once, showing an error if the save fails. The RunnedInWork event of the bound order re-applies
' locking when the order goes into work.
Option Explicit On

Imports soldaro.pos
Imports lordetra.ui

Public Class ctrlNaryadInvoice
    Private WithEvents c_nar As WorkNaryad
    ''' <summary>
    ''' Starts True so that change events raised while SetNaryad fills the controls do not trigger
    ''' saves. It is cleared only at the end of SetNaryad.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Stays -1 until LoadInfo runs. It is exposed through PreviousRun.
    ''' </summary>
    Private lastRun As Int32 = -1

    ''' <summary>
    ''' Disables everything first, then re-enables controls by state and rights. Rights are compared
    ''' to the string "True". Once the order is in work, only the master link can stay enabled, and
    ''' only with naryad_changemaster. Before that, the master link is always enabled, overriding
    ''' the right.
    ''' </summary>
    Public Sub RefreshLockState()
        lnkChangeMaster.Enabled = False
        numRunned.Enabled = False
        trkFuel.Enabled = False
        toolPrimary.Enabled = False
        chkGettetWithout.Enabled = False
        lnkCarScheme.Enabled = False

        lnkChangeMaster.Enabled = Rights.GetRight("naryad_changemaster") = "True"

        If c_nar.IsRunned = False Then
            lnkChangeMaster.Enabled = True
            numRunned.Enabled = Rights.GetRight("naryad_manualin") = "True"
            trkFuel.Enabled = Rights.GetRight("naryad_manualin") = "True"
            toolPrimary.Enabled = Rights.GetRight("naryad_manualin") = "True"
            chkGettetWithout.Enabled = Rights.GetRight("naryad_manualin") = "True"
            lnkCarScheme.Enabled = True
        End If
    End Sub

    Public Sub SetNaryad(n As WorkNaryad)
        c_nar = n
        ' A car value of 0 or less disables the whole control.
        Me.Enabled = c_nar.Car > 0
        toolPrimary.Enabled = True
        LoadInfo()
        ' RefreshDamages runs after this because it overrides the enabled state of
        ' chkGettetWithout and lnkCarScheme based on the damage count.
        RefreshLockState()
        RefreshDamages()
        c_loading = False
    End Sub

    Private Sub RefreshMaster()
        If c_nar.Manager <> "" Then
            ' Looks the manager up by UID. An empty UID shows the "not specified" text instead.
            lnkMaster.Text = ManagersService.Managers.Item(c_nar.Manager).Name
        Else
            lnkMaster.Text = "не указан"
        End If
    End Sub

    Private Sub RefreshScheme()
        Dim scheme As CarSchemes = New CarSchemes(c_nar.CarScheme, Nothing)
        lnkCarScheme.Text = scheme.Title
    End Sub

    Public ReadOnly Property PreviousRun As Int32
        Get
            Return lastRun
        End Get
    End Property

    Private Sub LoadInfo()
        ' Gets the highest positive odometer reading from earlier, non-discarded orders (lower ID)
        ' for the same car, or 0 if there are none. The values are formatted straight into the SQL
        ' text.
        lastRun = Session.ExecuteScalar(String.Format("select isnull(max([wknCarRunned]), 0) from [dbo].[WorkNaryad] where [wknCar] = {0} and wknID < {1} and [wknDiscarded] is null and [wknCarRunned] > 0", c_nar.Car, c_nar.ID), False, Nothing)
        numRunned.Value = CType(c_nar.CarRunned, Decimal)
        trkFuel.Value = c_nar.CarFuel
        chkGettetWithout.Checked = c_nar.NoCheck

        RefreshMaster()
        RefreshScheme()
        CtrlQuickSaleImages1.UseDirect()
        CtrlQuickSaleImages1.SetID(c_nar.ID, "", "")
        picDashBoard.ImageLocation = WebHosts.Map(String.Format("http://dashboard.example/services/android/interactive/getdashboard.php?naryad={0}", c_nar.ID))
    End Sub

#Region "Методы изменения значений"
    Private Sub numRunned_ValueChanged(sender As Object, e As EventArgs) Handles numRunned.ValueChanged
        ' Skips saving while controls are being filled programmatically.
        If c_loading Then Return
        With c_nar
            .CarRunned = CType(numRunned.Value, Int32)
            If Not .Save(Nothing) = True Then UI.Error("Не удалось сохранить сведения о пробеге", Nothing)
        End With
    End Sub

    Private Sub trkFuel_EditValueChanged(sender As Object, e As EventArgs) Handles trkFuel.EditValueChanged
        If c_loading Then Return
        With c_nar
            .CarFuel = trkFuel.Value
            If Not .Save(Nothing) = True Then UI.Error("Не удалось сохранить сведения об уровне топлива", Nothing)
        End With
    End Sub

    Private Sub lnkChangeMaster_Click(sender As Object, e As EventArgs) Handles lnkChangeMaster.Click
        Dim f As frmMasterSelect = New frmMasterSelect()
        Dim m As Manager = f.SelectMaster(c_nar.WorkAt)
        If m IsNot Nothing Then
            With c_nar
                .Manager = m.UID
                ' The master label is refreshed only after a successful save.
                If .Save(Nothing) = True Then RefreshMaster() Else UI.Error("Не удалось сменить мастера-приемщика", Nothing)
            End With
        End If
    End Sub

    Private Sub c_nar_RunnedInWork() Handles c_nar.RunnedInWork
        RefreshLockState()
    End Sub

#End Region

    ''' <summary>
    ''' Counts the damage rows for this order. For example, 3 rows gives "(3 повреждений)". Any
    ''' damage or an in-work order locks both the "without inspection" box and the scheme link.
    ''' </summary>
    Private Sub RefreshDamages()
        Dim n As Int32 = Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadDamages] where [wdmNaryad] = {0}", c_nar.ID), False, Nothing)
        lnkViewResults.Text = If(n = 0, "нет повреждений", String.Format("({0} повреждений)", n))
        If n > 0 Or c_nar.IsRunned Then
            chkGettetWithout.Enabled = False
            lnkCarScheme.Enabled = False
        Else
            chkGettetWithout.Enabled = Rights.GetRight("naryad_manualin") = "True"
            lnkCarScheme.Enabled = True
        End If
    End Sub

    Private Sub chkGettetWithout_CheckedChanged(sender As Object, e As EventArgs) Handles chkGettetWithout.CheckedChanged
        ' These two lines run even during loading, so link availability always follows the
        ' checkbox. Later lock refreshes in SetNaryad can still override them.
        lnkViewResults.Enabled = Not chkGettetWithout.Checked
        lnkCarScheme.Enabled = Not chkGettetWithout.Checked
        If c_loading Then Return
        With c_nar
            .NoCheck = chkGettetWithout.Checked
            If Not .Save(Nothing) Then UI.Error("Не удалось сохранить сведения об наличии осмотра", Nothing)
        End With
    End Sub

    Private Sub lnkCarScheme_Click(sender As Object, e As EventArgs) Handles lnkCarScheme.Click
        Dim f As frmCarSchemes = New frmCarSchemes()
        Dim s As CarSchemes = f.SelectScheme()
        If s IsNot Nothing Then
            With c_nar
                ' The old scheme is kept so it can be restored in memory if the save fails.
                Dim oldScheme = .CarScheme
                .CarScheme = s.ID
                If .Save(Nothing) = True Then
                    lnkCarScheme.Text = s.Title
                Else
                    .CarScheme = oldScheme
                    UI.Error("Не удалось сменить схему автомобиля", Nothing)
                End If
            End With
        End If
    End Sub

    Private Sub lnkViewResults_Click(sender As Object, e As EventArgs) Handles lnkViewResults.Click
        Dim frm As frmNaryadInvoiceDamages = New frmNaryadInvoiceDamages()
        If frm.EditDamages(c_nar) Then
            RefreshDamages()
            ' Once damages have been edited, the "without inspection" flag is cleared. c_loading
            ' is raised around the checkbox change so its handler does not save; the save is done
            ' here instead.
            If c_nar.NoCheck Then
                c_loading = True
                chkGettetWithout.Checked = False
                c_loading = False
                With c_nar
                    .NoCheck = False
                    .Save(Nothing)
                End With
            End If
        End If
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' Reloads the order's data, then rebinds it through SetNaryad to refresh every control.
        c_nar.Reload()
        SetNaryad(c_nar)
    End Sub

    Private Sub picDashBoard_Click(sender As Object, e As EventArgs) Handles picDashBoard.Click
        ' The preview opens only after the dashboard image has actually loaded.
        If picDashBoard.Image IsNot Nothing Then
            Dim frm As frmQuickImagePreview = New frmQuickImagePreview()
            frm.ShowImage(picDashBoard.Image)
        End If
    End Sub
End Class
