Namespace SQL内存释放器
''' <summary>
''' 设置文件：程序目录下的 Setting.ini，一行一项 "键=值"（Config.ini 归 读取网卡 所有）
''' </summary>
Public Module IniFile
    Public ini_file_name As String = Application.StartupPath & "\Setting.ini"
    Public ini_encoding As System.Text.Encoding = System.Text.Encoding.UTF8

    ''' <summary>
    ''' Returns the value saved under key, or "" when the file or the key is missing.
    ''' </summary>
    Public Function ReadIni(ByVal file As String, ByVal key As String, ByVal encoding As System.Text.Encoding) As String
        If Not IO.File.Exists(file) Then Return ""
        For Each line As String In IO.File.ReadAllLines(file, encoding)
            If line.StartsWith(key & "=") Then Return line.Substring(key.Length + 1)
        Next
        Return ""
    End Function

    Public Sub WriteIni(ByVal file As String, ByVal key As String, ByVal value As String, ByVal encoding As System.Text.Encoding)
        Dim lines As New List(Of String)
        If IO.File.Exists(file) Then lines.AddRange(IO.File.ReadAllLines(file, encoding))
        Dim i As Integer = lines.FindIndex(Function(line) line.StartsWith(key & "="))
        If i < 0 Then lines.Add(key & "=" & value) Else lines(i) = key & "=" & value
        IO.File.WriteAllLines(file, lines, encoding)
    End Sub
End Module
End Namespace
