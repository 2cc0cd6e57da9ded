' A modal dialog that edits an order document's number and date. Edit reloads the document,
' refuses it if it is marked as issued, fills the controls, and returns True only when OK leads to
' a successful save.
Imports lordetra.ui

Public Class frmDocumentEdit
    Private c_doc As OrderDocument

    Public Function Edit(ByVal d As OrderDocument) As Boolean
        c_doc = d
        ' Reloading happens first, so the issued-mark check and the fields both use the reloaded
        ' state.
        c_doc.QuickReload()
        If c_doc.Outputed <> Nothing Then
            UI.Error("Выбранный документ имеет пометку о выдаче. Перед редактированием атрибутов необходимо ее убрать, т.к. с выданными документами связаны проводки", Nothing)
            Return False
        End If
        LoadData()

        Return (ShowDialog(UI.PrimaryWindow) = DialogResult.OK)
    End Function

    Private Sub LoadData()
        With c_doc
            numNumber.Value = .Number
            calDat.Value = .Date
        End With

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With c_doc
            .Number = numNumber.Value
            .Date = calDat.Value
            ' If the save fails, the dialog stays open with the user's values, so they can retry
            ' or cancel.
            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error("Не удалось сохранить изменения", Nothing)
            End If

        End With

    End Sub
End Class
