' Shows physical memory load and the working set of the first process named sqlservr on the form's
' labels and progress bars, and builds a machine code for display. The machine code comes from the
' MAC address of an IP-enabled network adapter, or from a code kept in Config.ini when no adapter
' supplies one, and is then DES-encrypted and Base64-encoded. EncryptDES and DecryptDES share the
' fixed IV g_KeyIV, so text encrypted by one can be read back by the other only with the same
' 8-byte key.
Imports System.Management
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Namespace SQL内存释放器
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Release threshold in MB; zero means unset, so 内存管理 fills in a default on its first run.
    ''' </summary>
    Dim m_int释放值 As Integer
    Dim m_strDiskSN As String = ""
    Private Shared g_KeyIV() As Byte = {&H51, &H4D, &H2A, &H17, &H6C, &H39, &HE4, &H08}
    Dim mi As Form1.MEMORY_INFO

    ''' <summary>
    ''' CutType 1 keeps both markers and CutType 2 drops them; for "a&lt;b&gt;c&lt;/b&gt;d" with
    ''' markers "&lt;b&gt;" and "&lt;/b&gt;", type 2 gives start 2+3=5 and end 6, so Mid returns
    ''' "c", while type 1 gives start 2 and end 6+4=10, returning "&lt;b&gt;c&lt;/b&gt;".
    ''' </summary>
    Public Function strCut(ByVal strContent, ByVal StartStr, ByVal EndStr, ByVal CutType) As String
        Dim strStart As Object = ""
        Dim strEnd As Object = ""
        On Error Resume Next
        ' Without the start marker there is nothing to cut.
        If InStr(strContent, StartStr) = 0 Then Return ""
        Select Case CutType
            Case 1
                strStart = InStr(strContent, StartStr)
                strEnd = InStr(strStart, strContent, EndStr) + Len(EndStr)
            Case 2
                strStart = InStr(strContent, StartStr) + Len(StartStr)
                strEnd = InStr(strStart, strContent, EndStr)
        End Select
        strCut = Mid(strContent, CInt(strStart), CInt(strEnd - strStart))
    End Function


    Public Sub 读取网卡()
        Try

            Dim mos As New System.Management.ManagementObjectSearcher("select * from Win32_NetworkAdapterConfiguration")
            ' Each IP-enabled adapter overwrites the value, so the last one enumerated wins.
            For Each mo As System.Management.ManagementObject In mos.Get()
                If CBool(mo("ipEnabled")) = True Then

                    m_strDiskSN = mo("MacAddress").ToString.Replace(":", "")
                End If
            Next
            If m_strDiskSN.ToString = "" Then

                ' The fallback code is written to Config.ini so later runs on a machine without a
                ' usable adapter read back the same code.
                Dim strpath As String = System.Windows.Forms.Application.StartupPath & "\Config.ini"
                If File.Exists(strpath) Then
                    m_strDiskSN = File.OpenText(strpath).ReadToEnd.ToString
                Else
                    ' Timestamp fields are joined without padding, which makes the generated code
                    ' differ from run to run until it is saved.
                    m_strDiskSN = "癫伀1AI" & Now.Year & Now.Day & Now.Month & Now.Hour & Now.Minute & Now.Second
                    File.WriteAllText(strpath, m_strDiskSN)
                End If

            End If

            底注册码.Text = "机器码" & EncryptDES(m_strDiskSN, "Dm024SFM")
        Catch ex As Exception
            LogHelper.WriteLog(ex.Message & vbCrLf & ex.StackTrace & "")
        End Try
    End Sub

    ''' <summary>
    ''' DES加密字符串
    ''' </summary>
    ''' <param name="encryptString">待加密的字符串</param>
    ''' <param name="encryptKey">加密密钥,要求为8位</param>
    ''' <returns>加密成功返回加密后的字符串,失败返回源串</returns>
    Public Shared Function EncryptDES(ByVal encryptString As String, ByVal encryptKey As String) As String
        Try
            ' Only the first 8 characters are used; a shorter key makes Substring throw, and the
            ' Catch then returns the input unencrypted.
            Dim rgbKey As Byte() = Encoding.UTF8.GetBytes(encryptKey.Substring(0, 8))
            Dim rgbIV As Byte() = g_KeyIV
            Dim inputByteArray As Byte() = Encoding.UTF8.GetBytes(encryptString)
            Dim dCSP As New DESCryptoServiceProvider()
            Dim mStream As New MemoryStream()
            Dim cStream As New CryptoStream(mStream, dCSP.CreateEncryptor(rgbKey, rgbIV), CryptoStreamMode.Write)
            cStream.Write(inputByteArray, 0, inputByteArray.Length)
            cStream.FlushFinalBlock()
            Return Convert.ToBase64String(mStream.ToArray())
        Catch
            Return encryptString
        End Try
    End Function

    ''' <summary>
    ''' DES解密字符串
    ''' </summary>
    ''' <param name="decryptString">待解密的字符串</param>
    ''' <param name="decryptKey">解密密钥,要求为8位,和加密密钥相同</param>
    ''' <returns>解密成功返回解密后的字符串,失败返源串</returns>
    Public Shared Function DecryptDES(ByVal decryptString As String, ByVal decryptKey As String) As String
        Try
            ' The whole key is used, so it must encode to exactly 8 UTF-8 bytes for DES to accept
            ' it.
            Dim rgbKey As Byte() = Encoding.UTF8.GetBytes(decryptKey)
            Dim rgbIV As Byte() = g_KeyIV
            Dim inputByteArray As Byte() = Convert.FromBase64String(decryptString)
            Dim DCSP As New DESCryptoServiceProvider()
            Dim mStream As New MemoryStream()
            Dim cStream As New CryptoStream(mStream, DCSP.CreateDecryptor(rgbKey, rgbIV), CryptoStreamMode.Write)
            cStream.Write(inputByteArray, 0, inputByteArray.Length)
            cStream.FlushFinalBlock()
            Return Encoding.UTF8.GetString(mStream.ToArray())
        Catch
            ' A bad Base64 string, a wrong key or bad padding all return the input unchanged, so
            ' callers cannot tell failure from success by the result alone.
            Return decryptString
        End Try
    End Function


    Public Sub 内存管理()
        Try
            Dim 总内存 As Integer

            mi = New Form1.MEMORY_INFO
            ' GlobalMemoryStatus fills mi, and total memory is then converted to MB; for example,
            ' 8589934592 bytes gives 8192.
            GlobalMemoryStatus(mi)
            总内存 = CInt(mi.dwTotalPhys.ToUInt64 / 1024.0# / 1024.0#)
            Label内存百分比.Text = mi.dwMemoryLoad.ToString & "%"
            ProgressBar内存管理.Maximum = 100
            ProgressBar内存管理.Value = mi.dwMemoryLoad
            ' A default of total minus 300 MB is applied only while no threshold is set; with 8192
            ' MB of memory it becomes 7892.
            If Me.m_int释放值 = 0 Then
                Me.m_int释放值 = 总内存 - 300
                TextBox释放值.Text = 总内存 - 300
                TextBox释放值.Enabled = True
            End If
            If 总内存 > 0 Then
                Dim sql内存 As Integer = 0
                Dim processes As Process() = Process.GetProcesses
                For i As Integer = 0 To processes.Length - 1
                    ' Only the first matching process is measured; its working set is converted to
                    ' MB.
                    If (processes(i).ProcessName = "sqlservr") Then
                        sql内存 = CInt(processes(i).WorkingSet64 / 1024.0# / 1024.0#)
                        Exit For
                    End If
                Next
                If (sql内存 > 1) Then
                    Labelsql内存.Text = "SQL驻留内存：" & sql内存 & "M"
                    ' The bar's maximum is total memory in MB, so the bar shows SQL's share of
                    ' physical memory.
                    ProgressBarsql内存.Maximum = 总内存
                    ProgressBarsql内存.Value = sql内存
                Else
                    Labelsql内存.Text = ""
                    ProgressBarsql内存.Maximum = 100
                    ProgressBarsql内存.Value = 0
                End If
            Else
                Labelsql内存.Text = ""
                ProgressBarsql内存.Maximum = 100
                ProgressBarsql内存.Value = 0
            End If

        Catch ex As Exception
            LogHelper.WriteLog(ex.Message & vbCrLf & ex.StackTrace & "")
        End Try
    End Sub
End Class
End Namespace
