' Stand-in for Devart dotConnect for MySQL (not served by any registry): MySqlException, carrying the server's error number and message from MySqlConnector.
Imports System.Data.Common

Namespace Devart.Data.MySql

    Public Class MySqlException
        Inherits DbException

        Private ReadOnly _number As Integer

        Friend Sub New(inner As Global.MySqlConnector.MySqlException)
            MyBase.New(inner.Message, inner)
            _number = inner.Number
        End Sub

        ' The server's error number (e.g. 1146 for a missing table), as the program shows it.
        Public Overrides ReadOnly Property ErrorCode As Integer
            Get
                Return _number
            End Get
        End Property
    End Class

End Namespace
