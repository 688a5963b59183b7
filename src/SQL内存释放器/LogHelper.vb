Namespace SQL内存释放器
Public Class LogHelper
    ''' <summary>
    ''' Appends a dated line to log.txt beside the program.
    ''' </summary>
    Public Shared Sub WriteLog(ByVal text As String)
        IO.File.AppendAllText(Application.StartupPath & "\log.txt", Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & text & vbCrLf)
    End Sub
End Class
End Namespace
