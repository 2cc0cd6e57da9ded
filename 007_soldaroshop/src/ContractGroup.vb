''' <summary>
''' Shows the contract's Group in txtGroup and fills the dropdown from dbo.contract_GetGroups; when
''' the contract raises PreSave, the trimmed text is written back.
''' </summary>
Public Class ContractGroup
    Private WithEvents c_cont As Contract
    Public Sub SetContract(ByVal c As Contract)
        c_cont = c
        If c_cont IsNot Nothing Then
            txtGroup.Text = c_cont.Group
            ' Groups are fetched only while the list is empty, so later contracts reuse the loaded
            ' items.
            If txtGroup.Properties.Items.Count = 0 Then
                Program.Session.ExecuteReader("exec dbo.contract_GetGroups", AddressOf FillGroups, 60)
            End If
        End If
    End Sub

    Private Sub c_cont_PreSave(sender As Object, ByRef cancel As Boolean) Handles c_cont.PreSave
        c_cont.Group = txtGroup.Text.Trim
    End Sub
    Private Sub FillGroups(ByVal e As soldaro.services.Session.ReaderArgs)
        If e.IsOk Then
            Do While e.Read
                txtGroup.Properties.Items.Add(e.Values("contGroup"))
            Loop
        End If
    End Sub

End Class
