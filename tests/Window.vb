Imports System.Reflection

''' <summary>
''' Opens Form1 the way Sub Main does and reaches its handlers, and runs the SQL Server stand-in.
''' </summary>
Public Module Window
    Public Const 连接 As String = "Data Source=127.0.0.1,1433;User ID=sa;Password=sa;Connect Timeout=5"

    ''' <summary>
    ''' A shown Form1; the settings file is cleared first unless keep is set.
    ''' </summary>
    Public Function Open(Optional ByVal keep As Boolean = False) As Form1
        If Not keep Then File.Delete(ini_file_name)
        Dim f As New Form1
        f.Show()
        Application.DoEvents()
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
    ''' Runs the window's messages until the condition holds; False after the timeout.
    ''' </summary>
    Public Function Pump(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        While Not condition()
            If Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return True
    End Function

    ''' <summary>
    ''' Runs action, answering each message box it opens with answer.
    ''' </summary>
    Public Sub Answering(ByVal answer As DialogResult, ByVal action As Action)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                   box.DialogResult = answer
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
    End Sub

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
        Process = Process.Start(New ProcessStartInfo("mono", """" & AppDomain.CurrentDomain.BaseDirectory & "/sqlservr.exe"" " & poolMB) With {.UseShellExecute = False, .RedirectStandardOutput = True})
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

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Process.HasExited Then Process.Kill()
        Process.WaitForExit()
    End Sub
End Class
