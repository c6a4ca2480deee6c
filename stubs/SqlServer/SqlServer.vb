' SQL Server stand-in, for tests and tries on a machine without SQL Server; not part of KTALogCollector.
' Usage: SqlServer.exe <port> [<sql file>]. It listens on loopback at the port, speaks as much TDS 7.4 as
' the program's SqlClient uses (PRELOGIN without encryption, LOGIN7 for any login, SQL batches and
' sp_executesql RPCs) and runs each statement with its parameters in an in-memory SQLite database, made at
' start from the SQL file (BUSINESS_PROCESS.sql beside it unless another is named).
Public Module SqlServer
    Private ReadOnly Unicode As Encoding = Encoding.Unicode
    Private ReadOnly BaseDate As New Date(1900, 1, 1)

    Public Sub Main(ByVal args As String())
        Dim database As New SqliteConnection("Data Source=:memory:")
        database.Open()
        Using seed As New SqliteCommand(File.ReadAllText(If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BUSINESS_PROCESS.sql"))), database)
            seed.ExecuteNonQuery()
        End Using
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on port " & args(0))
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim session As New Threading.Thread(Sub() Serve(client, database)) With {.IsBackground = True}
            session.Start()
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient, ByVal database As SqliteConnection)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim type As Integer
            Dim message As Byte() = ReadMessage(stream, type)
            Do Until message Is Nothing
                Dim reply As New BinaryWriter(New MemoryStream(), Unicode)
                Select Case type
                    Case &H12 ' PRELOGIN: version 16.0, encryption not supported
                        reply.Write(New Byte() {0, 0, 11, 0, 6, 1, 0, 17, 0, 1, &HFF, 16, 0, 0, 0, 0, 0, 2})
                    ' Unlike SQL Server, no credentials or database name in the LOGIN7 packet are
                    ' checked; the reply only announces the collation and the server name.
                    Case &H10 ' LOGIN7: any login is accepted; the collation that the client sends strings in
                        reply.Write(New Byte() {&HE3, 8, 0, 7, 5, 9, 4, &HD0, 0, &H34, 0})
                        Dim name As Byte() = Unicode.GetBytes("SQL Server stand-in")
                        reply.Write(CByte(&HAD))
                        reply.Write(CUShort(10 + name.Length))
                        reply.Write(New Byte() {1, &H74, 0, 0, 4, CByte(name.Length \ 2)})
                        reply.Write(name)
                        reply.Write(New Byte() {16, 0, 0, 0})
                        Done(reply, 0, 0, 0)
                    Case 1 ' SQL batch: ALL_HEADERS, then the text
                        Dim headers As Integer = BitConverter.ToInt32(message, 0)
                        Execute(reply, database, Unicode.GetString(message, headers, message.Length - headers), New List(Of SqliteParameter))
                    Case 3 ' RPC of sp_executesql: statement, declarations, then the parameters
                        Dim request As New BinaryReader(New MemoryStream(message), Unicode)
                        request.BaseStream.Position = BitConverter.ToInt32(message, 0)
                        Dim procedure As Integer = request.ReadUInt16()
                        request.ReadBytes(If(procedure = &HFFFF, 2, procedure * 2) + 2)
                        Dim parameters As New List(Of SqliteParameter)
                        Do While request.BaseStream.Position < message.Length
                            Dim name As String = Unicode.GetString(request.ReadBytes(request.ReadByte() * 2))
                            request.ReadByte()
                            parameters.Add(New SqliteParameter(name, ReadValue(request)))
                        Loop
                        ' The second parameter, sp_executesql's declaration list, is skipped, so
                        ' the declared types play no part here and SQLite takes each value as
                        ' ReadValue decoded it, whereas SQL Server converts each value to its
                        ' declared type.
                        Execute(reply, database, CStr(parameters(0).Value), parameters.Skip(2).ToList())
                    Case Else
                        ' Other message types, such as an attention signal or a transaction
                        ' manager request, get an error reply here instead of the acknowledgement
                        ' or action SQL Server would give.
                        SendError(reply, "Unsupported TDS message type " & type)
                End Select
                Send(stream, CType(reply.BaseStream, MemoryStream).ToArray())
                message = ReadMessage(stream, type)
            Loop
        End Using
    End Sub

    ''' <summary>Reads the packets of one message; Nothing when the client has gone.</summary>
    Private Function ReadMessage(ByVal stream As Stream, ByRef type As Integer) As Byte()
        Dim message As New MemoryStream()
        Dim header(7) As Byte
        Do
            If Not ReadFully(stream, header) Then Return Nothing
            type = header(0)
            Dim payload(header(2) * 256 + header(3) - 9) As Byte
            If Not ReadFully(stream, payload) Then Return Nothing
            message.Write(payload, 0, payload.Length)
        Loop Until (header(1) And 1) = 1
        Return message.ToArray()
    End Function

    Private Function ReadFully(ByVal stream As Stream, ByVal buffer As Byte()) As Boolean
        Dim count As Integer = 0
        Do While count < buffer.Length
            Dim read As Integer = stream.Read(buffer, count, buffer.Length - count)
            If read = 0 Then Return False
            count += read
        Loop
        Return True
    End Function

    ''' <summary>Sends a reply as tabular result packets of at most 4096 bytes.</summary>
    Private Sub Send(ByVal stream As Stream, ByVal reply As Byte())
        Dim offset As Integer = 0
        Dim packet As Integer = 1
        Do
            Dim size As Integer = Math.Min(4088, reply.Length - offset)
            Dim last As Boolean = offset + size = reply.Length
            stream.Write(New Byte() {4, If(last, 1, 0), CByte((size + 8) >> 8), CByte((size + 8) And &HFF), 0, 0, CByte(packet And &HFF), 0}, 0, 8)
            stream.Write(reply, offset, size)
            offset += size
            packet += 1
        Loop Until offset = reply.Length
    End Sub

    ''' <summary>Reads one RPC parameter's TYPE_INFO and value.</summary>
    Private Function ReadValue(ByVal request As BinaryReader) As Object
        Dim type As Byte = request.ReadByte()
        Select Case type
            Case &HE7, &HA5, &HAD ' NVARCHAR, VARBINARY, BINARY
                request.ReadUInt16()
                If type = &HE7 Then request.ReadBytes(5)
                Dim length As Integer = request.ReadUInt16()
                If length = &HFFFF Then Return DBNull.Value
                Dim bytes As Byte() = request.ReadBytes(length)
                Return If(type = &HE7, CObj(Unicode.GetString(bytes)), bytes)
            Case &H6A, &H6C ' DECIMALN, NUMERICN
                request.ReadBytes(2)
                Dim scale As Byte = request.ReadByte()
                Dim length As Integer = request.ReadByte()
                If length = 0 Then Return DBNull.Value
                Dim negative As Boolean = request.ReadByte() = 0
                Dim magnitude(15) As Byte
                Array.Copy(request.ReadBytes(length - 1), magnitude, length - 1)
                Return New Decimal(BitConverter.ToInt32(magnitude, 0), BitConverter.ToInt32(magnitude, 4), BitConverter.ToInt32(magnitude, 8), negative, scale)
            Case &H6F ' DATETIMEN
                request.ReadByte()
                If request.ReadByte() = 0 Then Return DBNull.Value
                Return BaseDate.AddDays(request.ReadInt32()).AddTicks(CLng(request.ReadInt32()) * 100000 \ 3)
            Case &H26 ' INTN
                request.ReadByte()
                Select Case request.ReadByte()
                    Case 1 : Return request.ReadByte()
                    Case 2 : Return request.ReadInt16()
                    Case 4 : Return request.ReadInt32()
                    Case 8 : Return request.ReadInt64()
                End Select
                Return DBNull.Value
        End Select
        Throw New NotSupportedException("Unsupported parameter type " & type)
    End Function

    ''' <summary>Runs the statements in SQLite and writes their results, row counts and errors.</summary>
    Private Sub Execute(ByVal reply As BinaryWriter, ByVal database As SqliteConnection, ByVal sql As String, ByVal parameters As List(Of SqliteParameter))
        Try
            ' All sessions share the one in-memory connection and run their statements one at a
            ' time under this lock, so concurrent clients never overlap as they could on SQL
            ' Server.
            SyncLock database
                Using command As New SqliteCommand(sql, database)
                    command.Parameters.AddRange(parameters.ToArray())
                    Using reader As SqliteDataReader = command.ExecuteReader()
                        Dim counted As Integer = -1
                        Do
                            If reader.RecordsAffected > counted Then
                                Done(reply, &H11, &HC5, reader.RecordsAffected - Math.Max(counted, 0))
                                counted = reader.RecordsAffected
                            End If
                            If reader.FieldCount > 0 Then SendRows(reply, reader)
                        Loop While reader.NextResult()
                    End Using
                End Using
            End SyncLock
            Done(reply, 0, 0, 0)
        Catch failure As Exception
            SendError(reply, failure.Message)
        End Try
    End Sub

    Private Sub SendRows(ByVal reply As BinaryWriter, ByVal reader As SqliteDataReader)
        Dim types(reader.FieldCount - 1) As Byte
        Dim sizes(reader.FieldCount - 1) As Byte
        reply.Write(CByte(&H81))
        reply.Write(CUShort(reader.FieldCount))
        For column As Integer = 0 To reader.FieldCount - 1
            reply.Write(0UI)
            reply.Write(CUShort(1))
            types(column) = WriteTypeInfo(reply, reader.GetFieldType(column), reader.GetDataTypeName(column), sizes(column))
            reply.Write(CByte(reader.GetName(column).Length))
            reply.Write(Unicode.GetBytes(reader.GetName(column)))
        Next
        Dim rows As Integer = 0
        Do While reader.Read()
            reply.Write(CByte(&HD1))
            For column As Integer = 0 To reader.FieldCount - 1
                WriteValue(reply, types(column), sizes(column), If(reader.IsDBNull(column), Nothing, reader.GetValue(column)))
            Next
            rows += 1
        Loop
        Done(reply, &H11, &HC1, rows)
    End Sub

    ''' <summary>Writes the TYPE_INFO of a column and returns its TDS type, with a decimal's scale or an integer's size.</summary>
    Private Function WriteTypeInfo(ByVal reply As BinaryWriter, ByVal type As Type, ByVal declared As String, ByRef size As Byte) As Byte
        If type Is GetType(Byte()) Then
            reply.Write(New Byte() {&HA5, &H40, &H1F})
            Return &HA5
        ElseIf type Is GetType(Decimal) Then
            Dim precision As RegularExpressions.Match = RegularExpressions.Regex.Match(declared, "(\d+)\s*,\s*(\d+)")
            size = If(precision.Success, CByte(precision.Groups(2).Value), 10)
            reply.Write(New Byte() {&H6A, 17, If(precision.Success, CByte(precision.Groups(1).Value), 38), size})
            Return &H6A
        ElseIf type Is GetType(Date) Then
            reply.Write(New Byte() {&H6F, 8})
            Return &H6F
        ElseIf type Is GetType(Short) OrElse type Is GetType(Integer) OrElse type Is GetType(Long) Then
            size = CByte(Runtime.InteropServices.Marshal.SizeOf(type))
            reply.Write(New Byte() {&H26, size})
            Return &H26
        ElseIf type Is GetType(Double) Then
            reply.Write(New Byte() {&H6D, 8})
            Return &H6D
        End If
        reply.Write(New Byte() {&HE7, &H40, &H1F, 9, 4, &HD0, 0, &H34})
        Return &HE7
    End Function

    ''' <summary>Writes one value in the TDS type, scale or size that WriteTypeInfo gave.</summary>
    Private Sub WriteValue(ByVal reply As BinaryWriter, ByVal type As Byte, ByVal size As Byte, ByVal value As Object)
        Select Case type
            Case &HA5, &HE7
                If value Is Nothing Then
                    reply.Write(UShort.MaxValue)
                Else
                    Dim bytes As Byte() = If(type = &HA5, CType(value, Byte()), Unicode.GetBytes(CStr(value)))
                    reply.Write(CUShort(bytes.Length))
                    reply.Write(bytes)
                End If
            Case Else
                If value Is Nothing Then
                    reply.Write(CByte(0))
                ElseIf type = &H6F Then
                    Dim moment As Date = CDate(value)
                    reply.Write(CByte(8))
                    reply.Write(CInt((moment.Date - BaseDate).TotalDays))
                    reply.Write(CInt((moment.TimeOfDay.Ticks * 3 + 50000) \ 100000))
                ElseIf type = &H6D Then
                    reply.Write(CByte(8))
                    reply.Write(CDbl(value))
                ElseIf type = &H26 Then
                    reply.Write(size)
                    reply.Write(BitConverter.GetBytes(CLng(value)), 0, size)
                Else
                    Dim bits As Integer() = Decimal.GetBits(Decimal.Truncate(Math.Round(CDec(value), size) * CDec(10 ^ size)))
                    reply.Write(CByte(17))
                    reply.Write(CByte(If(bits(3) < 0, 0, 1)))
                    reply.Write(bits(0))
                    reply.Write(bits(1))
                    reply.Write(bits(2))
                    reply.Write(0)
                End If
        End Select
    End Sub

    Private Sub Done(ByVal reply As BinaryWriter, ByVal status As UShort, ByVal command As UShort, ByVal rows As Long)
        reply.Write(CByte(&HFD))
        reply.Write(status)
        reply.Write(command)
        reply.Write(rows)
    End Sub

    Private Sub SendError(ByVal reply As BinaryWriter, ByVal message As String)
        Dim text As Byte() = Unicode.GetBytes(message)
        reply.Write(CByte(&HAA))
        reply.Write(CUShort(14 + text.Length))
        ' Every failure goes out as error number 50000 with state 1 and class 16, whatever the
        ' cause, whereas SQL Server sends the number, state and severity of the error that
        ' actually occurred.
        reply.Write(50000)
        reply.Write(New Byte() {1, 16})
        reply.Write(CUShort(message.Length))
        reply.Write(text)
        reply.Write(New Byte() {0, 0, 0, 0, 0, 0})
        Done(reply, 2, 0, 0)
    End Sub
End Module
