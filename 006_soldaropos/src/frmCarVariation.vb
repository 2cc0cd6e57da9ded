' Edits one car variation in a modal dialog: Edit loads the variation into the controls, and the
' OK button writes them back and saves. The title is always built as mark and model titles plus an
' optional bracketed subtitle, and lblProject previews it as the user types. The scheme link picks
' a car scheme or resets it to the default.
Imports soldaro.services
Imports lordetra.ui

Public Class frmCarVariation
    Private c_variation As CarVariation
    Private c_modelprefix As String = ""

    ''' <summary>
    ''' Returns True only when btnOK saved the variation and set DialogResult to OK. Closing the
    ''' form any other way returns False.
    ''' </summary>
    Public Function Edit(cv As CarVariation) As Boolean
        c_variation = cv

        TextServices.AddTextServices(txtTitle)

        ' LoadInfo and RefreshScheme both read c_variation, so it must be assigned first.
        LoadInfo()
        RefreshScheme()
        Return Me.ShowDialog() = Windows.Forms.DialogResult.OK
    End Function

    Private Sub RefreshScheme()
        If (c_variation.CarScheme > 0) Then
            Dim scheme = New CarSchemes(c_variation.CarScheme, Nothing)
            lnkScheme.Text = scheme.Title
        Else
            lnkScheme.Text = "по умолчанию"
        End If
    End Sub

    Private Sub LoadInfo()
        Dim model = New CarModels(c_variation.Model, Nothing)
        Dim mark = New CarMarks(model.Mark, Nothing)
        ' This prefix is reused by RefreshProject and btnOK_Click to rebuild the title.
        c_modelprefix = mark.Title & " " & model.Title
        Dim st = ""

        With (c_variation)
            ' With no stored subtitle, it is taken from the title. For example, with prefix "Audi
            ' A4" (length 7), the title "Audi A4 (B5)" gives Mid from position 8 = " (B5)", which
            ' is trimmed to "(B5)" and stripped to "B5".
            If (.GetEx("subtitle", "") = "") Then

                If (.Title.StartsWith(c_modelprefix)) Then
                    st = Trim(Mid(.Title, c_modelprefix.Length + 1))
                Else
                    st = (.Title)
                End If

                If (st.StartsWith("(")) Then st = st.Remove(0, 1)
                If (st.EndsWith(")")) Then st = st.Remove(st.Length - 1, 1)
                st = Trim(st)
                txtTitle.Text = st
            Else
                txtTitle.Text = .GetEx("subtitle", "")
            End If

            numYearBegin.Value = (CDec(.YearBegin))

            ' YearEnd 0 means production has no end year.
            If (.YearEnd > 0) Then
                chkHaveEnd.Checked = True
                numYearEnd.Enabled = True
                numYearEnd.Value = (CDec(.YearEnd))
            Else
                chkHaveEnd.Checked = False
                numYearEnd.Enabled = False
            End If

        End With

        RefreshProject()
    End Sub

    Private Sub RefreshProject()
        If (Trim(txtTitle.Text) <> "") Then
            lblProject.Text = c_modelprefix & " (" & Trim(txtTitle.Text) & ")"
        Else
            lblProject.Text = c_modelprefix
        End If
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' A begin year of exactly 1900 is rejected. The end-year check applies only when the end
        ' year is enabled.
        If (numYearBegin.Value = 1900) Then UI.Warning("Не верный интервал прозводства модели", Nothing) : Exit Sub
        If (chkHaveEnd.Checked And numYearBegin.Value > numYearEnd.Value) Then UI.Warning("Не верный интервал прозводства модели", Nothing) : Exit Sub

        With (c_variation)
            .SetEx("subtitle", Trim(txtTitle.Text))

            If (.GetEx("subtitle", "") <> "") Then
                ' Uses the same format that LoadInfo parses and RefreshProject previews.
                .Title = c_modelprefix & " (" & .GetEx("subtitle", "") & ")"
            Else
                .Title = c_modelprefix
            End If

            .YearBegin = CInt(numYearBegin.Value)

            If (chkHaveEnd.Checked) Then
                .YearEnd = CInt(numYearEnd.Value)
            Else
                .YearEnd = 0
            End If

            If .Save(Nothing) Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                ' The session's last exception message is appended only when one exists.
                Dim ex = "" : If (Not Program.Session.LastException Is Nothing) Then ex = ": " & Program.Session.LastException.Message
                UI.Error("Не удалось сохранить сведения из-за ошибки" & ex, Nothing)
            End If

        End With
    End Sub

    Private Sub chkHaveEnd_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkHaveEnd.CheckedChanged
        numYearEnd.Enabled = chkHaveEnd.Checked
    End Sub

    Private Sub txtTitle_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTitle.TextChanged
        RefreshProject()
    End Sub

    Private Sub lnkScheme_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkScheme.LinkClicked
        Dim form = New frmCarSchemes

        Dim scheme = form.SelectScheme()

        If (Not scheme Is Nothing) Then

            With (c_variation)
                ' The scheme is changed on the variation object immediately, but it is saved only
                ' through btnOK.
                .CarScheme = scheme.ID
            End With

            lnkScheme.Text = scheme.Title
        Else
            ' Cancelling the selection resets the scheme to 0, which RefreshScheme also shows as
            ' the default label.
            c_variation.CarScheme = 0
            lnkScheme.Text = "по умолчанию"
        End If
    End Sub
End Class
