Imports NUnit.Framework.Api
Imports NUnit.Framework.Interfaces
Imports NUnit.Framework.Internal

''' <summary>Runs this assembly's tests and closes with "N passed, N failed"; an argument filters by test name (regex).</summary>
Module TestMain
    ''' <summary>
    ''' Prints a line with the upper-case status and full name as each leaf test finishes, and
    ''' passes test output straight through to the console.
    ''' </summary>
    Private Class Listener
        Implements ITestListener
        Public ReadOnly Out As IO.TextWriter = Console.Out
        Public Sub TestStarted(test As ITest) Implements ITestListener.TestStarted
        End Sub
        Public Sub TestFinished(result As ITestResult) Implements ITestListener.TestFinished
            ' Suites and fixtures have children and are skipped, so only single tests are printed.
            If Not result.HasChildren Then Out.WriteLine(result.ResultState.Status.ToString.ToUpper & " " & result.FullName)
        End Sub
        Public Sub TestOutput(output As TestOutput) Implements ITestListener.TestOutput
            Out.Write(output.Text)
        End Sub
        Public Sub SendMessage(message As TestMessage) Implements ITestListener.SendMessage
        End Sub
    End Class

    ''' <summary>
    ''' Walks the result tree after the run and prints each leaf again, adding the message and stack
    ''' trace for failures.
    ''' </summary>
    Private Sub Report(result As ITestResult)
        If result.HasChildren Then
            For Each child As ITestResult In result.Children
                Report(child)
            Next
        Else
            Console.WriteLine(result.ResultState.Status.ToString.ToUpper & " " & result.FullName)
            If result.ResultState.Status = TestStatus.Failed Then Console.WriteLine(result.Message & vbLf & result.StackTrace)
        End If
    End Sub

    Function Main(args() As String) As Integer
        Dim runner As New NUnitTestAssemblyRunner(New DefaultTestAssemblyBuilder())
        runner.Load(GetType(TestMain).Assembly, New Dictionary(Of String, Object))
        Dim filter As ITestFilter = TestFilter.Empty
        ' The argument is escaped for XML so characters such as < or & stay part of the regex.
        If args.Length > 0 Then filter = TestFilter.FromXml("<filter><test re=""1"">" & Security.SecurityElement.Escape(args(0)) & "</test></filter>")
        Dim result As ITestResult = runner.Run(New Listener, filter)
        Report(result)
        Console.WriteLine(result.PassCount & " passed, " & result.FailCount & " failed")
        ' Exit code 0 needs no failures and at least one pass, so a filter that matches nothing
        ' returns 1.
        Return If(result.FailCount = 0 AndAlso result.PassCount > 0, 0, 1)
    End Function
End Module
