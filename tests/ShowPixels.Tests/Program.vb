' Runs every public Sub of the test modules in order on one STA thread under Xvfb and prints
' each result; the exit code is the number of failures.
Module Program
    <STAThread>
    Function Main() As Integer
        Dim Failed = 0, Passed = 0
        Dialogs.Start()
        For Each Name In {"StartTests", "OutputTests", "RegistrationTests", "TrialTests", "EditTests", "PlaylistTests", "ScheduleTests", "SetupTests"}
            Dim Tests = GetType(Program).Assembly.GetType("ShowPixels.Tests." & Name)
            For Each Test In Tests.GetMethods(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static).OrderBy(Function(m) m.MetadataToken)
                Try
                    Test.Invoke(Nothing, Nothing)
                    Passed += 1
                    Console.WriteLine("PASS " & Name & "." & Test.Name)
                Catch ex As Reflection.TargetInvocationException
                    Failed += 1
                    Console.WriteLine("FAIL " & Name & "." & Test.Name & ": " & ex.InnerException.ToString())
                End Try
            Next
        Next
        Console.WriteLine(Passed & " passed, " & Failed & " failed")
        Return Failed
    End Function
End Module
