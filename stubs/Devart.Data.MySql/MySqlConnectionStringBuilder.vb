' Stand-in for Devart dotConnect for MySQL (not served by any registry): MySqlConnectionStringBuilder with Devart's keys, and their translation for MySqlConnector.
Imports System.Data.Common
Imports System.Globalization

Namespace Devart.Data.MySql

    ''' <summary>
    ''' Only Host, Port, Database and Pooling have typed properties here. Other keys, such as the
    ''' user and the password, can be reached only through the indexer. Devart's builder differs
    ''' here: it has typed properties such as UserId and Password.
    ''' </summary>
    Public Class MySqlConnectionStringBuilder
        Inherits DbConnectionStringBuilder

        Private Shared ReadOnly HostKeys As String() = {"Host", "Server", "Data Source"}
        Private Shared ReadOnly PortKeys As String() = {"Port"}
        Private Shared ReadOnly DatabaseKeys As String() = {"Database", "Initial Catalog"}
        Private Shared ReadOnly PoolingKeys As String() = {"Pooling"}

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property Host As String
            Get
                Return Read(HostKeys, "")
            End Get
            Set(value As String)
                Write(HostKeys, value)
            End Set
        End Property

        Public Property Port As Integer
            Get
                Return Convert.ToInt32(Read(PortKeys, "3306"), CultureInfo.InvariantCulture)
            End Get
            Set(value As Integer)
                Write(PortKeys, value.ToString(CultureInfo.InvariantCulture))
            End Set
        End Property

        Public Property Database As String
            Get
                Return Read(DatabaseKeys, "")
            End Get
            Set(value As String)
                Write(DatabaseKeys, value)
            End Set
        End Property

        Public Property Pooling As Boolean
            Get
                Return ParseBoolean(Read(PoolingKeys, "True"))
            End Get
            Set(value As Boolean)
                Write(PoolingKeys, If(value, "True", "False"))
            End Set
        End Property

        Private Function Read(keys As String(), fallback As String) As String
            For Each key In keys
                Dim value As Object = Nothing
                If TryGetValue(key, value) AndAlso value IsNot Nothing Then Return Convert.ToString(value, CultureInfo.InvariantCulture)
            Next
            Return fallback
        End Function

        Private Sub Write(keys As String(), value As String)
            For i = 1 To keys.Length - 1
                Remove(keys(i))
            Next
            Me(keys(0)) = value
        End Sub

        Private Shared Function ParseBoolean(value As String) As Boolean
            Select Case value.Trim().ToLowerInvariant()
                Case "true", "yes", "1" : Return True
                Case Else : Return False
            End Select
        End Function

        ' Devart's key names become MySqlConnector's; Unicode has no counterpart (MySqlConnector always
        ' speaks utf8mb4). Values are read as Devart reads them: TINYINT(1) as a number, zero dates as
        ' DateTime.MinValue, CHAR(36) as text; '@name' outside a parameter is a user variable; the
        ' connection's open transaction serves every command on it; no TLS unless the string asks for it.
        Friend Shared Function ToMySqlConnector(devartString As String) As String
            If String.IsNullOrWhiteSpace(devartString) Then Return ""
            Dim source As New DbConnectionStringBuilder()
            source.ConnectionString = devartString
            Dim target As New Global.MySqlConnector.MySqlConnectionStringBuilder()
            For Each key As String In source.Keys
                Dim value = Convert.ToString(source(key), CultureInfo.InvariantCulture)
                Select Case key.Trim().ToLowerInvariant()
                    Case "host", "server", "data source" : target.Server = value
                    Case "user id", "userid", "user", "uid", "user name", "username" : target.UserID = value
                    Case "password", "pwd" : target.Password = value
                    Case "database", "initial catalog" : target.Database = value
                    Case "port" : target.Port = Convert.ToUInt32(value, CultureInfo.InvariantCulture)
                    Case "unicode"
                    Case Else : target(key) = value
                End Select
            Next
            target.TreatTinyAsBoolean = False
            target.ConvertZeroDateTime = True
            target.GuidFormat = Global.MySqlConnector.MySqlGuidFormat.None
            target.AllowUserVariables = True
            target.IgnoreCommandTransaction = True
            If Not source.ContainsKey("SslMode") AndAlso Not source.ContainsKey("Ssl Mode") Then target.SslMode = Global.MySqlConnector.MySqlSslMode.None
            Return target.ConnectionString
        End Function
    End Class

End Namespace
