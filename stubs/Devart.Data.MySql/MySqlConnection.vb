' Stand-in for Devart dotConnect for MySQL (not served by any registry): MySqlConnection, handed on to MySqlConnector's connection.
Imports System.Data
Imports System.Data.Common

Namespace Devart.Data.MySql

    Public Class MySqlConnection
        Inherits DbConnection

        Private ReadOnly _inner As New Global.MySqlConnector.MySqlConnection()
        Private _connectionString As String = ""

        Public Sub New()
            AddHandler _inner.StateChange, AddressOf InnerStateChange
        End Sub

        Public Sub New(connectionString As String)
            Me.New()
            Me.ConnectionString = connectionString
        End Sub

        Friend ReadOnly Property Inner As Global.MySqlConnector.MySqlConnection
            Get
                Return _inner
            End Get
        End Property

        ' Keeps the Devart string the program gave, and hands MySqlConnector its translation.
        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                _inner.ConnectionString = MySqlConnectionStringBuilder.ToMySqlConnector(value)
                _connectionString = If(value, "")
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return _inner.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return _inner.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return _inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return _inner.State
            End Get
        End Property

        Public Overrides Sub Open()
            Try
                _inner.Open()
            Catch ex As Global.MySqlConnector.MySqlException
                Throw New MySqlException(ex)
            End Try
        End Sub

        Public Overrides Sub Close()
            _inner.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Try
                _inner.ChangeDatabase(databaseName)
            Catch ex As Global.MySqlConnector.MySqlException
                Throw New MySqlException(ex)
            End Try
        End Sub

        Public Shadows Function CreateCommand() As MySqlCommand
            Return New MySqlCommand() With {.Connection = Me}
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Public Shadows Function BeginTransaction() As MySqlTransaction
            Return BeginTransaction(IsolationLevel.Unspecified)
        End Function

        Public Shadows Function BeginTransaction(isolationLevel As IsolationLevel) As MySqlTransaction
            Try
                Return New MySqlTransaction(Me, _inner.BeginTransaction(isolationLevel))
            Catch ex As Global.MySqlConnector.MySqlException
                Throw New MySqlException(ex)
            End Try
        End Function

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return BeginTransaction(isolationLevel)
        End Function

        Private Sub InnerStateChange(sender As Object, e As StateChangeEventArgs)
            OnStateChange(e)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
