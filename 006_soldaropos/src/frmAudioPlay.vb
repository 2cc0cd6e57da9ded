''' <summary>
''' Plays a recording from a URL in a modal dialog. Play stores the URL, creates the late-bound
''' Windows Media Player COM object, sets full volume, assigns the URL, then shows the form over the
''' primary window. If the player cannot be created, an error message appears and no dialog opens.
''' Closing the form releases the COM object.
''' </summary>
Public Class frmAudioPlay
    Dim wmp As Object
    Dim c_url As String = ""
    Friend Sub Play(ByVal url As String)
        c_url = url
        Try
            wmp = CreateObject("WMPlayer.OCX")
        Catch ex As Exception
            UI.Error("Не установлен Windows Media Player используемый для воспроизведения записи", Nothing)
            Return
        End Try
        LoadCall()
        Me.ShowDialog(Program.PrimaryWindow)
    End Sub
    Private Sub LoadCall()
        wmp.settings.Volume = 100 'Програмно измненяем порсмотр настроем программы
        wmp.Url = c_url 'Присываиваоем плееру наш файл
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmQualityCallPlay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        System.Runtime.InteropServices.Marshal.ReleaseComObject(wmp)
    End Sub
End Class
