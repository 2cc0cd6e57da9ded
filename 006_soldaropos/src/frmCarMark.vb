' Modal dialog for editing the title and import flag of a CarMarks object. Edit copies the values
' into the controls, shows the form and reports whether it closed with OK, which btnOK sets only
' after a successful save.
Imports soldaro.services
Imports lordetra.ui.UI

Public Class frmCarMark

    Private c_mark As CarMarks

    Public Function Edit(ByVal m As CarMarks) As Boolean
        c_mark = m
        LoadInfo()

        soldaro.services.TextServices.AddTextServices(txtTitle)

        Return Me.ShowDialog = Windows.Forms.DialogResult.OK
    End Function
    Private Sub LoadInfo()
        With c_mark
            txtTitle.Text = .Title
            chkImport.Checked = .Import

            If Not .Own Then
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rejects a blank or whitespace-only title before touching the object, then writes the trimmed
    ''' title back.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click

        If Trim(txtTitle.Text).Length = 0 Then
            [Error]("Не указано наименование марки", Nothing)
            Exit Sub
        End If
        With c_mark
            .Title = Trim(txtTitle.Text)
            .Import = chkImport.Checked


            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                Dim m As String = ""
                ' Appends the session's last error text when there is one.
                If Not Session.LastException Is Nothing Then m = ": " & Session.LastException.Message
                [Error]("Не удалось сохранить сведения из-за ошибки" & m, Nothing)
            End If
        End With
    End Sub

End Class
