''' <summary>
''' Edits a Contract in a modal dialog: Edit stores the contract, fills the controls from it, clears
''' the loading flag and reports True only when the dialog closes with OK. The client and the end
''' date are written to the contract as soon as they change. The manager and the unlimited flag are
''' written only on save, which also sets the getter and output time and marks the contract
''' unsigned.
''' </summary>
Public Class frmContractTypeZP
    Private c_cont As Contract
    ''' <summary>
    ''' Stays True while LoadInfo fills the controls, so calTill_ValueChanged does not copy the
    ''' loaded date back into the contract.
    ''' </summary>
    Private c_loading As Boolean = True
    Public Function Edit(ByVal c As Contract) As Boolean
        c_cont = c
        LoadInfo()
        c_loading = False
        Return (Me.ShowDialog(lordetra.ui.UI.PrimaryWindow) = Windows.Forms.DialogResult.OK)
    End Function
    Private Sub LoadInfo()
        disDiscounts.Contract = c_cont
        RefreshFirm()
        LoadManagers()
        ' A missing "unlimited" key defaults to "False", so the box starts unchecked.
        chkUnlim.Checked = c_cont.GetEx("unlimited", "False")

        ' An empty EndDate means the contract has no end date, shown as an unchecked picker.
        If c_cont.EndDate = Nothing Then
            calTill.Checked = False
        Else
            calTill.Checked = True
            calTill.Value = c_cont.EndDate
        End If

        CtrlPersonalWorkCost1.SetContract(c_cont)
    End Sub

    Private Sub lnkClient_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClient.LinkClicked
        Dim ff As New frmFirms
        Dim rs = ff.SelectRS
        If rs IsNot Nothing Then
            c_cont.RS = rs.ID
            RefreshFirm()
        End If
    End Sub

    Private Sub LoadManagers()
        ' Lists working managers plus the contract's current manager, so an existing assignment
        ' stays selectable. Single quotes in the UID are doubled before being placed in the SQL.
        Dim rd As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from [dbo].[Managers] where mngIsWorker = 1 or mngUID = '" & Replace(c_cont.GetEx("manager", ""), "'", "''") & "' order by [mngName]", False, Nothing)
        Do While rd.Read
            Dim manager As New pos.Manager(rd)
            cmbUser.Items.Add(manager)
            If manager.UID = c_cont.GetEx("manager", "") Then
                cmbUser.SelectedItem = manager
            End If
        Loop
        rd.Close()
    End Sub
    Private Sub RefreshFirm()
        ' RS 0 means no client is chosen.
        If c_cont.RS = 0 Then
            lnkClient.Text = "не выбрано"
        Else
            Dim rs As New OrganisationRS(c_cont.RS, Nothing)
            Dim org As New Organisation(rs.Firm, Nothing)
            ' Falls back to the account number when the account has no name.
            lnkClient.Text = org.Name + ", " + If(rs.Name = "", rs.Number, rs.Name)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If cmbUser.SelectedItem Is Nothing Then
            lordetra.ui.UI.Warning("Не выбран связанный пользователь", Nothing)
            Return
        End If
        ' An item with ID 0 is rejected the same way as no selection.
        If cmbUser.SelectedItem.ID = 0 Then
            lordetra.ui.UI.Warning("Не выбран связанный пользователь", Nothing)
            Return
        End If
        With c_cont
            Dim manager As soldaro.pos.Manager = cmbUser.SelectedItem
            .Getter = .Client
            .Outputed = Now()
            .SetEx("manager", manager.UID)
            .SetEx("unlimited", CStr(chkUnlim.Checked))

            ' If saving fails, the fields set above stay changed on the in-memory contract.
            If Not .Save(Nothing) Then
                lordetra.ui.UI.Alert("Не удалось сохранить: " & Program.Session.LastException.Message, Nothing)
                Return
            Else
                .SetSigned(False)
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            End If
        End With
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frmContractTypeZP_PreviewKeyDown(sender As Object, e As Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            Close()
        End If
    End Sub

    Private Sub calTill_ValueChanged(sender As Object, e As EventArgs) Handles calTill.ValueChanged
        If c_loading Then
            Return
        End If

        If calTill.Checked Then
            c_cont.EndDate = calTill.Value
        Else
            c_cont.EndDate = Nothing
        End If

    End Sub
End Class
