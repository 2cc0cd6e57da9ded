' Edits a car scheme record in a modal dialog: Edit copies the record's fields into the form,
' shows it and reports whether the record was saved. For a new scheme the user must pick an image
' file that passes an exact size check. On OK, that image is uploaded to a web host under the
' record's lowercase GUID, and the record is saved only after the upload succeeds. An existing
' scheme keeps its image, which is shown by name only.
Imports soldaro.core
Imports taa.ui

Public Class frmCarScheme

    Private c_sch As CarSchemes
    ''' <summary>
    ''' Path of the last image that passed CheckImage; while empty, a new scheme cannot be saved.
    ''' </summary>
    Private c_selected As String = ""
    ''' <summary>
    ''' Reason for the last CheckImage failure, appended to the error shown in lnkFile_Click.
    ''' </summary>
    Private c_lastecheck As String = ""

    Public Function Edit(ByVal s As CarSchemes) As Boolean


        c_sch = s

        LoadInfo()
        ' True only when btnOK_Click set DialogResult to OK after a successful Save.
        Return ShowDialog() = Windows.Forms.DialogResult.OK

    End Function

    Private Sub LoadInfo()

        With c_sch

            If .IsNew Then
                lnkFile.Enabled = True
            Else
                ' An existing scheme's image cannot be replaced here, so the link only shows the
                ' file name built from its GUID.
                lnkFile.Enabled = False
                lnkFile.Text = .GUID.ToString.ToLower + ".png"
            End If

            txtTitle.Text = .Title
            txtComment.Text = .Comment
            chkActive.Checked = .Active

        End With

    End Sub

    ''' <summary>
    ''' Returns True only for exactly 1140 x 605 pixels. For example, 1140 x 600 fails and the sizes
    ''' are recorded in c_lastecheck; a file that fails to load also returns False.
    ''' </summary>
    Private Function CheckImage(ByVal ip As String) As Boolean

        c_lastecheck = ""
        Dim b As Image

        Try
            b = Image.FromFile(ip)

        Catch e As Exception
            c_lastecheck = "Не возможно загрузить выбранный файл изображения: " + e.Message
            Return False
        End Try

        If (b.Width <> 1140) Or (b.Height <> 605) Then
            c_lastecheck = "изображение должно быть размером: 1140 х 605 пикселей (выбранное: " + CStr(b.Width) + " x " + CStr(b.Height) + ")"
            b.Dispose()
            Return False
        End If

        b.Dispose()
        Return True

    End Function

    Private Sub lnkFile_Click(sender As Object, e As EventArgs) Handles lnkFile.Click

        If dlgImage.ShowDialog() = Windows.Forms.DialogResult.OK Then

            If CheckImage(dlgImage.FileName) Then
                c_selected = dlgImage.FileName
                Dim f As New IO.FileInfo(c_selected)
                lnkFile.Text = f.Name
            Else
                UI.Error("Выбранный файл не подходит для использования как схема автомобиля: " + c_lastecheck, Nothing)
            End If

        End If

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        With c_sch

            If txtTitle.Text = "" Then
                UI.Warning("Укажите наименование схемы", Nothing)
                Exit Sub
            End If

            .Title = txtTitle.Text
            .Comment = txtComment.Text
            .Active = chkActive.Checked

            If .IsNew Then

                If c_selected = "" Then
                    UI.Warning("Укажите файл схемы", Nothing)
                    Exit Sub
                End If

                Dim c As New Net.WebClient

                Try
                    c.Headers.Set(Net.HttpRequestHeader.ContentType, "image/png")
                    ' The lowercase GUID is appended to the URL, matching the name LoadInfo shows
                    ' for saved schemes. Any server reply other than exactly "OK" aborts the save.
                    Dim s As String = System.Text.Encoding.Default.GetString(c.UploadFile(WebHosts.Map("http://uploads.example/images/doccarscheme/upload.php?id=") + .GUID.ToString.ToLower, c_selected))
                    If s <> "OK" Then
                        UI.Error("Ошибка при обработке файла: " + s, Nothing)
                        Exit Sub
                    End If

                Catch ee As Exception
                    UI.Error("Не удалось загрузить схему на сервер: " + ee.Message, Nothing)
                    Exit Sub
                Finally
                    c.Dispose()
                End Try

            End If


            ' Reached only after the upload succeeded, so a new scheme is never saved without its
            ' image; on failure the dialog stays open.
            If .Save(Nothing) Then
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                Dim s As String = ""
                If Program.Session.LastException IsNot Nothing Then s = ":  " + Program.Session.LastException.Message
                UI.Error("Не удалось загрегистрировать схему" + s, Nothing)
            End If

        End With

    End Sub

End Class
