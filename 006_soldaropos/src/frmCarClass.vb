' Modal dialog that edits a CarClass's title and filter. Edit fills the text boxes and shows the
' form; OK writes the trimmed values back and saves, and the dialog closes with OK only if the
' save succeeds.
Imports lordetra.ui.UI

Public Class frmCarClass
    Private c_class As CarClass

    Public Function Edit(ByVal c As CarClass)
        c_class = c
        LoadInfo()
        Return Me.ShowDialog() = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        txtName.Text = c_class.Title
        txtFilter.Text = c_class.Filter
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' A blank or whitespace-only name is refused and the dialog stays open.
        If txtName.Text.Trim = "" Then
            Warning("Укажите наименование класса", Nothing)
            Return
        End If

        ' сохраняем
        With c_class
            .Title = txtName.Text.Trim
            .Filter = txtFilter.Text.Trim
            If .Save() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                Dim exc As String = ""
                If Not Session.LastException Is Nothing Then exc = ": " & Session.LastException.Message
                [Error]("Ошибка при сохранении" & exc, Nothing)
            End If
        End With
    End Sub
End Class
