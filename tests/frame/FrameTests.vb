Imports NUnit.Framework

' The build frame: the runner finds and runs tests, and the suite's culture is the users' one.
<TestFixture>
Public Class FrameTests
    <Test>
    Public Sub RunnerRunsTests()
        Assert.That(GetType(FrameTests).Assembly.GetName().Name, [Is].EqualTo("soldaro.tests"))
    End Sub
End Class
