<Collection("window")>
Public Class ReleaseTests
    ''' <summary>
    ''' Job 4: 连接到SQL saves its values, and SQL Server's memory comes down to 释放值.
    ''' </summary>
    <Fact>
    Public Sub ConnectReleasesDownToTheValue()
        Using sql As New Sqlservr(300)
            WriteIni(ini_file_name, "连接SQL代码", 连接, ini_encoding)
            Dim f As Form1 = Open(keep:=True)
            f.ComboBox1版本.SelectedIndex = 1
            f.TextBox释放值.Text = "100"
            Dim before As Integer = ResidentMB(sql.Process)
            Click(f.Button连接SQL)
            Assert.True(Pump(Function() f.TextBox日志.Text.Contains("100M")), f.TextBox日志.Text)
            Assert.True(before - ResidentMB(sql.Process) > 150, before & " -> " & ResidentMB(sql.Process))
            Assert.True(sql.Said("FREESYSTEMCACHE"))
            Done(f)
        End Using
    End Sub
End Class
