Imports System.Threading
Imports Xunit.Runners

' Runs this assembly's tests in its own process with no command-line arguments: SYTALIX,
' loaded in the same process, reads the command line at start (Command() -> openlc).
Public Module Runner

    Public Function Main() As Integer
        Dim done As New ManualResetEvent(False)
        Dim passed, failed As Integer
        Using tests = AssemblyRunner.WithoutAppDomain(GetType(Runner).Assembly.Location)
            tests.OnTestPassed = Sub(info) Interlocked.Increment(passed)
            tests.OnTestFailed = Sub(info)
                                     Interlocked.Increment(failed)
                                     Console.WriteLine("[FAIL] " & info.TypeName & "." & info.MethodName & ": " & info.ExceptionMessage & vbLf & info.ExceptionStackTrace)
                                 End Sub
            tests.OnExecutionComplete = Sub(info) done.Set()
            tests.Start()
            done.WaitOne()
            While tests.Status <> AssemblyRunnerStatus.Idle
                Thread.Sleep(50)
            End While
        End Using
        ' Closed on its own thread before the process ends: Mono's finalizers fail on its controls.
        OnUi(Sub() Global.SYTALIX.My.MyProject.Forms.Parent.Dispose())
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function

End Module
