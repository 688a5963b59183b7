' Stand-in for SQL Server (the MSSQLSERVER service), run under Mono by the copy of the Mono runtime
' named sqlservr that the build puts beside it, so that its process is named sqlservr. It holds a buffer pool of real memory and listens on loopback with as much TDS as
' System.Data.SqlClient needs: pre-login without encryption, a login for any user, SQL batches and
' RPC requests (sp_executesql with parameters), each answered with DONE. When 'max server memory'
' is set through sp_configure, the pool is freed down to that many MB and stays there; every other
' statement is just accepted.
' Usage: ./sqlservr sqlservr.exe [pool MB, 300] [port, 1433]
Module Program
    Const MB As Integer = 1024 * 1024
    ReadOnly pool As New List(Of IntPtr)

    Sub Main(ByVal args As String())
        Dim poolMB As Integer = If(args.Length > 0, CInt(args(0)), 300)
        Dim port As Integer = If(args.Length > 1, CInt(args(1)), 1433)
        For i As Integer = 1 To poolMB
            Dim chunk As IntPtr = Marshal.AllocHGlobal(MB)
            For offset As Integer = 0 To MB - 1 Step 4096
                Marshal.WriteByte(chunk, offset, 1)
            Next
            pool.Add(chunk)
        Next
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("sqlservr: " & poolMB & " MB pool, listening on port " & port)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim session As New Threading.Thread(Sub() Serve(client)) With {.IsBackground = True}
            session.Start()
        Loop
    End Sub

    Sub CapPool(ByVal maxMB As Integer)
        SyncLock pool
            While pool.Count > Math.Max(maxMB, 0)
                Marshal.FreeHGlobal(pool(pool.Count - 1))
                pool.RemoveAt(pool.Count - 1)
            End While
            Console.WriteLine("sqlservr: max server memory " & maxMB & " MB, pool now " & pool.Count & " MB")
        End SyncLock
    End Sub

    Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Try
                Do
                    Dim type As Byte
                    Dim message As Byte() = ReadMessage(stream, type)
                    If message Is Nothing Then Exit Do
                    Select Case type
                        Case &H12 ' pre-login: version 11.0, encryption not supported, no instance, no MARS
                            Send(stream, New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF, 11, 0, 12, 56, 0, 0, 2, 0, 0})
                        Case &H10
                            Send(stream, LoginReply())
                        Case &H1 ' SQL batch: ALL_HEADERS, then the text
                            Dim skip As Integer = BitConverter.ToInt32(message, 0)
                            Execute(Encoding.Unicode.GetString(message, skip, message.Length - skip), New Dictionary(Of String, Object))
                            Send(stream, Done(0))
                        Case &H3
                            ExecuteRpc(message)
                            Send(stream, Done(0))
                        Case &H6 ' attention
                            Send(stream, Done(&H20))
                        Case Else
                            Send(stream, Done(0))
                    End Select
                Loop
            Catch ex As Exception
                Console.WriteLine("sqlservr: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The packets of one message joined, or Nothing when the client has gone.
    ''' </summary>
    Function ReadMessage(ByVal stream As Stream, ByRef type As Byte) As Byte()
        Dim message As New MemoryStream
        Do
            Dim header As Byte() = ReadExactly(stream, 8)
            If header Is Nothing Then Return Nothing
            type = header(0)
            Dim body As Byte() = ReadExactly(stream, header(2) * 256 + header(3) - 8)
            If body Is Nothing Then Return Nothing
            message.Write(body, 0, body.Length)
            If (header(1) And 1) = 1 Then Return message.ToArray()
        Loop
    End Function

    Function ReadExactly(ByVal stream As Stream, ByVal count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Dim have As Integer = 0
        While have < count
            Dim n As Integer = stream.Read(buffer, have, count - have)
            If n = 0 Then Return Nothing
            have += n
        End While
        Return buffer
    End Function

    ''' <summary>
    ''' Sends one reply packet (type 4, end of message).
    ''' </summary>
    Sub Send(ByVal stream As Stream, ByVal payload As Byte())
        Dim length As Integer = payload.Length + 8
        Dim packet As New List(Of Byte) From {4, 1, CByte(length >> 8), CByte(length And &HFF), 0, 0, 1, 0}
        packet.AddRange(payload)
        stream.Write(packet.ToArray(), 0, packet.Count)
    End Sub

    Function LoginReply() As Byte()
        Dim reply As New MemoryStream
        Dim w As New BinaryWriter(reply)
        EnvChange(w, 1, "master")
        EnvChange(w, 4, "4096")
        ' Collation: LCID 1033, SQL_Latin1_General_CP1_CI_AS.
        w.Write(New Byte() {&HE3, 8, 0, 7, 5, 9, 4, &HD0, 0, &H34, 0})
        Dim name As String = "sqlservr"
        w.Write(CByte(&HAD))
        w.Write(CUShort(10 + 2 * name.Length))
        w.Write(CByte(1))
        w.Write(New Byte() {&H74, 0, 0, 4}) ' TDS 7.4
        w.Write(CByte(name.Length))
        w.Write(Encoding.Unicode.GetBytes(name))
        w.Write(New Byte() {11, 0, 12, 56})
        w.Write(Done(0))
        Return reply.ToArray()
    End Function

    Sub EnvChange(ByVal w As BinaryWriter, ByVal type As Byte, ByVal value As String)
        w.Write(CByte(&HE3))
        w.Write(CUShort(3 + 4 * value.Length))
        w.Write(type)
        For i As Integer = 1 To 2 ' new value, then old value
            w.Write(CByte(value.Length))
            w.Write(Encoding.Unicode.GetBytes(value))
        Next
    End Sub

    Function Done(ByVal status As UShort) As Byte()
        Dim token As New List(Of Byte) From {&HFD}
        token.AddRange(BitConverter.GetBytes(status))
        token.AddRange(New Byte(9) {}) ' current command, row count
        Return token.ToArray()
    End Function

    ''' <summary>
    ''' An RPC request: sp_executesql (procedure 10, or by name) runs its statement with its
    ''' parameters; other procedures are accepted.
    ''' </summary>
    Sub ExecuteRpc(ByVal message As Byte())
        Dim r As New BinaryReader(New MemoryStream(message))
        r.BaseStream.Position = BitConverter.ToInt32(message, 0)
        Dim nameLength As UShort = r.ReadUInt16()
        Dim procedure As String = If(nameLength = &HFFFF, "#" & r.ReadUInt16(), Encoding.Unicode.GetString(r.ReadBytes(2 * nameLength)))
        r.ReadUInt16() ' option flags
        Dim values As New List(Of Object)
        Dim parameters As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        While r.BaseStream.Position < message.Length
            Dim name As String = Encoding.Unicode.GetString(r.ReadBytes(2 * r.ReadByte()))
            r.ReadByte() ' status flags
            Dim value As Object = ReadValue(r)
            values.Add(value)
            If name <> "" Then parameters(name) = value
        End While
        If (procedure = "#10" OrElse procedure.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase)) AndAlso values.Count > 0 Then
            Execute(CStr(values(0)), parameters)
        End If
    End Sub

    ''' <summary>
    ''' One parameter's TYPE_INFO and value: integers and character strings.
    ''' </summary>
    Function ReadValue(ByVal r As BinaryReader) As Object
        Dim type As Byte = r.ReadByte()
        Select Case type
            Case &H26 ' INTN
                r.ReadByte()
                Select Case r.ReadByte()
                    Case 1 : Return r.ReadByte()
                    Case 2 : Return r.ReadInt16()
                    Case 4 : Return r.ReadInt32()
                    Case 8 : Return r.ReadInt64()
                    Case Else : Return Nothing
                End Select
            Case &HE7, &HEF, &HA7, &HAF ' NVARCHAR, NCHAR, VARCHAR, CHAR
                Dim text As Encoding = If(type = &HE7 OrElse type = &HEF, Encoding.Unicode, Encoding.Default)
                Dim maxLength As UShort = r.ReadUInt16()
                r.ReadBytes(5) ' collation
                If maxLength <> &HFFFF Then
                    Dim length As UShort = r.ReadUInt16()
                    Return If(length = &HFFFF, Nothing, text.GetString(r.ReadBytes(length)))
                End If
                ' (max): a total length, then chunks up to a chunk of length 0
                If r.ReadUInt64() = UInt64.MaxValue Then Return Nothing
                Dim bytes As New List(Of Byte)
                Do
                    Dim chunk As Integer = r.ReadInt32()
                    If chunk = 0 Then Exit Do
                    bytes.AddRange(r.ReadBytes(chunk))
                Loop
                Return text.GetString(bytes.ToArray())
            Case Else
                Throw New NotSupportedException("sqlservr: parameter type " & type & " is not supported")
        End Select
    End Function

    Sub Execute(ByVal sql As String, ByVal parameters As Dictionary(Of String, Object))
        Console.WriteLine("sqlservr: " & sql.Replace(vbCrLf, " "))
        Dim setting As Match = Regex.Match(sql, "sp_configure\s+N?'max server memory[^']*'\s*,\s*(@\w+|\d+)", RegexOptions.IgnoreCase)
        If setting.Success Then
            Dim value As String = setting.Groups(1).Value
            CapPool(CInt(If(value.StartsWith("@"), parameters(value), value)))
        End If
    End Sub
End Module
