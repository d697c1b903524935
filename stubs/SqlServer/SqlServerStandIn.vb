' Stand-in for SQL Server: no SQL Server can be had on these machines. A small TDS server on
' every address of this machine that logs its own logins in to its own databases and answers the
' query that GetSchema("Databases") sends; anything else gets an error saying that it is not
' supported. As the SQL Server Browser service on UDP 1434, it names this machine and its
' instance SQLSTANDIN with its port.
'
' Start: SqlServerStandIn PORT user=password[,user=password...] database[,database...]
Public Module SqlServerStandIn

    Private ReadOnly _logins As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _databases As New List(Of String)
    Private ReadOnly _created As Date = Date.Now
    Private Const INSTANCE As String = "SQLSTANDIN"

    Private Const PRELOGIN As Byte = 18
    Private Const LOGIN7 As Byte = 16
    Private Const RPC As Byte = 3
    Private Const REPLY As Byte = 4
    Private Const DONE_ERROR As Short = 2
    Private Const DONE_COUNT As Short = &H10

    Public Sub Main(ByVal args As String())
        For Each login As String In args(1).Split(","c)
            Dim parts() As String = login.Split(New Char() {"="c}, 2)
            _logins(parts(0)) = parts(1)
        Next
        _databases.AddRange(args(2).Split(","c))
        Dim listener As New TcpListener(IPAddress.Any, CInt(args(0)))
        listener.Start()
        Dim browser As New Threading.Thread(Sub() Browse(args(0))) With {.IsBackground = True}
        browser.Start()
        Console.WriteLine("SQL Server stand-in on 127.0.0.1,{0} and {1}\{2}", args(0), Environment.MachineName, INSTANCE)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim session As New Threading.Thread(Sub() Serve(client)) With {.IsBackground = True}
            session.Start()
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim type As Byte
            Dim message() As Byte = Nothing
            Try
                ' Messages are answered in any order, so an RPC is executed even before a LOGIN7
                ' has succeeded, unlike SQL Server, which requires a login first.
                While ReadMessage(stream, type, message)
                    Select Case type
                        Case PRELOGIN
                            Send(stream, PreLoginReply())
                        Case LOGIN7
                            Dim reply() As Byte = Nothing
                            Dim loggedIn As Boolean = Login(message, reply)
                            Send(stream, reply)
                            If Not loggedIn Then Exit While
                        Case RPC
                            Send(stream, Execute(message))
                        Case Else
                            Send(stream, Failure(40000, 16, "The SQL Server stand-in does not support this request."))
                    End Select
                End While
            Catch ex As IOException
                ' The client dropped the connection: its session ends.
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The Browser service: a request of 2 or 3 (every instance), or of 4 followed by this
    ''' instance's name, gets 5, the answer's length, then the instance's pairs.
    ''' </summary>
    Private Sub Browse(ByVal port As String)
        ' The version is always 11.0.0, whereas the real SQL Server Browser reports each
        ' instance's actual version.
        Dim answer() As Byte = Encoding.ASCII.GetBytes(String.Format("ServerName;{0};InstanceName;{1};IsClustered;No;Version;11.0.0;tcp;{2};;", Environment.MachineName, INSTANCE, port))
        Dim reply() As Byte = New Byte() {5, CByte(answer.Length And 255), CByte(answer.Length >> 8)}.Concat(answer).ToArray()
        Using service As New UdpClient(1434)
            Do
                Dim client As IPEndPoint = Nothing
                Dim request() As Byte = service.Receive(client)
                ' Only broadcast, unicast and single-instance requests get an answer. The real
                ' Browser service also answers the dedicated administrator connection request,
                ' which this stub ignores.
                If request(0) = 2 OrElse request(0) = 3 OrElse (request(0) = 4 AndAlso Encoding.ASCII.GetString(request, 1, request.Length - 1).TrimEnd(ChrW(0)).Equals(INSTANCE, StringComparison.OrdinalIgnoreCase)) Then
                    service.Send(reply, reply.Length, client)
                End If
            Loop
        End Using
    End Sub

#Region "Packets"
    ' A message is one or more packets: an 8-byte header (type, status, big-endian length...),
    ' the last one with the end-of-message bit in its status.
    Private Function ReadMessage(ByVal stream As Stream, ByRef type As Byte, ByRef message As Byte()) As Boolean
        Dim body As New MemoryStream
        Dim header(7) As Byte
        Do
            If Not ReadFully(stream, header) Then Return False
            type = header(0)
            Dim part(header(2) * 256 + header(3) - 9) As Byte
            If Not ReadFully(stream, part) Then Return False
            body.Write(part, 0, part.Length)
        Loop Until (header(1) And 1) = 1
        message = body.ToArray()
        Return True
    End Function

    Private Function ReadFully(ByVal stream As Stream, ByVal buffer As Byte()) As Boolean
        Dim done As Integer = 0
        While done < buffer.Length
            Dim count As Integer = stream.Read(buffer, done, buffer.Length - done)
            If count = 0 Then Return False
            done += count
        End While
        Return True
    End Function

    Private Sub Send(ByVal stream As Stream, ByVal message As Byte())
        Dim offset As Integer = 0
        Dim packetId As Byte = 1
        Do
            Dim size As Integer = Math.Min(4088, message.Length - offset)
            Dim last As Boolean = offset + size = message.Length
            Dim length As Integer = size + 8
            stream.Write(New Byte() {REPLY, If(last, CByte(1), CByte(0)), CByte(length >> 8), CByte(length And 255), 0, 0, packetId, 0}, 0, 8)
            stream.Write(message, offset, size)
            offset += size
            packetId = CByte((packetId + 1) And 255)
            If last Then Exit Do
        Loop
    End Sub
#End Region

#Region "Tokens"
    Private Sub WriteBVarChar(ByVal w As BinaryWriter, ByVal text As String)
        w.Write(CByte(text.Length))
        w.Write(Encoding.Unicode.GetBytes(text))
    End Sub

    Private Sub WriteUsVarChar(ByVal w As BinaryWriter, ByVal text As String)
        w.Write(CUShort(text.Length))
        w.Write(Encoding.Unicode.GetBytes(text))
    End Sub

    Private Sub WriteDone(ByVal w As BinaryWriter, ByVal status As Short, ByVal rows As Long)
        w.Write(CByte(&HFD))
        w.Write(status)
        w.Write(CShort(&HC1))
        w.Write(rows)
    End Sub

    Private Sub WriteError(ByVal w As BinaryWriter, ByVal number As Integer, ByVal severity As Byte, ByVal text As String)
        w.Write(CByte(&HAA))
        w.Write(CUShort(4 + 1 + 1 + 2 + text.Length * 2 + 1 + 20 + 1 + 4))
        w.Write(number)
        w.Write(CByte(1))
        w.Write(severity)
        WriteUsVarChar(w, text)
        WriteBVarChar(w, "SQLSTANDIN")
        WriteBVarChar(w, "")
        w.Write(1)
    End Sub

    Private Function Failure(ByVal number As Integer, ByVal severity As Byte, ByVal text As String) As Byte()
        Dim body As New MemoryStream
        Dim w As New BinaryWriter(body)
        WriteError(w, number, severity, text)
        WriteDone(w, DONE_ERROR, 0)
        Return body.ToArray()
    End Function

    Private Sub WriteEnvChange(ByVal w As BinaryWriter, ByVal type As Byte, ByVal value As String)
        w.Write(CByte(&HE3))
        w.Write(CUShort(1 + 1 + value.Length * 2 + 1))
        w.Write(type)
        WriteBVarChar(w, value)
        WriteBVarChar(w, "")
    End Sub
#End Region

    ' Version 11.0, and no encryption.
    Private Function PreLoginReply() As Byte()
        Return New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                           11, 0, 0, 0, 0, 0, 2, 0, 0}
    End Function

    Private Function LoginText(ByVal message As Byte(), ByVal position As Integer) As Byte()
        Dim offset As Integer = BitConverter.ToUInt16(message, position)
        Dim length As Integer = BitConverter.ToUInt16(message, position + 2) * 2
        Return message.Skip(offset).Take(length).ToArray()
    End Function

    ''' <summary>
    ''' Checks the user, the password and the database of a LOGIN7 message.
    ''' </summary>
    Private Function Login(ByVal message As Byte(), ByRef reply As Byte()) As Boolean
        Dim user As String = Encoding.Unicode.GetString(LoginText(message, 40))
        ' The password's bytes have their halves swapped, then are XORed with A5.
        Dim password As String = Encoding.Unicode.GetString(LoginText(message, 44).Select(Function(b) CByte((((b Xor &HA5) << 4) Or ((b Xor &HA5) >> 4)) And 255)).ToArray())
        Dim database As String = Encoding.Unicode.GetString(LoginText(message, 68))
        ' An empty database name picks the first listed database, where SQL Server would use the
        ' login's default database.
        If database = "" Then database = _databases(0)
        If Not _logins.ContainsKey(user) OrElse _logins(user) <> password Then
            reply = Failure(18456, 14, String.Format("Login failed for user '{0}'.", user))
            Return False
        End If
        database = _databases.FirstOrDefault(Function(name) String.Equals(name, database, StringComparison.OrdinalIgnoreCase))
        If database Is Nothing Then
            reply = Failure(4060, 11, String.Format("Cannot open database ""{0}"" requested by the login. The login failed.", Encoding.Unicode.GetString(LoginText(message, 68))))
            Return False
        End If
        Dim body As New MemoryStream
        Dim w As New BinaryWriter(body)
        WriteEnvChange(w, 1, database)
        ' The collation: Latin1_General, case-insensitive.
        w.Write(New Byte() {&HE3, 8, 0, 7, 5, 9, 4, &HD0, 0, &H34, 0})
        ' The packet size is always 4096, whatever the LOGIN7 message asks for, while SQL Server
        ' grants the client's requested size within its limits. Send splits messages into 4088
        ' bytes plus the 8-byte header to match this size.
        WriteEnvChange(w, 4, "4096")
        w.Write(CByte(&HAD))
        w.Write(CUShort(1 + 4 + 1 + 20 + 4))
        w.Write(New Byte() {1, &H74, 0, 0, 4})
        WriteBVarChar(w, "SQLSTANDIN")
        w.Write(New Byte() {11, 0, 0, 0})
        WriteDone(w, 0, 0)
        reply = body.ToArray()
        Return True
    End Function

    ''' <summary>
    ''' Answers an RPC: sp_executesql of the databases query, with its @Name restriction.
    ''' </summary>
    Private Function Execute(ByVal message As Byte()) As Byte()
        Dim r As New BinaryReader(New MemoryStream(message))
        r.ReadBytes(r.ReadInt32() - 4)
        Dim procedure As Integer = r.ReadUInt16()
        Dim procedureName As String = String.Empty
        If procedure = &HFFFF Then
            procedure = r.ReadUInt16()
        Else
            procedureName = Encoding.Unicode.GetString(r.ReadBytes(procedure * 2))
        End If
        r.ReadUInt16()
        Dim values As New List(Of String)
        Dim names As New List(Of String)
        While r.BaseStream.Position < r.BaseStream.Length
            names.Add(Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2)))
            r.ReadByte()
            Dim type As Byte = r.ReadByte()
            If type <> &HE7 Then Return Failure(40000, 16, String.Format("The SQL Server stand-in does not support parameters of type 0x{0:X2}.", type))
            values.Add(ReadNVarChar(r))
        End While
        If Not (procedure = 10 OrElse procedureName.ToLowerInvariant() = "sp_executesql") OrElse values.Count = 0 OrElse
            values(0).IndexOf("sysdatabases", StringComparison.OrdinalIgnoreCase) < 0 Then
            Return Failure(40000, 16, "The SQL Server stand-in only answers the query of GetSchema(""Databases"").")
        End If
        Dim restriction As String = Nothing
        If names.Contains("@Name") Then restriction = values(names.IndexOf("@Name"))
        Return Databases(restriction)
    End Function

    ' NVARCHAR: its maximum length, a collation, then the value; a maximum of FFFF marks a value
    ' sent in chunks. Nothing for NULL.
    Private Function ReadNVarChar(ByVal r As BinaryReader) As String
        Dim maximum As Integer = r.ReadUInt16()
        r.ReadBytes(5)
        If maximum <> &HFFFF Then
            Dim length As Integer = r.ReadUInt16()
            If length = &HFFFF Then Return Nothing
            Return Encoding.Unicode.GetString(r.ReadBytes(length))
        End If
        If r.ReadUInt64() = UInt64.MaxValue Then Return Nothing
        Dim text As New StringBuilder
        Dim chunk As Integer = r.ReadInt32()
        While chunk > 0
            text.Append(Encoding.Unicode.GetString(r.ReadBytes(chunk)))
            chunk = r.ReadInt32()
        End While
        Return text.ToString()
    End Function

    ''' <summary>
    ''' The databases, or the one named: database_name, dbid and create_date.
    ''' </summary>
    Private Function Databases(ByVal name As String) As Byte()
        Dim body As New MemoryStream
        Dim w As New BinaryWriter(body)
        w.Write(CByte(&H81))
        w.Write(CUShort(3))
        w.Write(0) : w.Write(CUShort(0)) : w.Write(CByte(&HE7)) : w.Write(CUShort(256)) : w.Write(New Byte() {9, 4, &HD0, 0, &H34})
        WriteBVarChar(w, "database_name")
        w.Write(0) : w.Write(CUShort(0)) : w.Write(CByte(&H34))
        WriteBVarChar(w, "dbid")
        w.Write(0) : w.Write(CUShort(0)) : w.Write(CByte(&H3D))
        WriteBVarChar(w, "create_date")
        Dim rows As Integer = 0
        For index As Integer = 0 To _databases.Count - 1
            If name IsNot Nothing AndAlso Not String.Equals(name, _databases(index), StringComparison.OrdinalIgnoreCase) Then Continue For
            w.Write(CByte(&HD1))
            w.Write(CUShort(_databases(index).Length * 2))
            w.Write(Encoding.Unicode.GetBytes(_databases(index)))
            ' The dbid is the database's list position plus one, not an id assigned the way SQL
            ' Server assigns them.
            w.Write(CShort(index + 1))
            ' DATETIME: days since 1900-01-01, then three-hundredths of a second since midnight.
            w.Write(CInt((_created.Date - New Date(1900, 1, 1)).TotalDays))
            w.Write(CUInt(_created.TimeOfDay.TotalMilliseconds * 3 / 10))
            rows += 1
        Next
        WriteDone(w, DONE_COUNT, rows)
        Return body.ToArray()
    End Function
End Module
