' Dialog for editing one Warehouse record as a shop: EditWarehouse keeps the object in c_shop,
' fills the controls through LoadInfo and shows the form modally. The link labels open picker
' forms and write the chosen director, firm or town straight into c_shop. SetData copies the
' edited text and check fields back, and the OK button saves only when c_shop reports a change.
' The divisions grid is loaded from the database by warehouse ID, and each row keeps its Devision
' object so the double-click handler can open it in frmDevision and reload the list after a
' confirmed edit.
Imports System.IO, System.Collections.Generic
Imports soldaro.exceed
Imports lordetra.ui
Imports soldaro.services
Imports soldaro.pos

Public Class frmShop

    Private WithEvents c_shop As Warehouse
    Public Function EditWarehouse(ByVal wh As Warehouse) As Boolean

        c_shop = wh
        AddTextServices(txtName)
        LoadInfo()

        ' Returns True only when btnOK_Click has set DialogResult to OK, whether or not anything
        ' was saved.
        Return ShowDialog(UI.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub LoadDirector()
        With c_shop

            ' The director is kept as a manager key under the "director" extra field, and a
            ' missing field reads as an empty string; a key not found in ManagersService.Managers
            ' shows the placeholder text.
            If ManagersService.Managers.Contains(.GetEx("director", "")) Then
                Dim man As Manager = CType(ManagersService.Managers(.GetEx("director", "")), Manager)
                lnkDirector.Text = man.FullName
            Else
                lnkDirector.Text = "Не указан"
            End If
        End With
    End Sub

    Private Sub RefreshAssignedFirm()
        ' An AssignedFirm of 0 means no firm is linked, so no Organisation is built.
        If c_shop.AssignedFirm = 0 Then
            lnkFirm.Text = "Не указана"
        Else
            Dim org As New Organisation(c_shop.AssignedFirm, Nothing)
            lnkFirm.Text = org.Name
        End If
    End Sub

    Private Sub RefreshRown()
        ' Only a positive Town ID is looked up; zero or negative shows the placeholder.
        If c_shop.Town > 0 Then
            Dim t As New Towns(c_shop.Town, Nothing)
            lnkTown.Text = t.Title
        Else
            lnkTown.Text = "не указан"
        End If
    End Sub

    Private Sub LoadInfo()
        With c_shop
            txtName.Text = .Name
            chkIsOn.Checked = .Active
            txtAddress.Text = .Address
            txtTelephone.Text = .Telephone
            txtShot.Text = .ShotName
            txtCoords.Text = .Coords
            numJalsania.Value = .JalsaniaID

            ' Only the exact text "True" ticks the box; any other stored value leaves the checkbox
            ' as it already was.
            If .GetEx("endsisolation", "") = "True" Then chkIsolateEnds.Checked = True

            RefreshAssignedFirm()
            ctrlMail.SetSettings(.Mail)
            LoadDirector()
            RefreshRown()

        End With

        ' Runs after the fields so the grid reflects the current c_shop.ID.
        LoadDeivsions()
    End Sub

    ''' <summary>
    ''' Writes only the plain fields and the isolation flag; director, firm and town were already
    ''' set on c_shop by their link handlers.
    ''' </summary>
    Private Function SetData() As Boolean
        With c_shop
            .Name = txtName.Text
            .Active = chkIsOn.Checked
            .Address = txtAddress.Text
            .Telephone = txtTelephone.Text
            .ShotName = txtShot.Text
            .SetEx("endsisolation", chkIsolateEnds.Checked)
            .Coords = txtCoords.Text
            .JalsaniaID = CInt(numJalsania.Value)
        End With

        Return True
    End Function

    Private Sub LoadDeivsions()
        ' Lists the divisions whose otdWarehouse equals this shop's ID, sorted by name, and hands
        ' the reader to ReadDevisions.
        Program.Session.ExecuteReader("select * from shop_interf_devisionlist where otdWarehouse = " & c_shop.ID & " order by otdName", AddressOf ReadDevisions, 60)
    End Sub
    Private Sub ReadDevisions(ByVal sqlRead As Session.ReaderArgs)

        ' Clearing first keeps a refresh from appending duplicate rows.
        grdDevisions.DataRows.Clear()

        Do While sqlRead.Read
            Dim row As Xceed.Grid.DataRow = grdDevisions.DataRows.AddNew
            Dim val As New Devision(sqlRead)
            ' The Devision kept in Tag is what EditDevision later passes to frmDevision.
            row.Tag = val
            With row
                .Cells("itmName").Value = val.Name
                ' Point types are keyed by the type number as a string; an unknown type shows the
                ' undefined label.
                If Program.PointTypes.Contains(CStr(val.Type)) Then
                    Dim t As PointType = CType(Program.PointTypes.Item(CStr(val.Type)), PointType)
                    .Cells("itmType").Value = t.Name
                Else
                    .Cells("itmType").Value = "Неопределено"
                End If
                ' Inactive divisions stay in the list but are drawn in grey.
                If sqlRead.Values("otdActive") = False Then
                    .ForeColor = Color.Gray
                End If
                If Not IsDBNull(sqlRead.Values("bndTitle")) Then
                    .Cells("otdOfficial").Value = CStr(sqlRead.Values("bndTitle"))
                End If

                ' Commits the new row so the grid keeps it.
                .EndEdit()
            End With
        Loop
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not SetData() Then
            Exit Sub
        End If
        ' An unchanged record is not saved but still closes with OK, so EditWarehouse returns
        ' True.
        If c_shop.Changed Then
            If c_shop.Save(Nothing) Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                UI.Error("Не удалось сохранить изменения", Nothing)
            End If
        Else
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadDeivsions()
    End Sub

    ''' <summary>
    ''' The sender is the clicked name cell, whose ParentRow carries the Devision stored by
    ''' ReadDevisions.
    ''' </summary>
    Private Sub EditDevision(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick
        Dim frm As New frmDevision
        If frm.EditDevision(sender.ParentRow.Tag) Then LoadDeivsions()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' A new shop is saved first so that c_shop.ID can be written into the division's Warehouse
        ' field; if saving fails, no division is created.
        If c_shop.IsNew Then
            If Not SetData() Then
                tabPrimary.SelectedTab = tapPrimary
                Exit Sub
            End If
            If Not c_shop.Save(Nothing) Then
                UI.Error("Для прикрепления подразделения к торговой точке, ее необходимо сохранить, что сделать не удалось из-за ошибки. Повторите попытку, если ошибка сохранится - обратитесь к администратору.", Nothing)
                Exit Sub
            End If
        End If
        ' Builds an unsaved division (ID 0) of Store type with empty name and prefix, and the grid
        ' is reloaded only if the editor confirms.
        Dim val As New Devision(0)
        With val
            .Warehouse = c_shop.ID
            .Type = lordetra.services.Devision.DevisionType.Store
            .Name = ""
            .Prefix = ""
            .MainWorker = 0
            .SaleContract = 0
        End With
        Dim frm As New frmDevision
        If frm.EditDevision(val) Then LoadDeivsions()
    End Sub

    Private Sub lnkDirector_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDirector.LinkClicked
        Dim frm As New frmManagerSelect
        Dim man As Manager = frm.SelectManager

        If Not man Is Nothing Then
            ' Stores the manager's UID, the same key LoadDirector looks up.
            c_shop.SetEx("director", man.UID)
            LoadDirector()
        End If
    End Sub

    Private Sub lnkFirm_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFirm.LinkClicked
        Dim frmOrg As New frmFirms

        Dim org As Organisation = frmOrg.SelectFirm

        If Not org Is Nothing Then
            c_shop.AssignedFirm = org.ID
            RefreshAssignedFirm()
        End If
    End Sub

    Private Sub lnkTown_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTown.LinkClicked
        Dim frmTown As New frmTowns
        Dim town As Towns = frmTown.SelectTown


        If Not town Is Nothing Then
            With c_shop
                .Town = town.ID
                ' The label is set from the picked town directly rather than through RefreshRown.
                lnkTown.Text = town.Title
            End With

        End If
    End Sub

    Private Sub tapPrimary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tapPrimary.Click

    End Sub
End Class
