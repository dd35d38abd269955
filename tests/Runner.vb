Imports System.Reflection

''' <summary>
''' Runs every <Fact> of this assembly on the main thread, where the program runs its forms, with
''' no command-line arguments, so that Form1_Load sees an empty Command(). TESTS_FILTER picks tests
''' by name; PM_CHILD runs Harness.Child in a process of its own (command-line jobs).
''' </summary>
Public Module Runner
    Public Function Main() As Integer
        If Environment.GetEnvironmentVariable("PM_CHILD") <> "" Then Return Harness.Child()
        Dim passed As Integer, failed As Integer
        Dim filter As String = Environment.GetEnvironmentVariable("TESTS_FILTER")
        For Each t In GetType(Runner).Assembly.GetTypes().OrderBy(Function(x) x.Name)
            For Each m In t.GetMethods().Where(Function(x) x.IsDefined(GetType(FactAttribute), False)).OrderBy(Function(x) x.MetadataToken)
                Dim name As String = t.Name & "." & m.Name
                If filter <> "" AndAlso Not name.Contains(filter) Then Continue For
                ' A test that hangs (a dialog nobody answers) ends the run instead of blocking it.
                Dim watchdog As New Threading.Timer(Sub()
                                                        Console.WriteLine("FAIL " & name & ": timed out")
                                                        Environment.Exit(1)
                                                    End Sub, Nothing, 180000, Threading.Timeout.Infinite)
                Try
                    Harness.Reset()
                    m.Invoke(Activator.CreateInstance(t), Nothing)
                    passed += 1
                    Console.WriteLine("PASS " & name)
                Catch ex As TargetInvocationException
                    failed += 1
                    Console.WriteLine("FAIL " & name & ": " & ex.InnerException.ToString())
                End Try
                watchdog.Dispose()
            Next
        Next
        Harness.Reset()
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0 AndAlso passed > 0, 0, 1)
    End Function
End Module
