' Stand-in for Devart dotConnect for MySQL (not served by any registry): MySqlTransaction, handed on to MySqlConnector's transaction.
Imports System.Data
Imports System.Data.Common

Namespace Devart.Data.MySql

    Public Class MySqlTransaction
        Inherits DbTransaction

        Private ReadOnly _connection As MySqlConnection
        Private ReadOnly _inner As Global.MySqlConnector.MySqlTransaction

        Friend Sub New(connection As MySqlConnection, inner As Global.MySqlConnector.MySqlTransaction)
            _connection = connection
            _inner = inner
        End Sub

        Friend ReadOnly Property Inner As Global.MySqlConnector.MySqlTransaction
            Get
                Return _inner
            End Get
        End Property

        Public Shadows ReadOnly Property Connection As MySqlConnection
            Get
                Return _connection
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return _inner.IsolationLevel
            End Get
        End Property

        Public Overrides Sub Commit()
            Try
                _inner.Commit()
            Catch ex As Global.MySqlConnector.MySqlException
                Throw New MySqlException(ex)
            End Try
        End Sub

        Public Overrides Sub Rollback()
            Try
                _inner.Rollback()
            Catch ex As Global.MySqlConnector.MySqlException
                Throw New MySqlException(ex)
            End Try
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
