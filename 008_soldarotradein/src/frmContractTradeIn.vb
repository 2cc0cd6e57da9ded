''' <summary>
''' Edits one contract in a modal dialog. Edit keeps the contract in c_cont, fills the controls from
''' it through LoadInfo, and returns True only when the dialog closes with OK. The organisation and
''' client links open picker forms and write the chosen IDs to the passed contract at once. The
''' title is copied only when Save is clicked, which then persists the contract and closes the
''' dialog.
''' </summary>
Public Class frmContractTradeIn
    ''' <summary>
    ''' Shared by every handler; Edit must set it before the form is shown.
    ''' </summary>
    Private c_cont As shop.Contract

    Public Function Edit(c As shop.Contract) As Boolean
        c_cont = c
        LoadInfo()

        ' Only btnSave sets OK. Closing through btnClose returns False.
        Return (Me.ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK)
    End Function

    Private Sub LoadInfo()
        Me.CtrlPersonalWorkCost1.SetContract(c_cont)
        disPrimary.Contract = c_cont

        With c_cont
            txtTitle.Text = .Title
        End With

        RefreshOrg()
        RefreshClient()
    End Sub

    Private Sub RefreshOrg()
        ' An RS of zero or less counts as none chosen, and the link shows placeholder text.
        If (c_cont.RS > 0) Then
            Dim rs As New shop.OrganisationRS(c_cont.RS, Nothing)
            Dim f As New shop.Organisation(rs.Firm, Nothing)

            lnkOrg.Text = f.Name + " / " + rs.Name
        Else
            lnkOrg.Text = "не указан"
        End If
    End Sub

    Private Sub RefreshClient()
        If (c_cont.Client > 0) Then
            Dim cl As New shop.Client(c_cont.Client, Nothing)

            lnkClient.Text = cl.Name
        Else
            lnkClient.Text = "не указан"
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub lnkOrg_Click(sender As Object, e As EventArgs) Handles lnkOrg.Click
        Dim rs As shop.OrganisationRS

        rs = (New shop.frmFirms).SelectRS()

        ' Nothing means the picker was cancelled, so the contract is left unchanged.
        If (rs IsNot Nothing) Then
            With c_cont
                .RS = rs.ID

                Dim f As New shop.Organisation(rs.Firm)

                lnkOrg.Text = f.Name + " / " + rs.Name
            End With
        End If
    End Sub

    Private Sub lnkClient_Click(sender As Object, e As EventArgs) Handles lnkClient.Click
        Dim cl As shop.Client

        cl = (New shop.frmClientSelect).SelectClient()

        If (cl IsNot Nothing) Then
            With c_cont
                .Client = cl.ID
                ' The picked client is stored as both Client and Getter.
                .Getter = cl.ID

                lnkClient.Text = cl.Name
            End With
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        With c_cont
            .Title = txtTitle.Text

            ' When the save fails, the error is shown and the dialog stays open for another try.
            If (Not .Save(Nothing)) Then
                lordetra.ui.UI.Error(program.Session.LastException, Nothing)
            Else
                If (Not c_cont.IsSigned) Then c_cont.SetSigned(False)

                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        End With
    End Sub
End Class
