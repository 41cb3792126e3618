Imports System.Reflection

''' <summary>
''' Runs every public shared Sub of the classes named *Tests on this (the main) thread, in the order
''' they are written, and ends with the count line; the exit code is 1 when a test failed.
''' </summary>
Module Runner
    <STAThread()>
    Function Main(ByVal args() As String) As Integer
        Dim passed As Integer = 0, failed As Integer = 0
        Dialogs.Start()
        Device.Start()
        Try
            For Each t As Type In GetType(Runner).Assembly.GetTypes().Where(Function(x) x.Name.EndsWith("Tests")).OrderBy(Function(x) If(x.Name = "StartTests", "", x.Name))
                For Each m As MethodInfo In t.GetMethods(BindingFlags.Public Or BindingFlags.Static Or BindingFlags.DeclaredOnly).Where(Function(x) x.GetParameters().Length = 0).OrderBy(Function(x) x.MetadataToken)
                    If args.Length > 0 AndAlso Not (t.Name & "." & m.Name).Contains(args(0)) Then Continue For
                    Dialogs.Seen.Clear()
                    Try
                        m.Invoke(Nothing, Nothing)
                        passed += 1
                        Console.WriteLine("PASS " & t.Name & "." & m.Name)
                    Catch ex As TargetInvocationException
                        failed += 1
                        Console.WriteLine("FAIL " & t.Name & "." & m.Name & ": " & ex.InnerException.ToString())
                    End Try
                Next
            Next
        Finally
            Device.StopStarted()
        End Try
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function
End Module
