' Plays the audio recording of a quality-control call in a modal window through a late-bound
' Windows Media Player COM object. Play creates the player, keeps the call, points the player at
' the recording named by the call's UUID and shows the dialog, and closing the form releases the
' COM object.
Imports GemBox.Spreadsheet
Imports System.Data.SqlClient
Imports soldaro.pos
Imports taa.ui
Public Class frmQualityCallPlay
    Dim wmp As Object
    Private c_call As QualityControlCalls

    Friend Sub Play(ByVal qc As QualityControlCalls)
        Try
            ' If the player cannot be created, an error is shown and the dialog never opens, so
            ' LoadCall never runs against a missing player.
            wmp = CreateObject("WMPlayer.OCX")
        Catch ex As Exception
            UI.Error("Не установлен Windows Media Player используемый для воспроизведения записи", Nothing)
            Exit Sub
        End Try

        c_call = qc

        LoadCall()

        Me.ShowDialog(Program.PrimaryWindow)
    End Sub

    Private Sub LoadCall()
        wmp.settings.Volume = 100
        wmp.Url = String.Format("http://sip.callrecords.example:8000/{0}.mp3", c_call.UUID.ToString)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmQualityCallPlay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        System.Runtime.InteropServices.Marshal.ReleaseComObject(wmp)
    End Sub
End Class
