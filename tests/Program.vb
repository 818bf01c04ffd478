<Assembly: Apartment(System.Threading.ApartmentState.STA)>

' Runs the tests in this process with NUnit's own runner, one after another on one thread,
' since the program reads Application.StartupPath, which must be this folder.
Module Program

    Function Main() As Integer
        Dim runner As New NUnitTestAssemblyRunner(New DefaultTestAssemblyBuilder())
        runner.Load(GetType(Program).Assembly, New Dictionary(Of String, Object) From {{"NumberOfTestWorkers", 0}})
        Dim result As ITestResult = runner.Run(TestListener.NULL, TestFilter.Empty)
        Report(result)
        Console.WriteLine("{0} passed, {1} failed", result.PassCount, result.FailCount)
        Return If(result.FailCount = 0 AndAlso result.PassCount > 0, 0, 1)
    End Function

    Sub Report(ByVal result As ITestResult)
        If Not result.HasChildren AndAlso result.ResultState.Status = TestStatus.Failed Then
            Console.WriteLine("FAILED {0}: {1}{2}{3}", result.FullName, result.Message, vbLf, result.StackTrace)
        End If
        For Each child As ITestResult In result.Children
            Report(child)
        Next
    End Sub

End Module
