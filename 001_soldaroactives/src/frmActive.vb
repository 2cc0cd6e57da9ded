Imports soldaro.pos

Public Class frmActive
    Private c_item As Actives
    Private c_dev As Integer, c_wh As Integer, c_mng As String

    ''' <summary>
    ''' Edit keeps a in c_item and copies its division, warehouse and manager into c_dev, c_wh and
    ''' c_mng, so the link handlers can change them without touching the item. The item itself is
    ''' written only in btnOK_Click. Edit returns True only when that handler saved the item and set
    ''' DialogResult.OK.
    ''' </summary>
    Public Function Edit(ByVal a As Actives) As Boolean
        c_item = a
        With a
            Text = .Definition.Name & If(.IsNew, "", " №" & .ID)
            txtNumber.Text = .ExternalNumber
            txtTitle.Text = .Title
            txtTitle.Enabled = .Definition.HaveTitle
            txtSerial.Text = .Serial
            numPrice.Value = CDec(.Price)
            txtPlace.Text = .Place
            txtComment.Text = .Comment
            chkFree.Checked = .IsFree
            c_dev = .Devision : c_wh = .Warehouse : c_mng = .Manager
            If .Definition.HaveEditor Then pnlEditor.Controls.Add(.Definition.GetEditor(a))
            If Not .IsNew Then
                ' For an existing item, a right whose value is exactly "True" disables OK, or the
                ' two location links. Any other value leaves them enabled.
                btnOK.Enabled = Rights.GetRight("act_discardchanges") <> "True"
                lnkDevision.Enabled = Rights.GetRight("act_changedislocation") <> "True"
                lnkManager.Enabled = lnkDevision.Enabled
            End If
        End With
        ' Runs after c_dev, c_wh and c_mng are set, because both link texts are built only from
        ' those fields.
        RefreshPlace()
        Return ShowDialog() = DialogResult.OK
    End Function

    ''' <summary>
    ''' The division wins over the warehouse. With c_dev = 3 and c_wh = 5 the name of division 3 is
    ''' shown. The warehouse name appears only when c_dev is 0 or less.
    ''' </summary>
    Private Sub RefreshPlace()
        If c_dev > 0 Then
            lnkDevision.Text = shop.Devisions(CStr(c_dev)).Name
        ElseIf c_wh > 0 Then
            lnkDevision.Text = New pos.Warehouse(c_wh).Name
        Else
            lnkDevision.Text = "не указано..."
        End If
        ' Managers are keyed by lower-case UID. An empty or unknown UID shows the placeholder
        ' text.
        lnkManager.Text = If(c_mng <> "" AndAlso ManagersService.Managers.Contains(c_mng.ToLower), CType(ManagersService.Managers(c_mng.ToLower), Manager).Name, "не указан...")
    End Sub

    Private Sub lnkDevision_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDevision.LinkClicked
        Dim d As shop.Devision = New shop.frmDevisionSelect().SelectDevision()
        If d Is Nothing Then Return
        ' A picked division also brings its own warehouse, so the pair stays consistent.
        c_dev = d.ID : c_wh = d.Warehouse
        RefreshPlace()
    End Sub

    Private Sub lnkManager_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkManager.LinkClicked
        Dim m As Manager = New frmManagerSelect().SelectManager()
        If m Is Nothing Then Return
        c_mng = m.UID
        RefreshPlace()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The title is required only when the definition allows a title.
        If txtTitle.Enabled AndAlso txtTitle.Text.Trim = "" Then lordetra.ui.UI.Warning("Не указано наименование") : Return
        With c_item
            .ExternalNumber = txtNumber.Text
            .Title = txtTitle.Text.Trim
            .Serial = txtSerial.Text
            .Price = numPrice.Value
            .Place = txtPlace.Text
            .Comment = txtComment.Text
            .IsFree = chkFree.Checked
            .Devision = c_dev : .Warehouse = c_wh : .Manager = c_mng
            ' On a failed Save the dialog stays open with the entered values, and the error text
            ' comes from Session.LastException.
            If .Save() Then
                DialogResult = DialogResult.OK
            Else
                lordetra.ui.UI.Error("Не удалось сохранить актив: " & Session.LastException.Message)
            End If
        End With
    End Sub
End Class
