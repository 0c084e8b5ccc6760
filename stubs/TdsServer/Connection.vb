' Stands in for a SQL Server session: TDS packets in and out, PRELOGIN (no encryption), LOGIN7 against the database folders, SQL batches and attention.
Imports System.Net.Sockets

Public Class Connection

    Private Const PacketSqlBatch As Byte = &H1
    Private Const PacketRpc As Byte = &H3
    Private Const PacketReply As Byte = &H4
    Private Const PacketAttention As Byte = &H6
    Private Const PacketTransaction As Byte = &HE
    Private Const PacketLogin7 As Byte = &H10
    Private Const PacketPrelogin As Byte = &H12
    Private Const ServerName As String = "TDSSTANDIN"

    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private ReadOnly dataFolder As String
    Private ReadOnly requiredUser As String
    Private ReadOnly requiredPassword As String
    Private ReadOnly spid As Integer
    Private packetSize As Integer = 4096
    Private packetId As Byte = 1
    Private database As Database
    Private loggedIn As Boolean

    Public Sub New(client As TcpClient, dataFolder As String, user As String, password As String, spid As Integer)
        Me.client = client
        Me.stream = client.GetStream()
        Me.dataFolder = dataFolder
        Me.requiredUser = user
        Me.requiredPassword = password
        Me.spid = spid
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte
                Dim message As Byte() = ReadMessage(type)
                If message Is Nothing Then Exit Do
                Select Case type
                    Case PacketPrelogin
                        Prelogin(message)
                    Case PacketLogin7
                        If Not Login(message) Then Exit Do
                    Case PacketSqlBatch
                        If Not loggedIn Then Exit Do
                        Batch(message)
                    ' Each batch runs to completion before the next message is read, so an
                    ' attention has nothing left to cancel and only gets its acknowledging DONE.
                    ' SQL Server stops the request still in progress before it acknowledges.
                    Case PacketAttention
                        Dim reply As New TdsWriter()
                        reply.Done(TdsWriter.DoneAttention, 0, 0)
                        Send(reply)
                    ' Every RPC call and transaction-manager request gets error 2812 and a DONE
                    ' with the error bit, and nothing is executed. SQL Server runs stored
                    ' procedures, parameterised sp_executesql calls and the begin, commit and
                    ' rollback requests that client libraries send this way.
                    Case PacketRpc, PacketTransaction
                        If Not loggedIn Then Exit Do
                        Dim reply As New TdsWriter()
                        reply.Message(True, 2812, 16, "Prozeduraufrufe und Transaktionen werden nicht unterstützt; nur SQL-Batches mit SELECT.", ServerName)
                        reply.Done(TdsWriter.DoneError, 0, 0)
                        Send(reply)
                    Case Else
                        Console.WriteLine("spid " & spid.ToString() & ": unbekannter Pakettyp " & type.ToString())
                        Exit Do
                End Select
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As Exception
            Console.WriteLine("spid " & spid.ToString() & ": " & ex.ToString())
        Finally
            client.Close()
        End Try
    End Sub

    ''' <summary>The payload of one message (packets up to the one marked end-of-message); Nothing when the client has gone.</summary>
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim payload As New MemoryStream()
        Do
            Dim header As Byte() = ReadExactly(8)
            If header Is Nothing Then Return Nothing
            type = header(0)
            Dim length As Integer = (CInt(header(2)) << 8) Or header(3)
            If length < 8 Then Return Nothing
            Dim body As Byte() = ReadExactly(length - 8)
            If body Is Nothing Then Return Nothing
            payload.Write(body, 0, body.Length)
            If (header(1) And &H1) <> 0 Then Return payload.ToArray()
        Loop
    End Function

    Private Function ReadExactly(count As Integer) As Byte()
        Dim data(count - 1) As Byte
        Dim read As Integer = 0
        While read < count
            Dim n As Integer = stream.Read(data, read, count - read)
            If n <= 0 Then Return Nothing
            read += n
        End While
        Return data
    End Function

    ''' <summary>Sends the token stream as reply packets of the negotiated size.</summary>
    Private Sub Send(reply As TdsWriter)
        Dim data As Byte() = reply.ToArray()
        Dim chunk As Integer = packetSize - 8
        Dim offset As Integer = 0
        Do
            Dim size As Integer = Math.Min(chunk, data.Length - offset)
            Dim last As Boolean = offset + size >= data.Length
            Dim packet(size + 7) As Byte
            packet(0) = PacketReply
            packet(1) = If(last, CByte(1), CByte(0))
            packet(2) = CByte(((size + 8) >> 8) And &HFF)
            packet(3) = CByte((size + 8) And &HFF)
            packet(4) = CByte((spid >> 8) And &HFF)
            packet(5) = CByte(spid And &HFF)
            packet(6) = packetId
            packetId = CByte((packetId + 1) Mod 256)
            Array.Copy(data, offset, packet, 8, size)
            stream.Write(packet, 0, packet.Length)
            offset += size
            If last Then Exit Do
        Loop
        stream.Flush()
    End Sub

    ''' <summary>PRELOGIN answer: server version, no encryption, default instance, no MARS.</summary>
    Private Sub Prelogin(message As Byte())
        Dim options As New List(Of Tuple(Of Byte, Byte()))
        options.Add(Tuple.Create(CByte(0), New Byte() {15, 0, &H7, &HD0, 0, 0}))
        ' The encryption option is sent as 2 (encryption not supported), so the LOGIN7 packet and
        ' every later message travel as plain TDS. SQL Server, unlike this stub, offers TLS and
        ' encrypts at least the login.
        options.Add(Tuple.Create(CByte(1), New Byte() {2}))
        options.Add(Tuple.Create(CByte(2), New Byte() {0}))
        options.Add(Tuple.Create(CByte(3), New Byte() {}))
        options.Add(Tuple.Create(CByte(4), New Byte() {0}))
        Dim reply As New TdsWriter()
        Dim offset As Integer = options.Count * 5 + 1
        For Each o As Tuple(Of Byte, Byte()) In options
            reply.Write(o.Item1)
            reply.Write(New Byte() {CByte(offset >> 8), CByte(offset And &HFF), CByte(o.Item2.Length >> 8), CByte(o.Item2.Length And &HFF)})
            offset += o.Item2.Length
        Next
        reply.Write(CByte(&HFF))
        For Each o As Tuple(Of Byte, Byte()) In options
            reply.Write(o.Item2)
        Next
        Send(reply)
    End Sub

    ''' <summary>LOGIN7: user, password (the protocol's nibble-swap and XOR with 0xA5 undone) and database; answers with the session's settings and LOGINACK, or with error 18456 / 4060.</summary>
    Private Function Login(message As Byte()) As Boolean
        Dim tdsVersion As UInteger = BitConverter.ToUInt32(message, 4)
        Dim requestedSize As Integer = BitConverter.ToInt32(message, 8)
        Dim user As String = LoginString(message, 40)
        Dim password As String = LoginPassword(message, 44)
        Dim databaseName As String = LoginString(message, 68)
        Dim reply As New TdsWriter()

        ' Credentials are checked only when a user was configured. With requiredUser Nothing, any
        ' name and password log in, including an empty name from a client that asked for
        ' integrated security. SQL Server checks every SQL login and answers an
        ' integrated-security login with an SSPI exchange, which this stub never starts.
        If requiredUser IsNot Nothing AndAlso (Not String.Equals(user, requiredUser, StringComparison.OrdinalIgnoreCase) OrElse password <> requiredPassword) Then
            reply.Message(True, 18456, 14, "Fehler bei der Anmeldung für den Benutzer '" & user & "'.", ServerName)
            reply.Done(TdsWriter.DoneError, 0, 0)
            Send(reply)
            Console.WriteLine("spid " & spid.ToString() & ": Anmeldung von " & user & " abgelehnt")
            Return False
        End If
        If databaseName = "" Then databaseName = "master"
        Dim folder As String = FindDatabase(databaseName)
        If folder Is Nothing Then
            reply.Message(True, 4060, 11, "Die von der Anmeldung angeforderte Datenbank """ & databaseName & """ kann nicht geöffnet werden. Fehler bei der Anmeldung.", ServerName)
            reply.Done(TdsWriter.DoneError, 0, 0)
            Send(reply)
            Console.WriteLine("spid " & spid.ToString() & ": Datenbank " & databaseName & " gibt es nicht")
            Return False
        End If
        database = New Database(folder)

        Dim version As UInteger = Math.Min(tdsVersion, &H74000004UI)
        Dim size As Integer = If(requestedSize >= 512 AndAlso requestedSize <= 32767, requestedSize, 4096)
        reply.EnvChange(1, database.Name, "master")
        reply.Message(False, 5701, 0, "Der Datenbankkontext wurde auf '" & database.Name & "' geändert.", ServerName)
        reply.EnvChangeCollation()
        reply.EnvChange(2, "us_english", "")
        reply.EnvChange(4, size.ToString(CultureInfo.InvariantCulture), packetSize.ToString(CultureInfo.InvariantCulture))
        reply.LoginAck(version, "Microsoft SQL Server")
        reply.Done(TdsWriter.DoneFinal, 0, 0)
        Send(reply)
        packetSize = size
        loggedIn = True
        Console.WriteLine("spid " & spid.ToString() & ": " & user & " angemeldet an " & database.Name)
        Return True
    End Function

    Private Function FindDatabase(name As String) As String
        If name.IndexOfAny(IO.Path.GetInvalidFileNameChars()) >= 0 OrElse name = "." OrElse name = ".." Then Return Nothing
        Return IO.Directory.GetDirectories(dataFolder).FirstOrDefault(Function(d) String.Equals(IO.Path.GetFileName(d), name, StringComparison.OrdinalIgnoreCase))
    End Function

    Private Shared Function LoginString(message As Byte(), at As Integer) As String
        Dim offset As Integer = BitConverter.ToUInt16(message, at)
        Dim length As Integer = BitConverter.ToUInt16(message, at + 2)
        Return Encoding.Unicode.GetString(message, offset, length * 2)
    End Function

    Private Shared Function LoginPassword(message As Byte(), at As Integer) As String
        Dim offset As Integer = BitConverter.ToUInt16(message, at)
        Dim length As Integer = BitConverter.ToUInt16(message, at + 2)
        Dim bytes(length * 2 - 1) As Byte
        For i As Integer = 0 To bytes.Length - 1
            Dim b As Integer = message(offset + i) Xor &HA5
            bytes(i) = CByte(((b << 4) And &HF0) Or ((b >> 4) And &HF))
        Next
        Return Encoding.Unicode.GetString(bytes)
    End Function

    ''' <summary>A SQL batch: the headers (transaction descriptor) are skipped, each statement answers with its result or its error.</summary>
    Private Sub Batch(message As Byte())
        Dim headers As Integer = BitConverter.ToInt32(message, 0)
        If headers < 4 OrElse headers > message.Length Then headers = 0
        Dim text As String = Encoding.Unicode.GetString(message, headers, message.Length - headers)
        Console.WriteLine("spid " & spid.ToString() & ": " & text)
        Dim reply As New TdsWriter()
        Try
            Dim statements As List(Of Query) = Query.Statements(text)
            If statements.Count = 0 Then reply.Done(TdsWriter.DoneFinal, 0, 0)
            For i As Integer = 0 To statements.Count - 1
                Dim more As UShort = If(i < statements.Count - 1, TdsWriter.DoneMore, TdsWriter.DoneFinal)
                Dim result As StatementResult = statements(i).Execute(database)
                If result.UseDatabase IsNot Nothing Then
                    Dim folder As String = FindDatabase(result.UseDatabase)
                    If folder Is Nothing Then Throw New SqlError(911, "Die Datenbank '" & result.UseDatabase & "' ist nicht vorhanden.")
                    Dim previous As String = database.Name
                    database = New Database(folder)
                    reply.EnvChange(1, database.Name, previous)
                    reply.Done(more, 0, 0)
                ElseIf result.Columns Is Nothing Then
                    reply.Done(more, result.Command, 0)
                Else
                    reply.ColumnMetadata(result.Columns)
                    For Each row As Object() In result.Rows
                        reply.Row(result.Columns, row)
                    Next
                    reply.Done(more Or TdsWriter.DoneCount, result.Command, result.Rows.Count)
                End If
            Next
        Catch ex As SqlError
            reply.Message(True, ex.Number, 16, ex.Message, ServerName)
            reply.Done(TdsWriter.DoneError, 0, 0)
        Catch ex As FormatException
            reply.Message(True, 245, 16, "Die Tabellendatei ist fehlerhaft: " & ex.Message, ServerName)
            reply.Done(TdsWriter.DoneError, 0, 0)
        Catch ex As Exception When TypeOf ex IsNot IOException AndAlso TypeOf ex IsNot SocketException
            Console.WriteLine("spid " & spid.ToString() & ": " & ex.ToString())
            reply = New TdsWriter()
            reply.Message(True, 50000, 16, "Interner Fehler: " & ex.Message, ServerName)
            reply.Done(TdsWriter.DoneError, 0, 0)
        End Try
        Send(reply)
    End Sub

End Class
