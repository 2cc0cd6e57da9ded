' Modal dialog that edits a WorkCatalog: Edit keeps the object, copies title, code and active flag
' into the controls and returns True only when the dialog closes with OK, which happens after a
' successful save.
Imports taa.ui

Public Class frmWorkCatalog
    Private c_cat As WorkCatalog

    Public Function Edit(c As WorkCatalog) As Boolean
        c_cat = c
        LoadInfo()
        Return (ShowDialog() = System.Windows.Forms.DialogResult.OK)
    End Function

    Private Sub LoadInfo()
        With c_cat
            txtTitle.Text = .Title
            txtCode.Text = .ExternalID
            chkActive.Checked = .Active
        End With
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' A blank or whitespace-only title or code shows a warning and keeps the dialog open.
        If txtTitle.Text.Trim = "" Then
            UI.Warning("Не указано наименование каталога", Nothing)
            Exit Sub
        End If
        If txtCode.Text.Trim = "" Then
            UI.Warning("Не указано код модели автомобиля", Nothing)
            Exit Sub
        End If

        With c_cat
            .Title = txtTitle.Text
            .ExternalID = txtCode.Text
            .Active = chkActive.Checked
            ' The object's properties are assigned before Save, so a failed save leaves them
            ' edited while the form stays open and shows Session.LastException's message.
            If .Save(Nothing) Then
                DialogResult = DialogResult.OK
                Close()
            Else
                UI.Error(String.Format("Ошибка при сохранении изменений: {0}", Session.LastException.Message), Nothing)
            End If
        End With
    End Sub
End Class
