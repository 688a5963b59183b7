Namespace SQL内存释放器
''' <summary>
''' 显示并保存设置文件里的 连接SQL代码（执行释放 用它连接 SQL Server）。
''' </summary>
Public Class 自定义连接SQL代码
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox连接代码 As New TextBox With {.Dock = DockStyle.Top}
    Friend WithEvents Button保存 As New Button With {.Dock = DockStyle.Bottom, .Text = "保存"}

    Public Sub New()
        Text = "自定义连接SQL代码"
        ClientSize = New Size(420, 50)
        Controls.Add(TextBox连接代码)
        Controls.Add(Button保存)
        TextBox连接代码.Text = ReadIni(ini_file_name, "连接SQL代码", ini_encoding)
    End Sub

    Private Sub Button保存_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button保存.Click
        WriteIni(ini_file_name, "连接SQL代码", TextBox连接代码.Text.Trim, ini_encoding)
        Close()
    End Sub
End Class
End Namespace
