' Stand-in for Devart dotConnect for MySQL (not served by any registry): MySqlCommand, run through a MySqlConnector command built for each execution.
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Common
Imports System.Text

Namespace Devart.Data.MySql

    Public Class MySqlCommand
        Inherits Global.Devart.Common.DbCommandBase

        Private _commandText As String = ""
        Private _commandTimeout As Integer = 30
        Private _commandType As CommandType = CommandType.Text
        Private _connection As MySqlConnection
        Private _transaction As MySqlTransaction
        Private ReadOnly _parameters As New MySqlParameterCollection()
        Private _updatedRowSource As UpdateRowSource = UpdateRowSource.Both
        Private _designTimeVisible As Boolean = True
        Private _running As Global.MySqlConnector.MySqlCommand

        Public Sub New()
        End Sub

        Public Sub New(commandText As String, connection As MySqlConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _commandText
            End Get
            Set(value As String)
                _commandText = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return _commandTimeout
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentException("CommandTimeout must not be negative.")
                _commandTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return _commandType
            End Get
            Set(value As CommandType)
                _commandType = value
            End Set
        End Property

        Public Shadows Property Connection As MySqlConnection
            Get
                Return _connection
            End Get
            Set(value As MySqlConnection)
                _connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(value As DbConnection)
                _connection = DirectCast(value, MySqlConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As MySqlParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Public Shadows Property Transaction As MySqlTransaction
            Get
                Return _transaction
            End Get
            Set(value As MySqlTransaction)
                _transaction = value
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return _transaction
            End Get
            Set(value As DbTransaction)
                _transaction = DirectCast(value, MySqlTransaction)
            End Set
        End Property

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return _updatedRowSource
            End Get
            Set(value As UpdateRowSource)
                _updatedRowSource = value
            End Set
        End Property

        <Browsable(False)>
        Public Overrides Property DesignTimeVisible As Boolean
            Get
                Return _designTimeVisible
            End Get
            Set(value As Boolean)
                _designTimeVisible = value
            End Set
        End Property

        Public Shadows Function CreateParameter() As MySqlParameter
            Return New MySqlParameter()
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return CreateParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using inner = BuildInner()
                Try
                    _running = inner
                    Dim affected = inner.ExecuteNonQuery()
                    CopyBack(inner)
                    Return affected
                Catch ex As Global.MySqlConnector.MySqlException
                    Throw New MySqlException(ex)
                Finally
                    _running = Nothing
                End Try
            End Using
        End Function

        ' Read through this stand-in's reader, so the value has the type a reader of this stand-in
        ' gives (BIT(1) as Boolean).
        Public Overrides Function ExecuteScalar() As Object
            Using reader = ExecuteReader()
                If reader.FieldCount > 0 AndAlso reader.Read() Then Return reader.GetValue(0)
                Return Nothing
            End Using
        End Function

        Public Shadows Function ExecuteReader() As MySqlDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        ''' <summary>
        ''' Output parameters get their values back only through ExecuteNonQuery, which calls
        ''' CopyBack. After ExecuteReader or ExecuteScalar they keep the values they had before.
        ''' Devart's command differs here: it fills output parameters once the reader is closed.
        ''' </summary>
        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As MySqlDataReader
            Dim inner = BuildInner()
            Try
                Return New MySqlDataReader(inner.ExecuteReader(behavior), inner)
            Catch ex As Global.MySqlConnector.MySqlException
                inner.Dispose()
                Throw New MySqlException(ex)
            Catch
                inner.Dispose()
                Throw
            End Try
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        ' The statement is prepared anew for each execution; nothing is kept between calls.
        Public Overrides Sub Prepare()
            If _connection Is Nothing OrElse _connection.State <> ConnectionState.Open Then Throw New InvalidOperationException("Prepare needs an open connection.")
        End Sub

        Public Overrides Sub Cancel()
            ' _running is set only inside ExecuteNonQuery. So Cancel does nothing while a reader
            ' from ExecuteReader or ExecuteScalar is open. Devart's command differs here: its
            ' Cancel applies to a running reader query as well.
            Dim running = _running
            If running IsNot Nothing Then running.Cancel()
        End Sub

        Private Function BuildInner() As Global.MySqlConnector.MySqlCommand
            If _connection Is Nothing Then Throw New InvalidOperationException("The command has no connection.")
            Dim names As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each p In _parameters.Items
                names.Add(p.BareName)
            Next
            Dim inner As New Global.MySqlConnector.MySqlCommand(TranslateParameters(_commandText, names), _connection.Inner)
            inner.CommandType = _commandType
            inner.CommandTimeout = _commandTimeout
            If _transaction IsNot Nothing Then inner.Transaction = _transaction.Inner
            For Each p In _parameters.Items
                inner.Parameters.Add(p.ToInner())
            Next
            Return inner
        End Function

        Private Sub CopyBack(inner As Global.MySqlConnector.MySqlCommand)
            For i = 0 To _parameters.Count - 1
                _parameters(i).CopyBack(inner.Parameters(i))
            Next
        End Sub

        ' Devart names parameters ':name' in the SQL (the typed TableAdapters and several forms do);
        ' MySqlConnector knows '@name'. Only names of this command's parameters are rewritten, and
        ' nothing inside quotes, backticks or comments.
        Friend Shared Function TranslateParameters(sql As String, names As HashSet(Of String)) As String
            If names.Count = 0 OrElse sql.IndexOf(":"c) < 0 Then Return sql
            Dim result As New StringBuilder(sql.Length)
            Dim i = 0
            While i < sql.Length
                Dim c = sql(i)
                Dim skipTo = -1
                If c = "'"c OrElse c = """"c OrElse c = "`"c Then
                    Dim j = i + 1
                    While j < sql.Length
                        If sql(j) = "\"c AndAlso c <> "`"c Then
                            j += 2
                        ElseIf sql(j) = c AndAlso j + 1 < sql.Length AndAlso sql(j + 1) = c Then
                            j += 2
                        ElseIf sql(j) = c Then
                            Exit While
                        Else
                            j += 1
                        End If
                    End While
                    skipTo = j + 1
                ElseIf c = "#"c OrElse (c = "-"c AndAlso i + 2 < sql.Length AndAlso sql(i + 1) = "-"c AndAlso Char.IsWhiteSpace(sql(i + 2))) Then
                    Dim j = sql.IndexOf(ControlChars.Lf, i)
                    skipTo = If(j < 0, sql.Length, j + 1)
                ElseIf c = "/"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "*"c Then
                    Dim j = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                    skipTo = If(j < 0, sql.Length, j + 2)
                ElseIf c = ":"c AndAlso i + 1 < sql.Length AndAlso IsNameStart(sql(i + 1)) AndAlso (i = 0 OrElse Not IsNamePart(sql(i - 1))) Then
                    Dim j = i + 1
                    While j < sql.Length AndAlso IsNamePart(sql(j))
                        j += 1
                    End While
                    Dim name = sql.Substring(i + 1, j - i - 1)
                    result.Append(If(names.Contains(name), "@", ":")).Append(name)
                    i = j
                    Continue While
                End If
                If skipTo >= 0 Then
                    skipTo = Math.Min(skipTo, sql.Length)
                    result.Append(sql, i, skipTo - i)
                    i = skipTo
                Else
                    result.Append(c)
                    i += 1
                End If
            End While
            Return result.ToString()
        End Function

        Private Shared Function IsNameStart(c As Char) As Boolean
            Return Char.IsLetter(c) OrElse c = "_"c
        End Function

        Private Shared Function IsNamePart(c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "$"c
        End Function
    End Class

End Namespace
