Imports lordetra.ui

Public Class frmClientCompareActSigner

    ''' <summary>
    ''' The act being edited. Edit sets it before the dialog opens, and LoadInfo and the OK handler
    ''' both read it.
    ''' </summary>
    Private c_act As ClientCompareActs

    ''' <summary>
    ''' Loads the act's stored signer fields into the controls and shows the form modally. Returns
    ''' True only when OK saved the act and closed the form.
    ''' </summary>
    Public Function Edit(ByVal act As ClientCompareActs) As Boolean
        c_act = act
        LoadInfo()
        Return Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        Dim act = c_act

        cmbFIO.Text = act.GetEx("signfio", "")
        txtDolgn.Text = act.GetEx("signdolgn", "")

        ' When "signustav" is missing it defaults to "True", so a fresh act starts on the charter
        ' option. The document number and date are loaded only in the other case.
        If act.GetEx("signustav", "True") = "True" Then
            rbtUstav.Checked = True
        Else
            rbtDov.Checked = True
            txtDov.Text = act.GetEx("signdoc", "")
            ' The stored date is parsed with CDate from the short date string that the OK handler
            ' writes. When nothing is stored, today is used.
            calDate.Value = CDate(act.GetEx("signdocdate", CStr(Today)))
        End If

        act = Nothing
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The signer's name is required. If it is blank, a warning is shown and the form stays
        ' open.
        If cmbFIO.Text.Trim = "" Then
            UI.Warning("Укажите ФИО ответственного за подписание, со стороны контрагента, акта лица.", Nothing)
        Else
            Dim act = c_act

            act.SetEx("signfio", cmbFIO.Text.Trim)
            act.SetEx("signdolgn", txtDolgn.Text.Trim)

            If rbtUstav.Checked Then
                ' Under the charter option, any earlier signdoc and signdocdate values are left as
                ' they are, not cleared.
                act.SetEx("signustav", "True")
            Else
                act.SetEx("signustav", "False")
                act.SetEx("signdoc", txtDov.Text.Trim)
                act.SetEx("signdocdate", calDate.Value.ToShortDateString)
            End If


            If act.Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                ' When the save fails, the dialog stays open and shows the session's last
                ' exception.
                UI.Error(Program.Session.LastException, Nothing)
            End If

            act = Nothing
        End If
    End Sub

    ''' <summary>
    ''' This runs on both check and uncheck, so the document number and date can be edited only
    ''' while rbtDov is selected.
    ''' </summary>
    Private Sub rbtDov_CheckedChanged(sender As Object, e As EventArgs) Handles rbtDov.CheckedChanged
        txtDov.Enabled = rbtDov.Checked
        calDate.Enabled = rbtDov.Checked
    End Sub
End Class
