Imports System.Threading
Imports Xunit.Runners

''' <summary>
''' Runs the tests in this process, so that Application.StartupPath is this folder, where the
''' program's exe, Welretro.ini and libkernel32.so are copied, as beside the real exe.
''' </summary>
Module Program
    Function Main(ByVal args() As String) As Integer
        Dim passed As Integer = 0, failed As Integer = 0
        Dim finished As New ManualResetEvent(False)
        Using runner As AssemblyRunner = AssemblyRunner.WithoutAppDomain(GetType(Program).Assembly.Location)
            runner.OnTestPassed = Sub(info) Interlocked.Increment(passed)
            runner.OnTestFailed = Sub(info)
                                                Interlocked.Increment(failed)
                                                Console.WriteLine("FAIL " & info.TestDisplayName & vbLf & info.ExceptionMessage & vbLf & info.ExceptionStackTrace)
                                            End Sub
            runner.OnExecutionComplete = Sub(info) finished.Set()
            runner.Start(typeName:=If(args.Length > 0, args(0), Nothing), parallel:=False)
            finished.WaitOne()
            While runner.Status <> AssemblyRunnerStatus.Idle
                Thread.Sleep(50)
            End While
        End Using
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0 And passed > 0, 0, 1)
    End Function
End Module
