Imports System.IO
Imports NUnit.Framework
Imports soldaro.store

<TestFixture>
Public Class StoreTests
    Private server As ContentStandIn

    <OneTimeSetUp>
    Public Sub Start()
        server = New ContentStandIn()
        ' The containers take the content server's address from this shared property, so it is set
        ' before any container is created.
        FileContainer.Server = server.Url
    End Sub

    <OneTimeTearDown>
    Public Sub [Stop]()
        server.Dispose()
    End Sub

    <Test>
    Public Sub FilePutInContainerComesBackAfterReopening()
        Dim owner = Guid.NewGuid()
        Dim c As New FileContainer(owner, 5)
        c.Add("акт сверки.txt", Text.Encoding.UTF8.GetBytes("подписано"))
        ' A second container for the same owner and number must see the file added through the
        ' first one, with its name and UTF-8 content intact.
        Dim again As New FileContainer(owner, 5)
        Assert.That(again.Files.Select(Function(f) f.Name), [Is].EqualTo({"акт сверки.txt"}))
        Assert.That(Text.Encoding.UTF8.GetString(again.Files(0).GetData()), [Is].EqualTo("подписано"))
        ' The same owner under number 4 sees nothing, and after Remove a fresh container for
        ' number 5 is empty as well.
        Assert.That(New FileContainer(owner, 4).Files, [Is].Empty)
        again.Remove(again.Files(0))
        Assert.That(New FileContainer(owner, 5).Files, [Is].Empty)
    End Sub
End Class
