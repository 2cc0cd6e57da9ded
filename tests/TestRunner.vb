Imports System.Reflection
Imports NUnit.Framework

' Runs every [Test] of this assembly (with its fixture's [OneTimeSetUp], [SetUp] and [TearDown])
' and ends with the line "N passed, N failed". An argument narrows the run to fixtures whose
' name contains it.
Public Module TestRunner
    Public Function Main(args As String()) As Integer
        ' With no argument the filter is empty, and every name contains the empty string, so every
        ' fixture runs.
        Dim passed = 0, failed = 0
        Dim filter = If(args.Length > 0, args(0), "")
        ' Fixtures run in full-name order and their tests in name order, so the output order is
        ' the same on every run.
        For Each t In GetType(TestRunner).Assembly.GetTypes().OrderBy(Function(x) x.FullName)
            ' Only public methods are found, with the Test attribute looked up through
            ' inheritance; types without any such method are skipped.
            Dim tests = t.GetMethods().Where(Function(m) m.GetCustomAttributes(GetType(TestAttribute), True).Any()).OrderBy(Function(m) m.Name).ToList()
            If tests.Count = 0 OrElse Not t.FullName.Contains(filter) Then Continue For
            Dim fixture As Object = Nothing
            Try
                fixture = Activator.CreateInstance(t)
                ' If the fixture cannot be created or its one-time setup throws, every test of
                ' that fixture is reported failed with that error and its one-time teardown is not
                ' run.
                RunMarked(fixture, GetType(OneTimeSetUpAttribute))
            Catch ex As Exception
                For Each m In tests
                    Report(t, m, Unwrap(ex)) : failed += 1
                Next
                Continue For
            End Try
            For Each m In tests
                Dim err As Exception = Nothing
                ' NUnit records every assertion in its current result: each test starts with its own.
                NUnit.Framework.Internal.TestExecutionContext.CurrentContext.CurrentResult =
                    New NUnit.Framework.Internal.TestCaseResult(New NUnit.Framework.Internal.TestMethod(New NUnit.Framework.Internal.MethodWrapper(t, m)))
                Try
                    ' A per-test setup failure counts as that test's failure, and the test body is
                    ' then not run.
                    RunMarked(fixture, GetType(SetUpAttribute))
                    m.Invoke(fixture, Nothing)
                Catch ex As Exception
                    err = Unwrap(ex)
                End Try
                Try
                    ' Teardown runs even after a failed test; its own error is reported only when
                    ' the test itself passed, so the first error wins.
                    RunMarked(fixture, GetType(TearDownAttribute))
                Catch ex As Exception
                    If err Is Nothing Then err = Unwrap(ex)
                End Try
                Report(t, m, err)
                If err Is Nothing Then passed += 1 Else failed += 1
            Next
            Try
                ' Errors from the one-time teardown are swallowed and change no count.
                RunMarked(fixture, GetType(OneTimeTearDownAttribute))
            Catch
            End Try
        Next
        Console.WriteLine($"{passed} passed, {failed} failed")
        ' The exit code is 0 only when nothing failed, and 1 otherwise.
        Return If(failed = 0, 0, 1)
    End Function

    ''' <summary>
    ''' Invokes each public method of the fixture carrying the given attribute, inherited ones
    ''' included, with no arguments; the order among several such methods is not fixed here.
    ''' </summary>
    Private Sub RunMarked(fixture As Object, attr As Type)
        For Each m In fixture.GetType().GetMethods().Where(Function(x) x.GetCustomAttributes(attr, True).Any())
            m.Invoke(fixture, Nothing)
        Next
    End Sub

    ''' <summary>
    ''' Methods called through reflection throw their exceptions wrapped in
    ''' TargetInvocationException, so the wrappers are peeled away to report the exception that was
    ''' really thrown.
    ''' </summary>
    Private Function Unwrap(ex As Exception) As Exception
        While TypeOf ex Is TargetInvocationException AndAlso ex.InnerException IsNot Nothing
            ex = ex.InnerException
        End While
        Return ex
    End Function

    ''' <summary>
    ''' Writes "PASS fixture.test", or "FAIL fixture.test: type: message" followed by the stack
    ''' trace.
    ''' </summary>
    Private Sub Report(t As Type, m As MethodInfo, err As Exception)
        If err Is Nothing Then
            Console.WriteLine($"PASS {t.Name}.{m.Name}")
        Else
            Console.WriteLine($"FAIL {t.Name}.{m.Name}: {err.GetType().Name}: {err.Message}")
            Console.WriteLine(err.StackTrace)
        End If
    End Sub
End Module
