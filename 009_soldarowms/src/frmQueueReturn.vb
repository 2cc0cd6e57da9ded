' Dialog that records why a queue entry is returned. ReturnIt stores the entry, binds the image
' control to its ID and shows the form modally. The user picks one of two reasons. The damaged
' reason also needs a description of at least five characters and at least one image. On OK, one
' call to dbo.wms_ReturnEntry is built from the entry ID and the reason text and run through the
' session. The dialog closes with OK, which ReturnIt reports as True, only when that call
' succeeds.
Imports System.Collections.Specialized
Imports soldaro.wms.ext

Public Class frmQueueReturn
    ''' <summary>
    ''' Set by ReturnIt before the form is shown; btnOK_Click reads its ID, so ReturnIt must be the
    ''' way the dialog is opened.
    ''' </summary>
    Dim c_en As WMSQueueIO

    Public Function ReturnIt(ByVal en As WMSQueueIO) As Boolean
        c_en = en

        ctlImages.SetID(en.ID, "", "")

        Return ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub RefreshOKState()
        btnOK.Enabled = False

        If rbtNoWay.Checked Then
            btnOK.Enabled = True

        ElseIf rbtDamaged.Checked Then
            If txtReason.TextLength > 3 And ctlImages.Controls.Count > 0 Then
                btnOK.Enabled = False
            End If

        End If

    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Dim cl As StringCollection = New StringCollection

        If Not rbtNoWay.Checked And Not rbtDamaged.Checked Then
            taa.ui.UI.Warning("Необходимо выбрать причину возврата", Nothing)
            Return
        End If

        If rbtNoWay.Checked Then
            Dim sw As services.SQL.classSQLCollection = New services.SQL.classSQLCollection

            sw.Add("id", Me.c_en.ID, False)
            sw.Add("reason", "Не приехало", False)

            ' The "did not arrive" reason is a fixed text, so this branch needs no further input
            ' before the statement is queued.
            cl.Add("exec dbo.wms_ReturnEntry " & sw.GetSPParameters())
        ElseIf rbtDamaged.Checked Then
            ' The description must be at least five characters: four characters stop here, five
            ' pass on to the image check.
            If txtReason.TextLength < 5 Then
                taa.ui.UI.Warning("Опишите проблему с товаром", Nothing)
                Return

            ElseIf ctlImages.ImageCount = 0 Then
                taa.ui.UI.Warning("Добавьте фото повреждений", Nothing)
                Return

            Else
                Dim sw As services.SQL.classSQLCollection = New services.SQL.classSQLCollection

                sw.Add("id", Me.c_en.ID, False)
                ' The user's description is appended after a fixed "Damaged: " prefix, so both
                ' reasons share one procedure and one parameter.
                sw.Add("reason", "Поврежден: " & txtReason.Text, False)

                cl.Add("exec dbo.wms_ReturnEntry " & sw.GetSPParameters())
            End If
        End If

        If cl.Count > 0 Then
            ' On failure the form stays open and shows the session's last exception, so the user
            ' can change the input and press OK again.
            If Program.Session.ExecuteCollection(cl, False) Then

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                taa.ui.UI.Error(Program.Session.LastException, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The description box and the image control are editable only while the damaged reason is
    ''' selected.
    ''' </summary>
    Private Sub rbtDamaged_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbtDamaged.CheckedChanged
        txtReason.Enabled = rbtDamaged.Checked
        ctlImages.Enabled = rbtDamaged.Checked
    End Sub

End Class
