' Stands in for a SQL Server instance for the database migration: a TDS listener on 127.0.0.1 that serves the tables under a data folder (one folder per database).
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Module Program

    Public Function Main(args As String()) As Integer
        Dim port As Integer = 1433
        Dim dataFolder As String = Nothing
        Dim user As String = Nothing
        Dim password As String = Nothing
        For i As Integer = 0 To args.Length - 2
            Select Case args(i)
                Case "--port" : port = Integer.Parse(args(i + 1), CultureInfo.InvariantCulture)
                Case "--data" : dataFolder = args(i + 1)
                Case "--user" : user = args(i + 1)
                Case "--password" : password = args(i + 1)
            End Select
        Next
        If dataFolder Is Nothing OrElse Not Directory.Exists(dataFolder) Then
            Console.Error.WriteLine("Aufruf: TdsServer.exe --data <Ordner mit einem Unterordner je Datenbank> [--port 1433] [--user <Name> --password <Kennwort>]")
            Return 2
        End If
        If user IsNot Nothing AndAlso password Is Nothing Then password = ""

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("TDS server on 127.0.0.1:" & port.ToString() & ", data " & Path.GetFullPath(dataFolder))
        Dim spid As Integer = 50
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            client.NoDelay = True
            spid += 1
            Dim session As New Connection(client, dataFolder, user, password, spid)
            Dim worker As New Thread(AddressOf session.Run) With {.IsBackground = True}
            worker.Start()
        Loop
    End Function

End Module
