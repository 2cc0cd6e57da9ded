' Modal dialog that edits an order document's "subcontractdata" extended value. The value is
' either the document's SubcontractDefaultString (rbtSelf) or a typed subcontract number (rbtIn).
' EditSettings attaches text services, loads the current value, clears c_loading and shows the
' form. OK validates the input, skips saving when nothing changed, and otherwise stores and saves
' the value, showing Session.LastException on failure.
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.exceed
Imports lordetra.ui

Public Class frmDocumentTypeSubContractData
    Private c_doc As OrderDocument
    Private c_original As String = ""
    ''' <summary>
    ''' c_loading stays True during LoadInfo, so checking rbtIn there does not replace the loaded
    ''' number with the default string.
    ''' </summary>
    Private c_loading As Boolean = True

    Public Function EditSettings(d As OrderDocument) As Boolean
        TextServices.AddTextServices(txtNumber)
        c_doc = d
        LoadInfo()
        c_loading = False
        Return ShowDialog(UI.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub LoadInfo()
        c_original = c_doc.GetEx("subcontractdata", "")
        rbtSelf.Text = c_doc.SubcontractDefaultString
        ' An empty stored value is treated the same as the default and selects rbtSelf.
        If c_original = c_doc.SubcontractDefaultString Or c_original = "" Then
            rbtSelf.Checked = True
        Else
            rbtIn.Checked = True
            txtNumber.Text = Trim(c_original)
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' A number made only of spaces counts as empty.
        If rbtIn.Checked And Trim(txtNumber.Text) = "" Then
            UI.Warning("Укажите номер субдоговора или используйте вариант по умолчанию. Пустым номер договора оставить нельзя.")
            Return
        End If

        Dim value As String = ""
        If rbtSelf.Checked Then
            value = c_doc.SubcontractDefaultString
        Else
            value = Trim(txtNumber.Text)
        End If

        ' The comparison is against the stored value. If that was "" and rbtSelf is chosen, value
        ' becomes the default string, differs from "", and is saved.
        If value = c_original Then
            DialogResult = DialogResult.OK
            Close()
            Return
        End If

        With c_doc
            .SetEx("subcontractdata", value)
            If .Save Then
                If rbtSelf.Checked Then
                    DialogResult = DialogResult.OK
                    Close()
                Else
                    DialogResult = DialogResult.OK
                    Close()
                End If
                Return
            End If
            Dim msg = ""
            ' The exception message is appended after ": " only when Session recorded one.
            If Not Session.LastException Is Nothing Then msg = ": " & Session.LastException.Message
            UI.Error("Не удалось сохранить изменения" & msg)
        End With
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing a modal form without setting DialogResult yields Cancel, so EditSettings returns
        ' False.
        Close()
    End Sub

    Private Sub rbtIn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtIn.CheckedChanged
        ' The number box is editable only while rbtIn is checked.
        txtNumber.ReadOnly = Not rbtIn.Checked
        If c_loading Then Return
        ' After loading, switching to rbtIn with an empty box fills in the default string as a
        ' starting value to edit.
        If rbtIn.Checked And txtNumber.Text = "" Then
            txtNumber.Text = c_doc.SubcontractDefaultString
        End If
    End Sub

End Class
