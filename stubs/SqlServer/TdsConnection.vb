' Stands in for Microsoft SQL Server: one client connection. It speaks TDS 7.4 (MS-TDS) as
' Mono's System.Data.SqlClient does: PRELOGIN without encryption, LOGIN7, SQL batches, RPC calls
' of sp_executesql and attentions. With MultipleActiveResultSets=True the client frames its
' packets after login with SMP (MC-SMP); every SMP session is a TDS stream of its own.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

Public Class TdsConnection
    Private Class Session
        ''' <summary>SMP session id, or -1 for plain TDS without SMP.</summary>
        Public Id As Integer
        Public Received As UInteger
        Public Sent As UInteger
        ''' <summary>Payload of the TDS message being received.</summary>
        Public Message As New MemoryStream
    End Class

    Private Const PacketSize = 4096
    Private ReadOnly Client As TcpClient
    Private ReadOnly Stream As NetworkStream
    Private ReadOnly Root As String
    Private ReadOnly Sessions As New Dictionary(Of Integer, Session)
    Private ReadOnly Output As New MemoryStream
    Private Db As Database

    Public Sub New(client As TcpClient, root As String)
        Me.Client = client
        Me.Root = root
        Stream = client.GetStream()
    End Sub

    ''' <summary>Reads packets until the client disconnects.</summary>
    Public Sub Run()
        Dim plain As New Session With {.Id = -1}
        Try
            Do
                Dim first = Stream.ReadByte()
                If first < 0 Then Exit Do
                If first = &H53 Then
                    ' SMP header: SMID, FLAGS, SID, LENGTH, SEQNUM, WNDW (little-endian).
                    Dim header = Read(15)
                    Dim id As Integer = BitConverter.ToUInt16(header, 1)
                    Dim data = Read(BitConverter.ToInt32(header, 3) - 16)
                    Select Case header(0)
                        Case 1 : Sessions(id) = New Session With {.Id = id}
                        Case 4 : Sessions.Remove(id)
                        Case 8
                            Dim session = Sessions(id)
                            session.Received += 1UI
                            ' A packet that does not end a message gets an ACK, so that the client's window moves on.
                            If Not Receive(session, data) Then Smp(session, 2, Nothing)
                    End Select
                Else
                    Dim header = Read(7)
                    Receive(plain, (New Byte() {CByte(first)}).Concat(header).Concat(Read(header(1) * 256 + header(2) - 8)).ToArray())
                End If
                Stream.Write(Output.ToArray())
                Output.SetLength(0)
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine(ex)
        Finally
            Db?.Dispose()
            Client.Dispose()
        End Try
    End Sub

    Private Function Read(count As Integer) As Byte()
        Dim data(count - 1) As Byte
        Stream.ReadExactly(data, 0, count)
        Return data
    End Function

    ''' <summary>Adds one TDS packet to the session's message and answers the message at its last packet (returns True then).</summary>
    Private Function Receive(session As Session, packet As Byte()) As Boolean
        session.Message.Write(packet, 8, packet.Length - 8)
        If (packet(1) And 1) = 0 Then Return False
        Dim message = session.Message.ToArray()
        session.Message.SetLength(0)
        Dim w As New TokenWriter
        Select Case packet(0)
            Case &H12
                Send(session, PreLogin(message))
                Return True
            Case &H10 : Login(message, w)
            Case &H1
                ' SQL batch: ALL_HEADERS, then the text.
                Dim headers = BitConverter.ToInt32(message, 0)
                Execute(Encoding.Unicode.GetString(message, headers, message.Length - headers), New Dictionary(Of String, Object), w, False)
            Case &H3 : Rpc(message, w)
            Case &H6 : w.Done(&HFD, &H20, 0, 0)
            Case Else
                w.Error(0, 16, $"The stand-in does not support TDS packets of type {packet(0)}.")
                w.Done(&HFD, 2, 0, 0)
        End Select
        Send(session, w.ToArray())
        Return True
    End Function

    ''' <summary>Answers PRELOGIN: version 11.0.2100, encryption not supported (no TLS), MARS as the client asked.</summary>
    Private Function PreLogin(message As Byte()) As Byte()
        Dim mars As Byte = 0
        Dim i = 0
        While message(i) <> &HFF
            If message(i) = 4 Then mars = message(message(i + 1) * 256 + message(i + 2))
            i += 5
        End While
        Dim options = {New Byte() {11, 0, &H8, &H34, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {mars}}
        Dim tokens = {0, 1, 2, 4}
        Dim answer As New List(Of Byte)
        Dim offset = 5 * options.Length + 1
        For n = 0 To options.Length - 1
            answer.AddRange({CByte(tokens(n)), CByte(offset >> 8), CByte(offset And 255), 0, CByte(options(n).Length)})
            offset += options(n).Length
        Next
        answer.Add(&HFF)
        For Each o In options
            answer.AddRange(o)
        Next
        Return answer.ToArray()
    End Function

    ''' <summary>
    ''' LOGIN7: the login is taken as given. The database is the file AttachDbFilename names,
    ''' relative to the served folder.
    ''' </summary>
    Private Sub Login(message As Byte(), w As TokenWriter)
        Dim field = Function(position As Integer) Encoding.Unicode.GetString(message, BitConverter.ToUInt16(message, position), 2 * BitConverter.ToUInt16(message, position + 2))
        Dim database = field(68)
        Dim file = field(82).Replace("\"c, "/"c)
        If Not Path.IsPathRooted(file) Then file = Path.Combine(Root, file)
        If Not IO.File.Exists(file) Then
            w.Error(15350, 14, $"An attempt to attach an auto-named database for file {field(82)} failed. A database with the same name exists, or specified file cannot be opened, or it is located on UNC share.")
            w.Done(&HFD, 2, 0, 0)
            Return
        End If
        Db = New Database(file, False)
        w.EnvChange(1, If(database = "", Path.GetFileNameWithoutExtension(file), database), "master")
        w.CollationChange()
        w.LoginAck()
        w.EnvChange(4, PacketSize.ToString(), PacketSize.ToString())
        w.Done(&HFD, 0, 0, 0)
    End Sub

    ''' <summary>RPC request: only sp_executesql, whose first two parameters are the statement and the parameter declarations.</summary>
    Private Sub Rpc(message As Byte(), w As TokenWriter)
        Dim r As New BinaryReader(New MemoryStream(message))
        r.ReadBytes(r.ReadInt32() - 4)
        Dim nameLength = r.ReadUInt16()
        Dim proc = If(nameLength = &HFFFF, If(r.ReadUInt16() = 10, "sp_executesql", "?"), Encoding.Unicode.GetString(r.ReadBytes(2 * nameLength)))
        r.ReadUInt16()
        Dim values As New List(Of KeyValuePair(Of String, Object))
        Try
            While r.BaseStream.Position < r.BaseStream.Length
                Dim name = Encoding.Unicode.GetString(r.ReadBytes(2 * r.ReadByte()))
                r.ReadByte()
                values.Add(New KeyValuePair(Of String, Object)(name, ReadValue(r)))
            End While
            If Not proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then Throw New SqlServerException(2812, $"Could not find stored procedure '{proc}'.")
        Catch ex As SqlServerException
            w.Error(ex.Number, 16, ex.Message)
            w.Done(&HFE, 2, 0, 0)
            Return
        End Try
        Execute(CStr(values(0).Value), values.Skip(2).ToDictionary(Function(v) v.Key, Function(v) v.Value), w, True)
    End Sub

    ''' <summary>Value of an RPC parameter: TYPE_INFO then the data (MS-TDS 2.2.5.4-2.2.5.6).</summary>
    Private Shared Function ReadValue(r As BinaryReader) As Object
        Dim type = r.ReadByte()
        Select Case type
            Case &H26, &H68, &H6D, &H6F, &H6A, &H6C
                ' INTN, BITN, FLTN, DATETIMN, DECIMALN, NUMERICN: byte lengths.
                r.ReadByte()
                Dim scale As Byte = 0
                If type = &H6A OrElse type = &H6C Then
                    r.ReadByte()
                    scale = r.ReadByte()
                End If
                Dim length = r.ReadByte()
                If length = 0 Then Return DBNull.Value
                Dim data = r.ReadBytes(length)
                Select Case type
                    Case &H26
                        Dim wide(7) As Byte
                        Array.Copy(data, wide, length)
                        If length < 8 AndAlso length > 1 AndAlso (data(length - 1) And &H80) <> 0 Then Array.Fill(wide, CByte(255), length, 8 - length)
                        Return BitConverter.ToInt64(wide, 0)
                    Case &H68 : Return data(0) <> 0
                    Case &H6D : Return If(length = 8, BitConverter.ToDouble(data, 0), BitConverter.ToSingle(data, 0))
                    Case &H6F
                        If length = 4 Then Return New Date(1900, 1, 1).AddDays(BitConverter.ToUInt16(data, 0)).AddMinutes(BitConverter.ToUInt16(data, 2))
                        Return New Date(1900, 1, 1).AddDays(BitConverter.ToInt32(data, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(data, 4) / 0.3))
                    Case Else
                        Dim bits(15) As Byte
                        Array.Copy(data, 1, bits, 0, length - 1)
                        Return New Decimal(BitConverter.ToInt32(bits, 0), BitConverter.ToInt32(bits, 4), BitConverter.ToInt32(bits, 8), data(0) = 0, scale)
                End Select
            Case &HA7, &HAF, &HE7, &HEF
                ' varchar, char, nvarchar, nchar: maximum length, collation, then the data (PLP for (max)).
                Dim maxLength = r.ReadUInt16()
                r.ReadBytes(5)
                Dim data As Byte()
                If maxLength = &HFFFF Then
                    data = ReadPlp(r)
                Else
                    Dim length = r.ReadUInt16()
                    data = If(length = &HFFFF, Nothing, r.ReadBytes(length))
                End If
                If data Is Nothing Then Return DBNull.Value
                Return If(type >= &HE7, Encoding.Unicode, TokenWriter.Ansi).GetString(data)
            Case &H63, &H23
                ' ntext, text: 4-byte lengths.
                r.ReadInt32()
                r.ReadBytes(5)
                Dim length = r.ReadInt32()
                If length = -1 Then Return DBNull.Value
                Return If(type = &H63, Encoding.Unicode, TokenWriter.Ansi).GetString(r.ReadBytes(length))
        End Select
        Throw New SqlServerException(8016, $"The stand-in does not support parameters of TDS type 0x{type:X2}.")
    End Function

    Private Shared Function ReadPlp(r As BinaryReader) As Byte()
        If r.ReadUInt64() = ULong.MaxValue Then Return Nothing
        Dim data As New MemoryStream
        Do
            Dim length = r.ReadInt32()
            If length = 0 Then Return data.ToArray()
            data.Write(r.ReadBytes(length))
        Loop
    End Function

    ''' <summary>
    ''' Runs a batch and writes its results: per statement COLMETADATA and ROWs, then DONE (in a
    ''' procedure DONEINPROC, then RETURNSTATUS and DONEPROC). An error ends the batch with ERROR.
    ''' </summary>
    Private Sub Execute(sql As String, params As Dictionary(Of String, Object), w As TokenWriter, inProc As Boolean)
        Dim results As New List(Of StatementResult)
        Dim failure As SqlServerException = Nothing
        Try
            Db.Execute(sql, params, results)
        Catch ex As SqlServerException
            failure = ex
        Catch ex As Exception
            failure = New SqlServerException(50000, ex.Message)
        End Try
        For i = 0 To results.Count - 1
            Dim result = results(i)
            If result.Columns IsNot Nothing Then
                w.ColMetadata(result.Columns)
                For Each row In result.Rows
                    w.Row(result.Columns, row)
                Next
            End If
            Dim more = inProc OrElse failure IsNot Nothing OrElse i < results.Count - 1
            w.Done(If(inProc, &HFF, &HFD), If(more, 1, 0) Or If(result.CurCmd <> 0, &H10, 0), result.CurCmd, result.RowCount)
        Next
        If failure IsNot Nothing Then w.Error(failure.Number, 16, failure.Message)
        If inProc Then
            If failure Is Nothing Then w.ReturnStatus(0)
            w.Done(&HFE, If(failure Is Nothing, 0, 2), 0, 0)
        ElseIf failure IsNot Nothing OrElse results.Count = 0 Then
            w.Done(&HFD, If(failure Is Nothing, 0, 2), 0, 0)
        End If
    End Sub

    ''' <summary>Sends a response message as TDS packets of type 4 (tabular result).</summary>
    Private Sub Send(session As Session, payload As Byte())
        Dim offset = 0
        Dim number = 1
        Do
            Dim length = Math.Min(PacketSize - 8, payload.Length - offset)
            Dim last = offset + length = payload.Length
            Dim packet(length + 7) As Byte
            packet(0) = 4
            packet(1) = If(last, 1, 0)
            packet(2) = CByte((length + 8) >> 8)
            packet(3) = CByte((length + 8) And 255)
            packet(5) = 51
            packet(6) = CByte(number And 255)
            Array.Copy(payload, offset, packet, 8, length)
            If session.Id < 0 Then Output.Write(packet) Else Smp(session, 8, packet)
            offset += length
            number += 1
            If last Then Exit Do
        Loop
    End Sub

    ''' <summary>SMP packet: flags 2 ACK or 8 DATA. The window lets the client send 4 packets past those received.</summary>
    Private Sub Smp(session As Session, flags As Byte, data As Byte())
        If flags = 8 Then session.Sent += 1UI
        Dim length = 16 + If(data Is Nothing, 0, data.Length)
        Output.WriteByte(&H53)
        Output.WriteByte(flags)
        Output.Write(BitConverter.GetBytes(CUShort(session.Id)))
        Output.Write(BitConverter.GetBytes(length))
        Output.Write(BitConverter.GetBytes(session.Sent))
        Output.Write(BitConverter.GetBytes(session.Received + 4UI))
        If data IsNot Nothing Then Output.Write(data)
    End Sub
End Class
