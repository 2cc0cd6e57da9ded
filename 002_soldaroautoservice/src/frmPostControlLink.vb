' A modal dialog edits a WorkPostControl record that links a work post to a camera, a
' plate-recognition zone on that camera's image, a check interval, an hour window and a manager.
' Edit keeps the record, fills the controls from it and shows the dialog. The post, camera and
' zone links write the user's choice into the record at once and refresh the matching label. btnOK
' checks the record, copies the numeric and manager fields into it and saves it.
Imports soldaro.pos
Imports soldaro.shop
Imports taa.ui
Imports soldaro

Public Class frmPostControlLink
    Private c_link As WorkPostControl
    Public Function Edit(cl As WorkPostControl) As Boolean
        c_link = cl
        LoadInfo()
        ' Returns True only after btnOK saved the record, since that is the only path that sets
        ' DialogResult to OK.
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function
    Private Sub RefreshPost()
        ' A value of 0 or less counts as no post chosen; otherwise the label reads as "division /
        ' post title".
        If c_link.Post > 0 Then
            Dim wp As New WorkPost(c_link.Post)
            Dim dvsn As soldaro.shop.Devision = soldaro.shop.Devisions(wp.Devision)
            lnkPost.Text = String.Format("{0} / {1}", dvsn.Name, wp.Title)
        Else
            lnkPost.Text = "не выбран"
        End If
    End Sub
    Private Sub RefreshCam()
        ' The zone link is enabled only with a camera chosen, because picking a zone needs that
        ' camera's snapshot.
        If c_link.Cam > 0 Then
            lnkArea.Enabled = True
            Dim cam As New soldaro.pos.DevisionCams(c_link.Cam)
            Dim dvsn As soldaro.shop.Devision = soldaro.shop.Devisions(cam.Devision)
            ' The group goes between division and title only when it is non-empty, e.g. "Div /
            ' Gate - Cam1" versus "Div / Cam1".
            If cam.Group <> "" Then
                lnkCam.Text = String.Format("{0} / {1} - {2}", dvsn.Name, cam.Group, cam.Title)
            Else
                lnkCam.Text = String.Format("{0} / {1}", dvsn.Name, cam.Title)
            End If
        Else
            lnkCam.Text = "не выбрана"
            lnkArea.Enabled = False
        End If
    End Sub
    Private Sub RefreshArea()
        ' Width 0 marks an undefined zone. Otherwise X=10, Y=20, Width=300, Height=80 shows "10 x
        ' 20, 300 x 80".
        If c_link.Width = 0 Then
            lnkArea.Text = "не определена"
        Else
            lnkArea.Text = String.Format("{0} x {1}, {2} x {3}", c_link.X, c_link.Y, c_link.Width, c_link.Height)
        End If
    End Sub

    Private Sub LoadInfo()
        RefreshPost()
        RefreshCam()
        RefreshArea()
        numInterval.Value = c_link.Interval
        numHourBegin.Value = c_link.HourBegin
        numHourEnd.Value = c_link.HourEnd

        ' Only managers flagged as workers are listed, and the one whose ID matches the stored
        ' manager is preselected.
        For Each man As soldaro.pos.Manager In soldaro.pos.Managers
            If man.IsWorker Then
                cmbManager.Items.Add(man)
                If man.ID = c_link.Manager Then
                    cmbManager.SelectedItem = man
                End If
            End If
        Next

        ' With no match the first item is selected, so the combo always shows an entry.
        If cmbManager.SelectedIndex = -1 Then
            cmbManager.SelectedIndex = 0
        End If
    End Sub

    Private Sub lnkPost_Click(sender As System.Object, e As System.EventArgs) Handles lnkPost.Click
        Dim wp As WorkPost = New frmWorkPostsSelect().SelectPost("")
        If wp IsNot Nothing Then
            c_link.Post = wp.ID
            RefreshPost()
        End If
    End Sub

    Private Sub lnkCam_Click(sender As System.Object, e As System.EventArgs) Handles lnkCam.Click
        Dim cam As soldaro.pos.DevisionCams = (New soldaro.pos.frmCamSelect).SelectCam("")
        If cam IsNot Nothing Then
            ' A different camera clears the zone, since its coordinates belong to the old camera's
            ' image; picking the same camera again keeps it.
            If cam.ID <> c_link.Cam Then
                With c_link
                    .X = 0
                    .Y = 0
                    .Width = 0
                    .Height = 0
                End With
                RefreshArea()
            End If
            c_link.Cam = cam.ID
            RefreshCam()
        End If
    End Sub

    Private Sub lnkArea_Click(sender As System.Object, e As System.EventArgs) Handles lnkArea.Click
        Dim cam As New soldaro.pos.DevisionCams(c_link.Cam)
        Dim bmp As System.Drawing.Bitmap = cam.GetSnapshot(True)
        Dim sz As New frmSetZone()
        ' The current zone is passed in as the starting area; the form and the snapshot are
        ' disposed once it returns.
        Dim rct As System.Drawing.Rectangle = sz.GetZone(bmp, c_link.X, c_link.Y, c_link.Width, c_link.Height)
        sz.Dispose()
        If bmp IsNot Nothing Then bmp.Dispose()
        ' Nothing for a Rectangle is the all-zero value, so an empty result leaves the stored zone
        ' as it was.
        If rct <> Nothing Then
            With c_link
                .X = rct.X
                .Y = rct.Y
                .Width = rct.Width
                .Height = rct.Height
            End With
            RefreshArea()
        End If
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' Checks run in order, and the first failure warns and keeps the dialog open; a begin hour
        ' equal to the end hour passes.
        If c_link.Post = 0 Then
            UI.Warning("Не выбран пост для контроля")
            Return
        End If
        If c_link.Cam = 0 Then
            UI.Warning("Не выбрана точка контроля")
            Return
        End If
        If c_link.Width = 0 Then
            UI.Warning("Не опеределена зона распознавания гос.номера")
            Return
        End If
        If numHourBegin.Value > numHourEnd.Value Then
            UI.Warning("Не верный временной интервал контроля")
            Return
        End If

        c_link.Interval = numInterval.Value
        c_link.HourBegin = numHourBegin.Value
        c_link.HourEnd = numHourEnd.Value
        ' Any item after the first stores that manager's ID; the first item stores 0.
        If cmbManager.SelectedIndex > 0 Then
            c_link.Manager = cmbManager.SelectedItem.ID
        Else
            c_link.Manager = 0
        End If

        If c_link.Save Then
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            ' On a failed save the session's last exception is shown and the dialog stays open.
            UI.Error(PublicData.Session.LastException)
        End If
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click, Label9.Click, Label8.Click, Label7.Click, Label6.Click

    End Sub
End Class
