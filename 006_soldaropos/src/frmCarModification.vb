' Edits one car modification record in a modal dialog. Edit stores the record in c_mod, fills the
' inputs, and shows the dialog; OK writes the inputs back and saves. The variation title is kept
' in c_prefix and combined with the subtitle or engine volume by GetTitle, both for the live
' preview label and for the saved title. The scheme and maintenance-schedule links change c_mod at
' once, while the other fields change only when OK is pressed.
Imports lordetra.ui

Public Class frmCarModification

    Private c_mod As CarModification
    Private c_prefix As String = ""

    Private Sub BuildBodyHistory()
        ' Offers every body value already stored in the table as a dropdown choice, sorted, while
        ' still allowing free text.
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("select distinct [ccmBody] from [dbo].[CarModification] order by [ccmBody]", False, Nothing)
        While reader.Read
            cmbType.Properties.Items.Add(CStr(reader("ccmBody")))
        End While
        reader.Close()
    End Sub

    ''' <summary>
    ''' c_mod must be assigned before LoadInfo and RefreshReglament, since both read it; returns
    ''' True only when the save succeeded and OK closed the form.
    ''' </summary>
    Public Function Edit(ByVal cm As CarModification) As Boolean
        c_mod = cm
        BuildBodyHistory()
        LoadInfo()
        RefreshReglament()

        Return ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub RefreshScheme()
        ' An ID of zero or below means no scheme is chosen and the default caption is shown.
        If c_mod.CarScheme > 0 Then
            Dim cs As New CarSchemes(c_mod.CarScheme, Nothing)
            lnkScheme.Text = cs.Title
        Else
            lnkScheme.Text = "по умолчанию"
        End If
    End Sub

    Private Sub RefreshReglament()
        If c_mod.Reglament > 0 Then
            Dim wr As New WorkReglament(c_mod.Reglament, Nothing)
            lnkTOs.Text = wr.Title
        Else
            lnkTOs.Text = "Без регламента"
        End If
    End Sub

    Private Sub LoadInfo()
        Dim v As New CarVariation(c_mod.Variation, Nothing)
        ' The variation title prefixes every generated title in GetTitle.
        c_prefix = v.Title

        With c_mod
            txtTitle.Text = CStr(.GetEx("subtitle", ""))
            cmbType.Text = .Body
            numVolume.Value = .Volume
            numPower.Value = .Power
            numYearBegin.Value = .YearBegin
            chkOwn.Checked = .Own
            ' A YearEnd of 0 means the model has no end year, so numYearEnd keeps its designer
            ' value.
            If .YearEnd = 0 Then
                chkHaveEnd.Checked = False
            Else
                chkHaveEnd.Checked = True
                numYearEnd.Value = .YearEnd
            End If
        End With
        RefreshScheme()
        lblProject.Text = GetTitle()
    End Sub

    ''' <summary>
    ''' A non-blank subtitle wins over the engine volume; for example, prefix "X", empty subtitle
    ''' and volume 1600 give "X 1.6", with a decimal comma turned into a dot.
    ''' </summary>
    Private Function GetTitle() As String
        Dim project As String = c_prefix
        If Trim(txtTitle.Text) <> "" Then
            project &= " " & Trim(txtTitle.Text)
        Else
            project &= " " & FormatNumber(numVolume.Value / 1000, 1).Replace(",", ".")
        End If
        Return project
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With c_mod
            ' The title is built from the current inputs, so it matches the preview label.
            .Title = GetTitle()
            .SetEx("subtitle", Trim(txtTitle.Text))
            .Body = Trim(cmbType.Text)
            .Volume = numVolume.Value
            .Power = numPower.Value
            .YearBegin = numYearBegin.Value
            .Own = chkOwn.Checked
            ' Unchecked stores 0, the same "no end year" value that LoadInfo reads.
            If chkHaveEnd.Checked Then
                .YearEnd = numYearEnd.Value
            Else
                .YearEnd = 0
            End If

            ' On failure the dialog stays open, and the session's last exception message is added
            ' when one exists.
            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                Dim addParam As String = ""
                If Not Program.Session.LastException Is Nothing Then
                    addParam = ": " & Program.Session.LastException.Message
                End If
                UI.Error("Не удалось сохранить сведения из-за ошибки" & addParam, Nothing)
            End If
        End With
    End Sub

    Private Sub chkHaveEnd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHaveEnd.CheckedChanged
        numYearEnd.Enabled = chkHaveEnd.Checked
    End Sub

    Private Sub txtTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged
        lblProject.Text = GetTitle()
    End Sub

    Private Sub numVolume_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numVolume.ValueChanged
        lblProject.Text = GetTitle()
    End Sub

    Private Sub lnkScheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkScheme.Click
        Dim fs As New frmCarSchemes
        Dim schm As CarSchemes = fs.SelectScheme()
        ' Closing the picker without a choice resets to the default scheme, whereas lnkTOs_Click
        ' leaves the schedule unchanged in that case.
        If Not schm Is Nothing Then
            c_mod.CarScheme = schm.ID
            lnkScheme.Text = schm.Title
        Else
            c_mod.CarScheme = 0
            lnkScheme.Text = "по умолчанию"
        End If
    End Sub

    Private Sub lnkTOs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkTOs.Click
        Dim fs As New frmCarReglamentSelect
        Dim wr As WorkReglament = fs.SelectReglament
        If Not wr Is Nothing Then
            c_mod.Reglament = wr.ID
            RefreshReglament()
        End If
    End Sub
End Class
