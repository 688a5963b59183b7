Namespace SQL内存释放器
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "启动时读取设置"
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Dim 值 As String = ReadIni(ini_file_name, "释放值", ini_encoding)
            If 值 <> "" Then
                TextBox释放值.Text = 值
                m_int释放值 = CInt(值)
            End If
            值 = ReadIni(ini_file_name, "频率", ini_encoding)
            If 值 <> "" Then TextBox1释放间隔.Text = 值
            CheckBox开机启动.Checked = ReadIni(ini_file_name, "开机启动", ini_encoding) = "启用开机启动"
            CheckBox开机启动SQL.Checked = ReadIni(ini_file_name, "开机连接SQL", ini_encoding) = "启用开机连接"
            值 = ReadIni(ini_file_name, "版本", ini_encoding)
            If 值 <> "" Then ComboBox1版本.SelectedIndex = CInt(值)
            GlobalMemoryStatus(meminfo)
            读取网卡()
            Timer检测启动.Enabled = True
            If CheckBox开机启动SQL.Checked Then Button连接SQL_Click(Button连接SQL, EventArgs.Empty)
        Catch ex As Exception
            输入log(ex.Message & vbCrLf & ex.StackTrace & vbCrLf)
        End Try
    End Sub

    Private Sub Timer检测启动_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer检测启动.Tick
        内存管理()
    End Sub
#End Region

#Region "日志"
    ''' <summary>
    ''' Appends text to TextBox日志; from the release thread it is handed to the window's thread.
    ''' </summary>
    Public Sub 输入log(ByVal text As String)
        If TextBox日志.InvokeRequired Then
            TextBox日志.BeginInvoke(New Action(Of String)(AddressOf 输入log), text)
        Else
            TextBox日志.AppendText(text)
        End If
    End Sub
#End Region

#Region "执行释放"
    ''' <summary>
    ''' Runs on a worker thread: caps SQL Server's 'max server memory' at 目标释放值 MB, so that it
    ''' gives memory back. The connection string is the setting 连接SQL代码, else the local default
    ''' instance with a Windows login.
    ''' </summary>
    Public Sub 执行释放()
        正在释放 = True
        Try
            Dim 连接代码 As String = ReadIni(ini_file_name, "连接SQL代码", ini_encoding)
            If 连接代码 = "" Then 连接代码 = "Data Source=.;Integrated Security=SSPI"
            Dim sql As String = "EXEC sp_configure 'show advanced options', 1" & vbCrLf & "RECONFIGURE" & vbCrLf &
                "EXEC sp_configure 'max server memory', @目标释放值" & vbCrLf & "RECONFIGURE"
            ' SQL Server 2000 (版本 0) has no DBCC FREESYSTEMCACHE.
            If ComboBox1版本.SelectedIndex <> 0 Then sql = sql & vbCrLf & "DBCC FREESYSTEMCACHE('ALL')"
            Using conn As New SqlClient.SqlConnection(连接代码)
                conn.Open()
                Using cmd As New SqlClient.SqlCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@目标释放值", 目标释放值)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            输入log(Now.ToString & " 释放SQL内存到 " & 目标释放值 & "M" & vbCrLf)
        Catch ex As Exception
            输入log(Now.ToString & " " & ex.Message & vbCrLf)
        Finally
            正在释放 = False
        End Try
    End Sub
#End Region

#Region "服务状态"
    ''' <summary>
    ''' Records the MSSQLSERVER service's current status in the settings and saves them.
    ''' </summary>
    Public Sub 修改XML配置文件()
        Dim SC As New System.ServiceProcess.ServiceController
        SC.ServiceName = "MSSQLSERVER"
        My.Settings.SQL服务状态 = SC.Status.ToString
        My.Settings.Save()
    End Sub
#End Region

#Region "浏览器"
    ''' <summary>
    ''' The default browser's program, cut out of the quotes of the http open command.
    ''' </summary>
    Public Function 获取浏览器路径() As String
        Dim 命令 As String = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\http\shell\open\command", "", "").ToString
        Return strCut(命令, """", """", 2)
    End Function
#End Region

#Region "注册"
    ''' <summary>
    ''' Hands the key text back as it is: nothing is decoded.
    ''' </summary>
    Public Function 获取密钥(ByVal text As String) As String
        Return text
    End Function
#End Region

End Class
End Namespace
