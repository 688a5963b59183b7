Public Class WindowTests
    ''' <summary>
    ''' Sub Main opens the window with its skin, the tray icon and the status bar.
    ''' </summary>
    <Fact>
    Public Sub MainOpensTheWindow()
        File.Delete(ini_file_name)
        Dim skin As Drawing.Image = Nothing, tray As Boolean, status As Boolean
        Dim shown As EventHandler = Sub()
                                        Dim f As Form1 = Application.OpenForms.OfType(Of Form1).FirstOrDefault(Function(w) w.Visible)
                                        If f Is Nothing Then Return
                                        skin = f.BackgroundImage
                                        tray = f.NotifyIcon1.Visible AndAlso f.NotifyIcon1.Icon IsNot Nothing
                                        status = f.StatusStrip1.Visible
                                        Done(f)
                                        Application.ExitThread()
                                    End Sub
        AddHandler Application.Idle, shown
        Try
            Startup.Program.Main()
        Finally
            RemoveHandler Application.Idle, shown
        End Try
        Assert.NotNull(skin)
        Assert.True(tray)
        Assert.True(status)
    End Sub

    ''' <summary>
    ''' The memory-load bar and "N%", SQL's resident memory, 释放值 seeded to total − 300.
    ''' </summary>
    <Fact>
    Public Sub MonitorShowsMemoryLoadAndSqlMemory()
        Using sql As New Sqlservr(200)
            Dim f As Form1 = Open()
            Assert.True(Pump(Function() f.Labelsql内存.Text <> ""))
            Dim shown As Integer = CInt(f.Labelsql内存.Text.Replace("SQL驻留内存：", "").Replace("M", ""))
            Assert.InRange(shown, 200, ResidentMB(sql.Process) + 10)
            Assert.Equal(shown, f.ProgressBarsql内存.Value)
            Assert.Equal(f.ProgressBar内存管理.Value & "%", f.Label内存百分比.Text)
            Dim load As Integer = CInt(100 - MemInfoKB("MemAvailable") * 100 / MemInfoKB("MemTotal"))
            Assert.InRange(f.ProgressBar内存管理.Value, load - 5, load + 5)
            Assert.Equal(CStr(TotalMB() - 300), f.TextBox释放值.Text)
            Done(f)
        End Using
    End Sub

    ''' <summary>
    ''' 释放值 keeps digits only, and a value above physical memory becomes total − 300.
    ''' </summary>
    <Fact>
    Public Sub ReleaseValueKeepsDigitsAndFitsMemory()
        Dim f As Form1 = Open()
        f.TextBox释放值.Text = "12"
        Assert.Equal(0, KeyUp(f, Keys.D2))
        f.TextBox释放值.Text = "12a"
        KeyUp(f, Keys.A)
        Assert.Equal("12", f.TextBox释放值.Text)
        f.TextBox释放值.Text = CStr(TotalMB() + 1)
        Assert.Equal(1, KeyUp(f, Keys.NumPad1))
        Assert.Equal(CStr(TotalMB() - 300), f.TextBox释放值.Text)
        Done(f)
    End Sub

    ''' <summary>
    ''' The version choice and the other settings are saved and restored at start.
    ''' </summary>
    <Fact>
    Public Sub SettingsAreRestoredAtStart()
        Dim f As Form1 = Open(connection:=连接)
        f.TextBox释放值.Text = "777"
        f.TextBox1释放间隔.Text = "3"
        Click(f.Button连接SQL)
        f.ComboBox1版本.SelectedIndex = 0
        Assert.Equal("0", ReadIni(ini_file_name, "版本", ini_encoding))
        Click(f.CheckBox开机启动)
        Assert.True(Pump(Function() Not CBool(Field(f, "正在释放"))))
        Done(f)
        Dim g As Form1 = Open(keep:=True)
        Assert.True(Pump(Function() g.Label内存百分比.Text <> ""))
        Assert.Equal("777", g.TextBox释放值.Text)
        Assert.Equal("3", g.TextBox1释放间隔.Text)
        Assert.Equal(0, g.ComboBox1版本.SelectedIndex)
        Assert.True(g.CheckBox开机启动.Checked)
        Assert.False(g.CheckBox开机启动SQL.Checked)
        Done(g)
    End Sub

    ''' <summary>
    ''' 开机启动 writes the INI and the Run value, and clears them again.
    ''' </summary>
    <Fact>
    Public Sub StartWithWindowsSetsTheRunValue()
        Const run As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
        Dim f As Form1 = Open()
        Click(f.CheckBox开机启动)
        Assert.Equal("启用开机启动", ReadIni(ini_file_name, "开机启动", ini_encoding))
        Assert.Equal(Application.ExecutablePath, Registry.GetValue(run, "SQL内存释放器", Nothing))
        Click(f.CheckBox开机启动)
        Assert.Equal("取消开机启动", ReadIni(ini_file_name, "开机启动", ini_encoding))
        Assert.Equal("", Registry.GetValue(run, "SQL内存释放器", Nothing))
        Done(f)
    End Sub

    ''' <summary>
    ''' The machine code is the same on every start, and a click copies it.
    ''' </summary>
    <Fact>
    Public Sub MachineCodeIsStableAndCopies()
        Dim f As Form1 = Open()
        Dim code As String = f.底注册码.Text
        Done(f)
        Assert.StartsWith("机器码", code)
        Assert.True(code.Length > 10)
        Dim g As Form1 = Open()
        Assert.Equal(code, g.底注册码.Text)
        Assert.Equal(1, Answering(DialogResult.OK, Sub() g.底注册码.PerformClick()))
        Assert.Equal(code, Clipboard.GetText())
        Done(g)
    End Sub

    ''' <summary>
    ''' The tray icon and 显示窗口 show the window; 关闭软件 asks first.
    ''' </summary>
    <Fact>
    Public Sub TrayShowsTheWindowAndAsksBeforeExit()
        Dim f As Form1 = Open()
        Assert.True(f.NotifyIcon1.Visible)
        f.Hide()
        f.显示窗口ToolStripMenuItem.PerformClick()
        Assert.True(f.Visible)
        f.Hide()
        CallPrivate(f, "NotifyIcon1_MouseClick", f.NotifyIcon1, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.True(f.Visible)
        Assert.Equal(1, Answering(DialogResult.No, Sub() f.关闭软件ToolStripMenuItem.PerformClick()))
        Assert.True(f.Visible)
        Done(f)
    End Sub

    ''' <summary>
    ''' 底作者信息 starts the browser named by the http open command.
    ''' </summary>
    <Fact>
    Public Sub AuthorLinkStartsTheDefaultBrowser()
        Dim browser As String = Path.Combine(Path.GetTempPath(), "browser.sh")
        Dim ran As String = browser & ".ran"
        File.Delete(ran)
        File.WriteAllText(browser, "#!/bin/sh" & vbLf & "touch '" & ran & "'" & vbLf)
        Process.Start("chmod", "+x " & browser).WaitForExit()
        Registry.SetValue("HKEY_CLASSES_ROOT\http\shell\open\command", "", """" & browser & """ -- ""%1""")
        Dim f As Form1 = Open()
        f.底作者信息.PerformClick()
        Assert.True(Pump(Function() File.Exists(ran)))
        Done(f)
    End Sub

    ''' <summary>
    ''' strCut keeps (type 1) or drops (type 2) the markers; DecryptDES reads EncryptDES.
    ''' </summary>
    <Fact>
    Public Sub StrCutAndDesRoundTrip()
        Dim f As New Form1
        Assert.Equal("[b]", f.strCut("a[b]c", "[", "]", 1))
        Assert.Equal("b", f.strCut("a[b]c", "[", "]", 2))
        Dim secret As String = Form1.EncryptDES("02FC00000001", "Dm024SFM")
        Assert.NotEqual("02FC00000001", secret)
        Assert.Equal("02FC00000001", Form1.DecryptDES(secret, "Dm024SFM"))
    End Sub
End Class
