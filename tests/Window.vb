''' <summary>
''' Opens Form1 the way Sub Main does and reaches its handlers, and runs the SQL Server stand-in.
''' </summary>
Public Module Window
    Public Const 连接 As String = "Data Source=127.0.0.1,1433;User ID=sa;Password=sa;Connect Timeout=5;Pooling=false"

    ''' <summary>
    ''' A shown Form1, the windows of earlier tests stopped; the settings file is cleared first unless
    ''' keep is set, then given the connection.
    ''' </summary>
    Public Function Open(Optional ByVal keep As Boolean = False, Optional ByVal connection As String = Nothing) As Form1
        If Not keep Then File.Delete(ini_file_name)
        If connection IsNot Nothing Then WriteIni(ini_file_name, "连接SQL代码", connection, ini_encoding)
        For Each left As Form1 In Application.OpenForms.OfType(Of Form1).ToList()
            Done(left)
        Next
        Dim f As New Form1
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Hides the window and stops its timers (closing it would end the test run).
    ''' </summary>
    Public Sub Done(ByVal f As Form1)
        f.Timer1.Enabled = False
        f.Timer检测启动.Enabled = False
        f.Timer释放.Enabled = False
        f.Hide()
    End Sub

    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Function

    Public Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

    ''' <summary>
    ''' A user's click: the control's OnClick, so a check box toggles first.
    ''' </summary>
    Public Sub Click(ByVal c As Control)
        CallPrivate(c, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Runs the window's messages until the condition holds, answering the message boxes that
    ''' Timer1 opens while a release runs; False after the timeout.
    ''' </summary>
    Public Function Pump(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Answering(DialogResult.OK, Sub()
                                       While Not condition() AndAlso Now < until
                                           Application.DoEvents()
                                           Threading.Thread.Sleep(20)
                                       End While
                                   End Sub)
        Return condition()
    End Function

    ''' <summary>
    ''' Runs action, answering each message box it opens with answer; returns how many it answered.
    ''' </summary>
    Public Function Answering(ByVal answer As DialogResult, ByVal action As Action) As Integer
        Dim answered As Integer = 0
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                   box.DialogResult = answer
                                   answered += 1
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
        Return answered
    End Function

    ''' <summary>
    ''' A value of /proc/meminfo, in KB.
    ''' </summary>
    Public Function MemInfoKB(ByVal name As String) As Long
        Return CLng(File.ReadAllLines("/proc/meminfo").First(Function(l) l.StartsWith(name & ":")).Split(" "c).Where(Function(w) w <> "")(1))
    End Function

    ''' <summary>
    ''' Physical memory in MB, all of which a 64-bit program sees through GlobalMemoryStatus.
    ''' </summary>
    Public Function TotalMB() As Integer
        Return CInt(MemInfoKB("MemTotal") / 1024)
    End Function

    Public Function KeyUp(ByVal f As Form1, ByVal key As Keys) As Integer
        Return Answering(DialogResult.OK, Sub() CallPrivate(f.TextBox释放值, "OnKeyUp", New KeyEventArgs(key)))
    End Function

    ''' <summary>
    ''' Megabytes resident in the process.
    ''' </summary>
    Public Function ResidentMB(ByVal p As Process) As Integer
        p.Refresh()
        Return CInt(p.WorkingSet64 / 1024 / 1024)
    End Function
End Module

''' <summary>
''' The SQL Server stand-in with a pool of poolMB, on port 1433; ends with Dispose.
''' </summary>
Public Class Sqlservr
    Implements IDisposable
    Public ReadOnly Process As Process
    Public ReadOnly Output As New Text.StringBuilder

    Public Sub New(ByVal poolMB As Integer)
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sqlservr")
        Process = Process.Start(New ProcessStartInfo(exe, """" & exe & ".exe"" " & poolMB) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        AddHandler Process.OutputDataReceived, Sub(s, e) SyncLockAppend(e.Data)
        Process.BeginOutputReadLine()
        Assert.True(Pump(Function() Said("listening")), "sqlservr did not start")
    End Sub

    Private Sub SyncLockAppend(ByVal line As String)
        SyncLock Output
            Output.AppendLine(line)
        End SyncLock
    End Sub

    Public Function Said(ByVal text As String) As Boolean
        SyncLock Output
            Return Output.ToString().Contains(text)
        End SyncLock
    End Function

    ''' <summary>
    ''' Ends every sqlservr, also one that the service stand-in started.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p As Process In Process.GetProcessesByName("sqlservr")
            p.Kill()
            p.WaitForExit()
        Next
    End Sub
End Class
