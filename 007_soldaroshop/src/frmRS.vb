' Edits one account record of the OrganisationRS type and manages its links to divisions. EditRS
' stores the record in c_rs, fills the controls and the links grid, then shows the dialog modally.
' OK validates the fields, copies them back into c_rs and saves. The dialog closes with OK only
' when Save succeeds. Choosing a bank changes c_rs.BIK at once, and adding or deleting links runs
' SQL immediately and reloads the grid, whether or not OK is pressed later.
Imports soldaro.pos

Public Class frmRS
    Private c_rs As OrganisationRS
    ''' <summary>
    ''' Returns True only when btnOK set DialogResult to OK after a successful Save. c_rs must be
    ''' assigned before LoadInfo and LoadLinks read it.
    ''' </summary>
    Public Function EditRS(ByVal r As OrganisationRS) As Boolean
        c_rs = r
        LoadInfo()
        LoadLinks()
        Return Me.ShowDialog(lordetra.ui.UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function
    Private Sub refreshBank()
        Dim b As New OrganisationBank(c_rs.BIK, Nothing)
        lnkBank.Text = b.Shot & ", БИК:" & b.ID
    End Sub
    Private Sub LoadInfo()
        With c_rs
            txtName.Text = .Name
            txtRS.Text = .Number
            calBegin.Text = .sOpen
            refreshBank()
            ' A Nothing Closed date leaves the close-date picker unchecked, and btnOK maps an
            ' unchecked picker back to Nothing.
            If .Closed = Nothing Then
                calClosed.Checked = False
            Else
                calClosed.Value = .Closed
            End If
        End With
    End Sub
    ''' <summary>
    ''' Both checks always run, so every failing field shows its error together. The name needs at
    ''' least 5 characters and the number exactly 20, so 19 or 21 fail.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim err As Boolean = False
        errProv.Clear()

        If txtName.TextLength < 5 Then
            errProv.SetError(txtName, "Не указано наименование расчетного счета")
            err = True
        End If
        If Not txtRS.TextLength = 20 Then
            errProv.SetError(txtRS, "Верный номер расчетного счета")
            err = True
        End If
        Return Not err
    End Function
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If Not CheckData() Then Exit Sub
        With c_rs
            .Name = txtName.Text
            .Number = txtRS.Text
            .sOpen = calBegin.Value
            If calClosed.Checked = False Then
                .Closed = Nothing
            Else
                .Closed = calClosed.Value
            End If
            ' On a failed Save the dialog stays open, while c_rs already holds the edited values.
            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                lordetra.ui.UI.Alert("Не удалось сохранить изменения", Nothing)
            End If
        End With
    End Sub

    Private Sub lnkBank_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBank.LinkClicked
        Dim banker As New frmBanks
        Dim b As OrganisationBank = banker.SelectBank(Nothing)
        If Not (b Is Nothing) Then
            ' The new BIK goes into c_rs before OK is pressed, and refreshBank then redraws the
            ' link text from it.
            c_rs.BIK = b.ID
            refreshBank()
        End If
    End Sub

    Private Sub LoadLinks()
        ' The query filter is built by concatenating c_rs.ID, and rows come ordered by whName and
        ' then otdName.
        Program.Session.ExecuteReader("select * from dbo.org_RSLinks where [orslRS] = " & c_rs.ID & " order by whName, otdName", _
        Sub(e As soldaro.services.Session.ReaderArgs)
            If (e.IsOk) Then
                With grdLinks
                    ' The grid is cleared and refilled between BeginInit and EndInit. Each row's
                    ' Tag keeps orslID, which btnDelete reads back.
                    .BeginInit()
                    .DataRows.Clear()
                    Do While (e.Read())
                        Dim ro As Xceed.Grid.DataRow = .DataRows.AddNew
                        ro.Tag = e.Values("orslID")
                        ro.Cells("itmDev").Value = CStr(e.Values("whName"))
                        ro.Cells("itmOtd").Value = CStr(e.Values("otdName"))
                        ro.EndEdit()
                    Loop
                    .EndInit()
                End With
            End If
        End Sub, 60)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim d As Devision = New frmDevisionSelect().SelectDevision(Nothing)
        If (Not d Is Nothing) Then
            Program.Session.Execute("insert into [dbo].[OrganisationRSLink] ([orslRS], [orslDev]) values (" & c_rs.ID & ", " & d.ID & ")", False, Nothing)
            ' Success is judged by Session.LastException being Nothing after Execute. Only then is
            ' the grid reloaded.
            If Program.Session.LastException Is Nothing Then
                LoadLinks()
            Else
                lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
            End If
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim list As String = ""
        ' Tags of the selected data rows are joined with commas, so ids 3 and 7 give "3,7". Other
        ' row types are skipped, and an empty list runs no delete.
        For Each o In grdLinks.SelectedRows
            If TypeOf (o) Is Xceed.Grid.DataRow Then
                list &= If(list = "", "", ",") & o.Tag
            End If
        Next
        If list <> "" Then
            Program.Session.Execute("delete from [dbo].[OrganisationRSLink] where [orslID] in (" & list & ")", False, Nothing)
            If Program.Session.LastException Is Nothing Then
                LoadLinks()
            Else
                lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
            End If
        End If
    End Sub

End Class
