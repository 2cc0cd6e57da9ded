' A dialog asks for the deal form of a used-car sale document and stores it as the document's mode
' extra, "0", "1" or "2". Prepare preloads the current choice and blocks until the dialog closes,
' while the OK handler validates the choice, saves it and closes the dialog.
Imports soldaro.shop
Imports soldaro.pos
Imports taa.ui

Public Class frmDocumentTypeTradeInSale
    ''' <summary>
    ''' Set by Prepare and read and saved by btnOK_Click, so Prepare must run before OK is clicked.
    ''' </summary>
    Private c_doc As OrderDocument
    Private c_saveFailed As Boolean
    Public Function Prepare(doc As OrderDocument) As Boolean
        c_doc = doc
        ' A missing or unknown mode leaves no option checked, which the OK handler rejects with a
        ' warning.
        Select Case doc.GetEx("mode", "")
            Case "0"
                rbtDirect.Checked = True
            Case "1"
                rbtTransit.Checked = True
            Case "2"
                rbtTransit2.Checked = True
        End Select
        Return Me.ShowDialog(PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not rbtDirect.Checked And Not rbtTransit.Checked And Not rbtTransit2.Checked Then
            ui.Warning("Укажите форму сделки", Nothing)
            Exit Sub
        End If
        Dim s As String = ""
        If rbtDirect.Checked Then
            s = "0"
        ElseIf rbtTransit.Checked Then
            s = "1"
        ElseIf rbtTransit2.Checked Then
            s = "2"
        End If
        ' Saves only when the choice changed or an earlier save failed, so a failed save keeps
        ' the dialog open and returns nothing.
        If c_saveFailed OrElse c_doc.GetEx("mode", "") <> s Then
            c_doc.SetEx("mode", s)
            If c_doc.Save(Nothing) Then
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                c_saveFailed = True
                ui.Error(session.LastException, Nothing)
            End If
        Else
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub
End Class
