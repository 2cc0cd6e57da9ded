Imports System.Diagnostics
Imports System.IO
Imports System.Threading
Imports System.Xml
Imports NUnit.Framework

' Answers the libraries' dialogs the way a user would: a timer on the UI thread finds the open
' window and clicks its button.
<TestFixture>
Public Class LordetraTaaTests
    ''' <summary>Runs act on each timer tick until it returns True.</summary>
    Private Shared Function Answer(act As Func(Of Boolean)) As Windows.Forms.Timer
        ' A Windows Forms timer ticks on the UI thread and only while messages are pumped, which
        ' the modal dialog's own loop does. The timer is returned so that Using disposes it.
        Dim t As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub() If act() Then t.Stop()
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Set to the last form whose button was clicked, so the test can check that form's Owner.
    ''' </summary>
    Private answered As Form

    Private Function Click(caption As String, button As String) As Func(Of Boolean)
        Return Function()
                   For Each f As Form In Application.OpenForms
                       If f.Text <> caption Then Continue For
                       ' Ampersands are removed before comparing, so a caption such as "&Yes"
                       ' matches "Yes". A form with the right caption but no such button ends this
                       ' tick with False, and the search runs again on the next tick.
                       Dim b = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = button)
                       If b Is Nothing Then Return False
                       answered = f
                       b.PerformClick()
                       Return True
                   Next
                   Return False
               End Function
    End Function

    <Test>
    Public Sub QuestionReturnsTheAnswerGiven()
        Using Answer(Click("Вопрос", "Yes"))
            ' Both libraries' Question is expected to return the button pressed: True for Yes,
            ' False for No.
            Assert.That(lordetra.ui.UI.Question("Удалить выбранные документы?"), [Is].True)
        End Using
        Using Answer(Click("Вопрос", "No"))
            Assert.That(taa.ui.UI.Question("Удалить выбранные документы?", Nothing), [Is].False)
        End Using
    End Sub

    <Test>
    Public Sub QuestionFromWorkerIsAskedOverThePrimaryWindow()
        Using main As New Form With {.Text = "main"}
            main.Show()
            lordetra.ui.UI.PrimaryWindow = main
            Dim result As Boolean? = Nothing
            ' Nullable, so the result stays Nothing if the worker never finishes.
            Dim worker As New Thread(Sub() result = taa.ui.UI.QuestionImportant("Удалить безвозвратно?"))
            Using Answer(Click("Подтверждение", "Yes"))
                worker.Start()
                Dim until = Now.AddSeconds(20)
                ' The UI thread keeps pumping messages for up to 20 seconds, so the timer can tick
                ' and answer the dialog the worker raised.
                While worker.IsAlive AndAlso Now < until
                    Application.DoEvents()
                    Thread.Sleep(20)
                End While
            End Using
            ' PrimaryWindow is shared, so it is reset before the assertions, which could throw.
            lordetra.ui.UI.PrimaryWindow = Nothing
            Assert.That(result, [Is].True)
            ' The confirmation must be owned by the primary window, even though it was asked from
            ' another thread.
            Assert.That(answered.Owner, [Is].SameAs(main))
        End Using
    End Sub

    <Test>
    Public Sub AddressPickedFromTheServiceIsStoredAndReadBack()
        Dim service = Process.Start(New ProcessStartInfo("mono", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AddressService.exe") & " 19320") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            ' Waits for the address service's first line of output before the form queries it.
            service.StandardOutput.ReadLine()
            taa.kladrapi.AddressService.Url = "http://127.0.0.1:19320/"
            Dim steps = 0
            Dim picked As lordetra.kladrapi.FiasAddress
            Using Answer(Function()
                             Dim f = Application.OpenForms.OfType(Of lordetra.kladrapi.GetAddressFias).FirstOrDefault
                             If f Is Nothing Then Return False
                             steps += 1
                             ' On the first tick the query is typed, the search is clicked and the
                             ' flat is filled in. Returning False keeps the timer running, so a
                             ' later tick clicks OK.
                             If steps = 1 Then
                                 f.Controls.Find("txtQuery", True)(0).Text = "тверская 12"
                                 CType(f.Controls.Find("btnFind", True)(0), Button).PerformClick()
                                 f.Controls.Find("txtFlat", True)(0).Text = "5"
                                 Return False
                             End If
                             CType(f.Controls.Find("btnOk", True)(0), Button).PerformClick()
                             Return True
                         End Function)
                ' GetAddress runs while the timer above answers the address form.
                picked = New lordetra.kladrapi.GetAddressFias().GetAddress
            End Using
            Dim doc As New XmlDocument
            doc.LoadXml("<client><data/></client>")
            ' ToElement writes an address element under data. The test expects version "2" on it
            ' and the same text after CreateFromNode reads it back.
            picked.ToElement(doc.DocumentElement("data"))
            Dim stored = lordetra.kladrapi.FiasAddress.CreateFromNode(doc.DocumentElement("data")("address"))
            Assert.That(doc.DocumentElement("data")("address").GetAttribute("version"), [Is].EqualTo("2"))
            Assert.That(stored.ToStr(True), [Is].EqualTo("125009, г. Москва, ул. Тверская, д. 12, кв. 5"))
        Finally
            ' The service is killed in Finally, so a failed assertion does not leave it running.
            service.Kill()
        End Try
    End Sub

    <Test>
    Public Sub HashCode32MatchesThe32BitFrameworkStringHash()
        Assert.That(lordetra.services.HashCode.GetHashCode32("abc"), [Is].EqualTo(536991770))
        Assert.That(lordetra.services.HashCode.GetHashCode32(""), [Is].EqualTo(757602046))
    End Sub
End Class
