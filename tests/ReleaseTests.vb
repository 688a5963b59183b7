Public Class ReleaseTests
    ''' <summary>
    ''' 连接到SQL saves its values, and SQL Server's memory comes down to 释放值.
    ''' </summary>
    <Fact>
    Public Sub ConnectReleasesDownToTheValue()
        Using sql As New Sqlservr(300)
            Dim f As Form1 = Open(connection:=连接)
            f.ComboBox1版本.SelectedIndex = 1
            f.TextBox释放值.Text = "100"
            Dim before As Integer = ResidentMB(sql.Process)
            Click(f.Button连接SQL)
            Assert.True(Pump(Function() f.TextBox日志.Text.Contains("到 100M")), f.TextBox日志.Text)
            Assert.True(before - ResidentMB(sql.Process) > 150, before & " -> " & ResidentMB(sql.Process))
            Assert.True(sql.Said("FREESYSTEMCACHE"))
            Assert.Equal("100", ReadIni(ini_file_name, "释放值", ini_encoding))
            Assert.Equal("5", ReadIni(ini_file_name, "频率", ini_encoding))
            CallPrivate(f, "内存管理")
            Assert.Equal("SQL驻留内存：" & ResidentMB(sql.Process) & "M", f.Labelsql内存.Text)
            Done(f)
        End Using
    End Sub

    ''' <summary>
    ''' A second click while a release runs says so.
    ''' </summary>
    <Fact>
    Public Sub SecondClickWhileReleasing()
        Using sql As New Sqlservr(10)
            Dim f As Form1 = Open(connection:=连接)
            Process.Start("kill", "-STOP " & sql.Process.Id).WaitForExit()
            Click(f.Button连接SQL)
            Assert.True(Pump(Function() CBool(Field(f, "正在释放"))))
            Assert.Equal(1, Answering(DialogResult.OK, Sub() Click(f.Button连接SQL)))
            Assert.Equal("已经在执行释放！", f.底状态.Text)
            Process.Start("kill", "-CONT " & sql.Process.Id).WaitForExit()
            Assert.True(Pump(Function() Not CBool(Field(f, "正在释放"))))
            Done(f)
        End Using
    End Sub

    ''' <summary>
    ''' Timer1 counts down; a Timer释放 tick fails the registration check and releases
    ''' while sqlservr holds at least 释放值.
    ''' </summary>
    <Fact>
    Public Sub TimedReleaseWhenSqlHoldsTheValue()
        Using sql As New Sqlservr(300)
            Dim f As Form1 = Open(connection:=连接)
            f.TextBox释放值.Text = "1000"
            f.TextBox1释放间隔.Text = "1"
            Click(f.Button连接SQL)
            Assert.True(Pump(Function() f.TextBox日志.Text.Contains("到 1000M")))
            Assert.True(f.Timer释放.Enabled)
            Assert.Equal(60000, f.Timer释放.Interval)
            Dim seconds As Func(Of Integer) = Function() CInt(Text.RegularExpressions.Regex.Match(f.底状态.Text, "\d+").Value)
            CallPrivate(f, "Timer1_Tick", f.Timer1, EventArgs.Empty)
            Dim left As Integer = seconds()
            CallPrivate(f, "Timer1_Tick", f.Timer1, EventArgs.Empty)
            Assert.Matches("^进程监视器启动，\d+秒后强制情况$", f.底状态.Text)
            Assert.Equal(left - 1, seconds())
            f.TextBox释放值.Text = "100"
            Click(f.Button连接SQL)
            CallPrivate(f, "Timer释放_Tick", f.Timer释放, EventArgs.Empty)
            Assert.Contains("[注册失败]", f.Text)
            Assert.True(Pump(Function() f.TextBox日志.Text.Contains("到 100M")))
            Assert.True(sql.Said("pool now 100 MB"))
            Done(f)
        End Using
    End Sub

    ''' <summary>
    ''' The release threshold: no timed release while sqlservr holds less than 释放值 (MB against KB).
    ''' </summary>
    <Fact>
    Public Sub NoTimedReleaseBelowTheValue()
        Using sql As New Sqlservr(50)
            Dim f As Form1 = Open(connection:=连接)
            f.TextBox释放值.Text = "1000"
            Click(f.Button连接SQL)
            Assert.True(Pump(Function() f.TextBox日志.Text.Contains("到 1000M")))
            f.TextBox日志.Clear()
            CallPrivate(f, "Timer释放_Tick", f.Timer释放, EventArgs.Empty)
            Assert.False(Pump(Function() f.TextBox日志.Text <> "", 3))
            Done(f)
        End Using
    End Sub

    ''' <summary>
    ''' 版本 2000 releases without what SQL Server 2000 lacks.
    ''' </summary>
    <Fact>
    Public Sub Version2000Releases()
        Using sql As New Sqlservr(300)
            Dim f As Form1 = Open(connection:=连接)
            f.ComboBox1版本.SelectedIndex = 0
            f.TextBox释放值.Text = "100"
            Click(f.Button连接SQL)
            Assert.True(Pump(Function() f.TextBox日志.Text.Contains("到 100M")))
            Assert.True(sql.Said("pool now 100 MB"))
            Assert.False(sql.Said("FREESYSTEMCACHE"))
            Done(f)
        End Using
    End Sub

    ''' <summary>
    ''' A connection string that reaches no server is logged, and the release ends.
    ''' </summary>
    <Fact>
    Public Sub WrongConnectionIsLogged()
        Dim f As Form1 = Open(connection:="Data Source=127.0.0.1,1;User ID=sa;Password=sa;Connect Timeout=2")
        Click(f.Button连接SQL)
        Assert.True(Pump(Function() f.TextBox日志.Text <> "" AndAlso Not CBool(Field(f, "正在释放"))))
        Assert.DoesNotContain("释放SQL内存到", f.TextBox日志.Text)
        Done(f)
    End Sub

    ''' <summary>
    ''' With 检测SQL服务故障 on, the next start connects and releases by itself.
    ''' </summary>
    <Fact>
    Public Sub ConnectAtStart()
        Using sql As New Sqlservr(300)
            Dim f As Form1 = Open()
            Click(f.CheckBox开机启动SQL)
            Assert.Equal("启用开机连接", ReadIni(ini_file_name, "开机连接SQL", ini_encoding))
            Done(f)
            WriteIni(ini_file_name, "连接SQL代码", 连接, ini_encoding)
            WriteIni(ini_file_name, "释放值", "100", ini_encoding)
            Dim g As Form1 = Open(keep:=True)
            Assert.True(g.CheckBox开机启动SQL.Checked)
            Assert.True(Pump(Function() g.TextBox日志.Text.Contains("到 100M")))
            Assert.True(g.Timer释放.Enabled)
            Done(g)
        End Using
    End Sub
End Class
