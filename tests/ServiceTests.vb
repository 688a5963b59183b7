Public Class ServiceTests
    ''' <summary>
    ''' 暂停, 启动 and 停止 drive MSSQLSERVER; the lights, the buttons and the saved status follow.
    ''' </summary>
    <Fact>
    Public Sub ButtonsDriveTheService()
        Environment.SetEnvironmentVariable("SQLSERVR_ARGS", "20")
        Using sql As New Sqlservr(20)
            Dim f As Form1 = Open()
            Dim status As Func(Of String) = Function()
                                                Global.My.MySettings.Default.Reload()
                                                Return Global.My.MySettings.Default.SQL服务状态
                                            End Function
            Click(f.Button暂停)
            Assert.Equal("Paused", status())
            Assert.True(f.PictureBox暂停.Visible AndAlso Not f.PictureBox启动.Visible)
            Assert.False(f.Button暂停.Enabled)
            Click(f.Button启动)
            Assert.Equal("Running", status())
            Assert.True(f.PictureBox启动.Visible AndAlso Not f.PictureBox暂停.Visible)
            Assert.NotEqual(sql.Process.Id, Process.GetProcessesByName("sqlservr").Single().Id)
            Click(f.Button停止)
            Assert.Equal("Stopped", status())
            Assert.Empty(Process.GetProcessesByName("sqlservr"))
            Assert.True(f.PictureBox停止.Visible AndAlso f.Button启动.Enabled)
            Assert.Equal("", f.TextBox日志.Text)
            Done(f)
        End Using
    End Sub
End Class
