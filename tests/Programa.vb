Imports System.Threading
Imports Xunit.Runners

''' <summary>
''' Runs this assembly's tests in process and prints "N passed, N failed" last; a failure gives a
''' non-zero exit.
''' </summary>
Module Programa
    Function Main() As Integer
        Dim pasadas, fallidas As Integer
        Dim terminado As New ManualResetEvent(False)
        ' Runs in this process, so the forms share the test thread's Application state.
        Using corredor = AssemblyRunner.WithoutAppDomain(GetType(Programa).Assembly.Location)
            corredor.OnTestPassed = Sub(i) pasadas += 1
            corredor.OnTestFailed = Sub(i)
                                        fallidas += 1
                                        Console.WriteLine("FAIL " & i.TestDisplayName & ": " & i.ExceptionMessage & vbLf & i.ExceptionStackTrace)
                                    End Sub
            corredor.OnExecutionComplete = Sub(i) terminado.Set()
            ' Runs serially, because the tests reuse the same file names in the program folder and
            ' Dispose deletes them by pattern.
            corredor.Start(parallel:=False)
            terminado.WaitOne()
            ' Completion is signalled before the runner returns to Idle, and disposing it while
            ' busy is not allowed, so the loop waits here first.
            While corredor.Status <> AssemblyRunnerStatus.Idle
                Thread.Sleep(50)
            End While
        End Using
        Console.WriteLine(pasadas & " passed, " & fallidas & " failed")
        Return If(fallidas = 0, 0, 1)
    End Function
End Module
