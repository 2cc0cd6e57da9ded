' Edits a KPI pay record: a sum in Value, a correction choice under "correct" and a template ID
' under "template". SetZPI binds the FinanceZP, and LoadInfo fills the controls, including the
' active templates read from the KPITemplates table ordered by title. After loading, each
' control's change handler writes straight back to the record.
Imports soldaro.services

Public Class ctrlZPFoundKPI

    Private c_zpi As FinanceZP
    Private c_loading As Boolean = True

    Friend Sub SetZPI(zpi As FinanceZP)
        c_zpi = zpi
        LoadInfo()
    End Sub

    Private Sub LoadInfo()
        ' Set here as well as in the field initializer so the change handlers stay silent every
        ' time LoadInfo runs.
        c_loading = True
        With c_zpi
            numSum.Value = c_zpi.Value
            ' The stored correction is used directly as the combo index, so 1 selects the second
            ' entry. A missing key gives "0", the first entry.
            cmbCorrect.SelectedIndex = CInt(c_zpi.GetEx("correct", "0"))
        End With
        LoadTemplates()
        c_loading = False
    End Sub

    Private Sub LoadTemplates()

        Dim v_reader As SessionReader = PublicData.Session.ExecuteReader(
           "select [kpitID], [kpitTitle] from [dbo].[KPITemplates] where [kpitActive] = 1 order by [kpitTitle]",
            False, Nothing)
        While v_reader.Read

            Dim item As KPITemplate = New KPITemplate(v_reader)
            cmbTemplate.Items.Add(item)
            ' IDs are compared as text against the stored key. If none matches, including when the
            ' key is absent, no template is selected.
            If CStr(item.ID) = c_zpi.GetEx("template", "") Then cmbTemplate.SelectedItem = item
        End While
        v_reader.Close()

    End Sub


    ''' <summary>
    ''' Holds one row's ID and title. ToString returns the title so the combo box displays it.
    ''' </summary>
    Private Class KPITemplate
        Public ID As Integer
        Public Title As String
        Public Sub New(reader As SessionReader)
            Me.ID = reader.Item("kpitID")
            Me.Title = reader.Item("kpitTitle")
        End Sub
        Public Overrides Function ToString() As String
            Return Me.Title
        End Function
    End Class

    Private Sub cmbTemplate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTemplate.SelectedIndexChanged
        If c_loading Then Return
        ' SelectedItem is typed Object, so .ID is resolved late-bound at run time against the
        ' KPITemplate it holds.
        c_zpi.SetEx("template", cmbTemplate.SelectedItem.ID)
    End Sub

    Private Sub numSum_ValueChanged(sender As Object, e As EventArgs) Handles numSum.ValueChanged
        If c_loading Then Return
        c_zpi.Value = numSum.Value
    End Sub

    Private Sub cmbCorrect_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCorrect.SelectedIndexChanged
        If c_loading Then Return
        c_zpi.SetEx("correct", cmbCorrect.SelectedIndex)
    End Sub

End Class
