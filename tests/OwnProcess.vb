Imports System.Reflection
Imports Xunit

' Runs one job of a test class in a process of its own: this test assembly is an exe beside the programs'
' copied files, so a program's code that reads them from Application.StartupPath (the folder of the
' process's exe) finds them as it does when installed. The job is a Private Shared Sub of the class; the
' test passes when it returns without an exception.
' The tests run one at a time, so that each job's programs (ASP.NET's first page compile, the GUI jobs'
' own processes) have the machine and the display to themselves.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module OwnProcess
    Public Sub Run(ByVal TestClass As Type, ByVal Job As String)
        ' The X server resets when its last client leaves and refuses clients meanwhile; this process
        ' stays connected so that the jobs' processes find it up.
        Dim Screen As Rectangle = System.Windows.Forms.Screen.PrimaryScreen.Bounds
        Dim Start As New ProcessStartInfo("mono", """" & New Uri(TestClass.Assembly.CodeBase).LocalPath & """ " & TestClass.FullName & " " & Job)
        Start.UseShellExecute = False
        Start.RedirectStandardOutput = True
        Start.RedirectStandardError = True
        ' A job that hosts the Server's window and the client's in one process (two message loops) now and then
        ' meets a crash inside Mono's own X11 or graphics code; such a run is tried once more. A job's own failure
        ' is not retried.
        For Attempt As Integer = 1 To 2
            Dim p As Process = Process.Start(Start)
            Dim Errors = p.StandardError.ReadToEndAsync
            Dim Output = p.StandardOutput.ReadToEndAsync
            If Not p.WaitForExit(180000) Then p.Kill() : Assert.True(False, "timed out")
            Dim Crashed As Boolean = New String() {"FATAL UNHANDLED EXCEPTION", "Native Crash Reporting", "Got a SIG"}.Any(Function(x) Errors.Result.Contains(x) OrElse Output.Result.Contains(x))
            If p.ExitCode = 0 OrElse Not Crashed OrElse Attempt = 2 Then Assert.True(p.ExitCode = 0, Output.Result & Errors.Result) : Exit For
            Console.WriteLine(Job & ": Mono crashed; tried again." & Errors.Result)
        Next
    End Sub

    Public Function Main(ByVal Args() As String) As Integer
        ' Ends the process as a program's End does, whatever threads the job left running (a started server's).
        Try
            Type.GetType(Args(0)).GetMethod(Args(1), BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Nothing, Nothing)
            Environment.Exit(0)
        Catch ex As TargetInvocationException
            Console.WriteLine(ex.InnerException.ToString)
            Environment.Exit(1)
        End Try
    End Function
End Module

''' <summary>A control or private member of a form (or any object), by name: the programs' forms are reached by name.</summary>
Public Module ByName
    Public Function Part(ByVal Form As Object, ByVal Name As String) As Object
        Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim p As PropertyInfo = Form.GetType.GetProperty(Name, Flags)
        If p IsNot Nothing Then Return p.GetValue(Form, Nothing)
        Return Form.GetType.GetField(Name, Flags).GetValue(Form)
    End Function
End Module
