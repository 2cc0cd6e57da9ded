''' <summary>
''' Modal editor for a security request template that sets who a request is expected from, who it is
''' sent to for permission, and an optional end date. Edit stores the template in c_templ, LoadInfo
''' fills the controls from it, and the dialog returns True only after btnOK saves it. The link
''' handlers open picker dialogs and write the chosen IDs straight into c_templ, where 0 means
''' "any". On OK, fields belonging to the unchosen radio option are cleared before saving.
''' </summary>
Public Class frmSecurityTemplate
    Dim c_templ As SecurityRequestTemplates
    Public Function Edit(ByVal temp As SecurityRequestTemplates) As Boolean
        c_templ = temp
        LoadInfo()
        Return Me.ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function
    Private Sub RefreshSourceManager()
        ' Choosing a specific source manager zeroes the warehouse and division, so only one kind
        ' of source is kept; the division link then reads "any".
        Dim man As Manager = ManagersService.ManagerByID(c_templ.SourceManager)
        lnkSourceManager.Text = man.FullName
        c_templ.SourceWH = 0
        c_templ.SourceDevision = 0
        lnkDevision.Text = "Любое"
    End Sub
    Private Sub LoadInfo()
        ' A positive SourceManager selects person mode; otherwise warehouse/division mode is
        ' shown, which may itself be "any".
        If c_templ.SourceManager > 0 Then
            rbtSourceManager.Checked = True
            RefreshSourceManager()
        Else
            rbtSourceDev.Checked = True
            RefreshSourceDev()
            lnkSourceManager.Text = "Любой"
        End If

        If c_templ.DestManager = 0 Then
            rbtDestAny.Checked = True
            lnkDestManager.Text = "Любой"
        Else
            rbtDestManager.Checked = True
            RefreshDestmanager()
        End If

        ' An unset Till equals the default date, so the date picker is left unchecked.
        If c_templ.Till <> Nothing Then
            calTill.Checked = True
            calTill.Value = c_templ.Till
        Else
            calTill.Checked = False
        End If
    End Sub
    Private Sub RefreshDestmanager()
        Dim man As Manager = ManagersService.ManagerByID(c_templ.DestManager)
        lnkDestManager.Text = man.FullName
    End Sub
    Private Sub RefreshSourceDev()
        ' Builds "warehouse / division"; with only a division set, the text starts with " / ", and
        ' with neither it falls back to "any".
        lnkDevision.Text = ""
        If c_templ.SourceWH > 0 Then
            Dim WH As New Warehouse(c_templ.SourceWH, Nothing)
            lnkDevision.Text = WH.Name
        End If
        If (c_templ.SourceDevision > 0) Then
            Dim dev As New Devision(c_templ.SourceDevision, Nothing)
            lnkDevision.Text &= " / " & dev.Name
        End If
        If lnkDevision.Text = "" Then
            lnkDevision.Text = "Любое"
        End If
    End Sub
    Private Sub rbtDev_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtSourceDev.CheckedChanged, rbtSourceManager.CheckedChanged
        ' CheckedChanged fires on both the cleared and the newly checked radio button, so only the
        ' checked one updates the links.
        If sender.Checked = False Then Exit Sub
        lnkDevision.Enabled = rbtSourceDev.Checked
        lnkSourceManager.Enabled = rbtSourceManager.Checked
    End Sub
    Private Sub rbtDestmanager_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtDestAny.CheckedChanged, rbtDestManager.CheckedChanged
        If sender.Checked = False Then Exit Sub
        lnkDestManager.Enabled = rbtDestManager.Checked
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Nothing compared with a numeric ID means 0, so this catches person mode with no manager
        ' picked.
        If rbtSourceManager.Checked And c_templ.SourceManager = Nothing Then
            UI.Warning("Укажите сотрудника от которого ожидается запрос", Nothing)
            Exit Sub
        End If
        If rbtDestManager.Checked And c_templ.DestManager = Nothing Then
            UI.Warning("Укажите сотрудника которому будет отправлен запрос на разрешение операции", Nothing)
            Exit Sub
        End If
        ' Clears the fields of the unselected mode, so a stale manager or warehouse is not saved
        ' together with the other choice.
        If rbtSourceDev.Checked Then
            c_templ.SourceManager = 0
        Else
            c_templ.SourceWH = 0
            c_templ.SourceDevision = 0
        End If
        If rbtDestAny.Checked Then
            c_templ.DestManager = 0
        End If
        If calTill.Checked Then
            c_templ.Till = calTill.Value
        Else
            c_templ.Till = Nothing
        End If
        ' On a failed save, the error is shown and the dialog stays open for another try.
        If c_templ.Save(Nothing) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            UI.Error(Program.Session.LastException, Nothing)
        End If
    End Sub
    Private Sub lnkSourceManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkSourceManager.Click
        Dim dlg As New frmManagerSelect
        Dim man As Manager = dlg.SelectManager
        ' Cancelling the picker keeps the previously chosen manager.
        If man Is Nothing Then Exit Sub
        c_templ.SourceManager = man.ID
        RefreshSourceManager()
    End Sub
    Private Sub lnkDestManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkDestManager.Click
        Dim dlg As New frmManagerSelect
        Dim man As Manager = dlg.SelectManager
        If man Is Nothing Then
            Exit Sub
        End If
        c_templ.DestManager = man.ID
        RefreshDestmanager()
    End Sub
    Private Sub lnkDevision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkDevision.Click
        Dim dlg As New frmDevisionSelect
        Dim ditem = dlg.SelectAny(Nothing)
        ' Unlike the manager pickers, an empty result here resets the source to any warehouse and
        ' division.
        If ditem Is Nothing Then
            c_templ.SourceDevision = Nothing
            c_templ.SourceWH = Nothing
        Else
            If TypeOf (ditem) Is Warehouse Then
                c_templ.SourceWH = ditem.ID
                c_templ.SourceDevision = Nothing
            ElseIf TypeOf (ditem) Is Devision Then
                ' A division brings its own warehouse, so the refreshed link shows both names.
                c_templ.SourceWH = ditem.Warehouse
                c_templ.SourceDevision = ditem.ID
            End If
        End If
        RefreshSourceDev()
    End Sub
End Class
