' Stand-in for System.ServiceProcess.ServiceController, compiled into the program on builds that
' are not for Windows, where Mono's throws NotImplementedException. It knows one service,
' MSSQLSERVER: the SQL Server stand-in of stubs/sqlservr, a process named sqlservr. Start runs the
' sqlservr.exe that the environment variable SQLSERVR_EXE names, else the one beside the program,
' through the sqlservr launcher beside it, with the arguments in SQLSERVR_ARGS; Stop ends it;
' Pause suspends it.
Namespace System.ServiceProcess
Public Enum ServiceControllerStatus
    Stopped = 1
    Running = 4
    Paused = 7
End Enum

Public Class ServiceController
    Public Property ServiceName As String

    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function kill(ByVal pid As Integer, ByVal sig As Integer) As Integer
    End Function

    Private Function ServiceProcess() As Process
        If ServiceName <> "MSSQLSERVER" Then Throw New InvalidOperationException("Service " & ServiceName & " was not found on computer '.'.")
        Return Process.GetProcessesByName("sqlservr").FirstOrDefault
    End Function

    Public ReadOnly Property Status As ServiceControllerStatus
        Get
            Dim p As Process = ServiceProcess()
            If p Is Nothing Then Return ServiceControllerStatus.Stopped
            ' The state follows the command name in /proc/PID/stat; T is stopped by a signal.
            Dim stat As String = IO.File.ReadAllText("/proc/" & p.Id & "/stat")
            If stat.Substring(stat.LastIndexOf(")"c) + 2, 1) = "T" Then Return ServiceControllerStatus.Paused
            Return ServiceControllerStatus.Running
        End Get
    End Property

    Public ReadOnly Property CanPauseAndContinue As Boolean
        Get
            Return ServiceProcess() IsNot Nothing
        End Get
    End Property

    Public Sub Start()
        If ServiceProcess() IsNot Nothing Then Throw New InvalidOperationException("An instance of the service is already running.")
        Dim exe As String = Environment.GetEnvironmentVariable("SQLSERVR_EXE")
        If String.IsNullOrEmpty(exe) Then exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sqlservr.exe")
        Process.Start(New ProcessStartInfo(IO.Path.ChangeExtension(exe, Nothing), """" & exe & """ " & Environment.GetEnvironmentVariable("SQLSERVR_ARGS")) With {.UseShellExecute = False})
    End Sub

    Public Sub [Stop]()
        Dim p As Process = ServiceProcess()
        If p Is Nothing Then Throw New InvalidOperationException("Cannot stop service " & ServiceName & ": it is not started.")
        p.Kill()
        While ServiceProcess() IsNot Nothing
            Threading.Thread.Sleep(50)
        End While
    End Sub

    Public Sub Pause()
        Dim p As Process = ServiceProcess()
        If p Is Nothing Then Throw New InvalidOperationException("Cannot pause service " & ServiceName & ": it is not started.")
        kill(p.Id, 19) ' SIGSTOP
        While Status <> ServiceControllerStatus.Paused
            Threading.Thread.Sleep(50)
        End While
    End Sub
End Class
End Namespace
