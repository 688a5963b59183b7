Imports System.Threading

Namespace SQL内存释放器
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "参数区"

    ''' <summary>
    ''' 要释放到的值
    ''' </summary>
    ''' <remarks></remarks>
    Dim 目标释放值 As Integer
    ''' <summary>
    ''' 当前占用的值
    ''' </summary>
    ''' <remarks></remarks>
    Dim SQL占用值 As Integer
    ''' <summary>
    ''' 注册码正确或错误
    ''' </summary>
    ''' <remarks></remarks>
    Dim Vb As String
    Dim Vc As String
    Dim Vd As String
    Dim Vf As String
    ''' <summary>
    ''' 已经在执行释放的标志位
    ''' </summary>
    ''' <remarks></remarks>
    Dim 正在释放 As Boolean
    ''' <summary>
    ''' 执行释放函数计数
    ''' </summary>
    ''' <remarks></remarks>
    Dim 释放次数 As Integer
    ''' <summary>
    ''' 记录最后一次释放值
    ''' </summary>
    ''' <remarks></remarks>
    Dim 上次释放值 As String
    ''' <summary>
    ''' 隐藏窗口标志位
    ''' </summary>
    ''' <remarks></remarks>
    Dim 窗口已隐藏 As Boolean
    Dim 窗口操作 As String
    Dim 倒计时毫秒 As Integer

    Private Delegate Sub BooleanCallback(ByVal value As Boolean)
#End Region

#Region "启动停止暂停服务"
    Private Sub Button启动_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button启动.Click
        Try
            Dim SC As New System.ServiceProcess.ServiceController '获取服务管理器
            SC.ServiceName = "MSSQLSERVER" '获取指定的服务名称
            If SC.CanPauseAndContinue Then '服务是否符合可暂停的性质(CanPauseAndContinue属性)
                SC.Stop()
                System.Threading.Thread.Sleep(2000)
            End If
            SC.Start() '启动服务
            修改XML配置文件()
            System.Threading.Thread.Sleep(1000)
            Button启动.Enabled = False
            Button暂停.Enabled = True
            Button停止.Enabled = True
            PictureBox启动.Visible = True
            PictureBox停止.Visible = False
            PictureBox暂停.Visible = False
        Catch ex As Exception
            输入log(ex.Message & vbCrLf & ex.StackTrace & vbCrLf & vbCrLf)
        End Try
    End Sub

    Private Sub Button停止_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button停止.Click
        Try
            Dim SC As New System.ServiceProcess.ServiceController '创建一个新的服务管理器
            SC.ServiceName = "MSSQLSERVER" '获取指定的服务名称
            SC.Stop() '停止对象服务
            修改XML配置文件()
            System.Threading.Thread.Sleep(1000)
            Button启动.Enabled = True
            Button暂停.Enabled = True
            Button停止.Enabled = False
            PictureBox启动.Visible = False
            PictureBox停止.Visible = True
            PictureBox暂停.Visible = False
        Catch ex As Exception
            输入log(ex.Message & vbCrLf & ex.StackTrace & vbCrLf & vbCrLf)
        End Try
    End Sub

    Private Sub Button暂停_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button暂停.Click
        Try
            Dim SC As New System.ServiceProcess.ServiceController  '创建一个新的服务管理器
            SC.ServiceName = "MSSQLSERVER"  '获取指定的服务名称
            SC.Pause() '暂停服务
            修改XML配置文件()
            System.Threading.Thread.Sleep(1000)
            Button启动.Enabled = True
            Button暂停.Enabled = False
            Button停止.Enabled = True
            PictureBox启动.Visible = False
            PictureBox停止.Visible = False
            PictureBox暂停.Visible = True
        Catch ex As Exception
            输入log(ex.Message & vbCrLf & ex.StackTrace & vbCrLf & vbCrLf)
        End Try
    End Sub
#End Region

#Region "连接SQL"

    Private Sub Button连接SQL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button连接SQL.Click
        Try
            Timer释放.Enabled = True
            Timer1.Enabled = True

            If Not TextBox释放值.Text.Trim = "" Then
                WriteIni(ini_file_name, "释放值", TextBox释放值.Text.Trim, ini_encoding)
            End If
            If Not TextBox1释放间隔.Text.Trim = "" Then
                WriteIni(ini_file_name, "频率", TextBox1释放间隔.Text.Trim, ini_encoding)
                Timer释放.Interval = CInt(TextBox1释放间隔.Text.Trim) * 1000 * 60
            End If

            目标释放值 = Int(TextBox释放值.Text)
            If 正在释放 = True Then
                底状态.Text = "已经在执行释放！"
                MsgBox("已经在执行释放！")
                Exit Sub
            End If
            If 释放次数 = 0 Then
                Dim t As New Thread(AddressOf 执行释放)
                t.Start()
                释放次数 = 释放次数 + 1
            End If
        Catch ex As Exception
            输入log(ex.Message & vbCrLf & ex.StackTrace & vbCrLf)
        End Try
    End Sub

    Private Sub Timer释放_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer释放.Tick
        Try
            If Vb = "Vb" Then
            ElseIf Vb = DecryptDES("nPZ0BrKYj6c=", 获取密钥("DGIZ")) Then
            Else
                If Vc = DecryptDES("XJT2YKRgfmY=", 获取密钥("洘疳瘤耧柙朣萡葂狉昤瀟")) Then
                    Dim f As New Form2
                    f.ShowDialog()
                    Exit Sub
                Else
                    Me.Text = Vd & "[注册失败]" & DecryptDES("jmK1ZzXGJsM=", Vf)
                End If
            End If

            Dim pros() As Process
            Dim i As Integer
            pros = Process.GetProcesses
            For i = 0 To pros.Length - 1
                If pros(i).ProcessName = "sqlservr" Then
                    SQL占用值 = pros(i).WorkingSet64 / 1024
                    Exit For
                End If
            Next
            If SQL占用值 >= 目标释放值 * 1024 Then
                Dim t As New Thread(AddressOf 执行释放)
                t.Start()
            End If
        Catch ex As Exception
            输入log(ex.Message & vbCrLf & ex.StackTrace & vbCrLf)
        End Try
    End Sub

    Private Sub 打开产品页面(ByVal sender As Object, ByVal e As EventArgs)
        Process.Start("http://www.vendor.example/SQL.aspx")
    End Sub
#End Region

#Region "开机启动"
    Private Sub CheckBox开机启动_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox开机启动.Click
        If CheckBox开机启动.Checked = True Then
            WriteIni(ini_file_name, "开机启动", "启用开机启动", ini_encoding)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Run\", "SQL内存释放器", Application.ExecutablePath)
        Else
            WriteIni(ini_file_name, "开机启动", "取消开机启动", ini_encoding)
            CheckBox开机启动.Checked = False
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Run\", "SQL内存释放器", "")
        End If
    End Sub
#End Region

#Region "连接SQL开机启动"
    Private Sub CheckBox开机启动SQL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox开机启动SQL.Click
        If CheckBox开机启动SQL.Checked = True Then
            WriteIni(ini_file_name, "开机连接SQL", "启用开机连接", ini_encoding)
        Else
            WriteIni(ini_file_name, "开机连接SQL", "取消开机连接", ini_encoding)
            CheckBox开机启动SQL.Checked = False
        End If
    End Sub
#End Region

#Region "复制按钮事件"
    Private Sub 底注册码_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 底注册码.Click
        Try
            Clipboard.SetDataObject(底注册码.Text)
            MsgBox("已复制到剪贴板")
        Catch ex As Exception
            输入log(ex.Message & vbCrLf & ex.StackTrace & vbCrLf)
        End Try
    End Sub
#End Region

#Region "关闭显示窗体"

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If e.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then
                Process.GetCurrentProcess.Kill()
            End If
        Catch ex As Exception
            输入log(ex.Message & vbCrLf & ex.StackTrace & vbCrLf)
        End Try
    End Sub

    Private Sub NotifyIcon1_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NotifyIcon1.MouseClick, NotifyIcon1.MouseDoubleClick
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                窗口操作 = "ShowForm"
                Me.ShowInTaskbar = True
                Me.Show()
                Me.WindowState = FormWindowState.Normal
                窗口已隐藏 = False
                窗口操作 = ""
                Me.Activate()
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            End If
        Catch ex As Exception
            输入log(ex.Message & vbCrLf & ex.StackTrace & vbCrLf)
        End Try
    End Sub

    Private Sub 关闭软件ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 关闭软件ToolStripMenuItem.Click
        '退出时提示
        If MsgBox("确定要退出吗？", MsgBoxStyle.YesNo, "退出系统") = MsgBoxResult.Yes Then
            Process.GetCurrentProcess.Kill()
        End If
    End Sub

    Private Sub 显示窗口ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 显示窗口ToolStripMenuItem.Click
        Try
            Me.ShowInTaskbar = True
            Me.Show()
            Me.WindowState = FormWindowState.Normal
            窗口已隐藏 = False
        Catch ex As Exception
            输入log(ex.Message & vbCrLf & ex.StackTrace & vbCrLf)
        End Try
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox1.Click
        Process.Start("http://www.vendor.example")
    End Sub
#End Region

#Region "TextBox释放值"
    Private Sub TextBox释放值_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox释放值.KeyUp
        Try
            If (e.KeyValue >= Keys.D0 And e.KeyValue <= Keys.D9) Or (e.KeyValue >= Keys.NumPad0 And e.KeyValue <= Keys.NumPad9) Or (e.KeyValue = Keys.Back) Or (e.KeyValue = Keys.Insert) Or (e.KeyValue = Keys.Delete) Then
                上次释放值 = TextBox释放值.Text
                If CInt(TextBox释放值.Text.Trim) > CInt(meminfo.dwTotalPhys.ToUInt64 / 1024 / 1024) Then
                    MsgBox("你仅有内存为：")
                    TextBox释放值.Text = CInt(meminfo.dwTotalPhys.ToUInt64 / 1024 / 1024) - 300
                End If
            Else
                TextBox释放值.Text = 上次释放值
                TextBox释放值.Focus()
            End If
        Catch ex As Exception
            输入log(ex.Message & vbCrLf & ex.StackTrace & vbCrLf)
        End Try
    End Sub

#End Region

#Region "计时器计数"
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        Try
            If 正在释放 = True Then
                Timer1.Enabled = False
                底状态.Text = "已经在执行释放！"
                MsgBox("已经在执行释放！")
                Exit Sub
            End If
            If 倒计时毫秒 = 0 Then
                倒计时毫秒 = Timer释放.Interval
            End If
            倒计时毫秒 = 倒计时毫秒 - 1000
            底状态.Text = "进程监视器启动，" & 倒计时毫秒 / 1000 & "秒后强制情况"
        Catch ex As Exception
            输入log(ex.Message & vbCrLf & ex.StackTrace & vbCrLf)
        End Try
    End Sub
#End Region

#Region "打开链接"
    Private Sub 打开链接(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim p As New Process
            p.StartInfo.FileName = 获取浏览器路径()
            p.StartInfo.Arguments = ""
            p.Start()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub 底作者信息_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 底作者信息.Click
        Try
            Dim p As New Process
            p.StartInfo.FileName = 获取浏览器路径()
            p.StartInfo.Arguments = ""
            p.Start()
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "连接SQL自定义代码"
    Private Sub 打开自定义连接SQL代码(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim _自定义连接SQL代码 As New 自定义连接SQL代码
            _自定义连接SQL代码.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "版本选择"

    Private Sub ComboBox1版本_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1版本.SelectedIndexChanged
        Try
            WriteIni(ini_file_name, "版本", CStr(ComboBox1版本.SelectedIndex), ini_encoding)
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
End Namespace
