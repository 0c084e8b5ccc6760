' Stand-in for Devart dotConnect for MySQL (not served by any registry): MySqlDataReader over MySqlConnector's reader, giving BIT(1) as Boolean as Devart does.
Imports System.Data
Imports System.Data.Common

Namespace Devart.Data.MySql

    Public Class MySqlDataReader
        Inherits DbDataReader

        Private ReadOnly _inner As Global.MySqlConnector.MySqlDataReader
        Private ReadOnly _command As Global.MySqlConnector.MySqlCommand
        Private _bitAsBoolean As Boolean()

        Friend Sub New(inner As Global.MySqlConnector.MySqlDataReader, command As Global.MySqlConnector.MySqlCommand)
            _inner = inner
            _command = command
        End Sub

        ' Which columns of the current result are BIT(1); Devart reads those as Boolean.
        Private ReadOnly Property BitAsBoolean As Boolean()
            Get
                If _bitAsBoolean Is Nothing Then
                    Dim flags(Math.Max(_inner.FieldCount, 0) - 1) As Boolean
                    For i = 0 To flags.Length - 1
                        If String.Equals(_inner.GetDataTypeName(i), "BIT", StringComparison.OrdinalIgnoreCase) Then
                            Dim schema = _inner.GetSchemaTable()
                            For Each row As DataRow In schema.Rows
                                Dim ordinal = Convert.ToInt32(row("ColumnOrdinal"))
                                flags(ordinal) = String.Equals(_inner.GetDataTypeName(ordinal), "BIT", StringComparison.OrdinalIgnoreCase) AndAlso Convert.ToInt32(row("ColumnSize")) = 1
                            Next
                            Exit For
                        End If
                    Next
                    _bitAsBoolean = flags
                End If
                Return _bitAsBoolean
            End Get
        End Property

        Private Function Patch(ordinal As Integer, value As Object) As Object
            If BitAsBoolean(ordinal) AndAlso Not TypeOf value Is DBNull AndAlso value IsNot Nothing Then Return Convert.ToUInt64(value) <> 0UL
            ' Devart reads TINYINT as Int16.
            If TypeOf value Is SByte Then Return CShort(DirectCast(value, SByte))
            Return value
        End Function

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return _inner.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _inner.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _inner.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _inner.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _inner.RecordsAffected
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Try
                Return _inner.Read()
            Catch ex As Global.MySqlConnector.MySqlException
                Throw New MySqlException(ex)
            End Try
        End Function

        Public Overrides Function NextResult() As Boolean
            _bitAsBoolean = Nothing
            Try
                Return _inner.NextResult()
            Catch ex As Global.MySqlConnector.MySqlException
                Throw New MySqlException(ex)
            End Try
        End Function

        Public Overrides Sub Close()
            Try
                _inner.Close()
            Catch ex As Global.MySqlConnector.MySqlException
                Throw New MySqlException(ex)
            Finally
                _command.Dispose()
            End Try
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Function GetSchemaTable() As DataTable
            Dim schema = _inner.GetSchemaTable()
            If schema Is Nothing Then Return schema
            schema = schema.Copy()
            For Each row As DataRow In schema.Rows
                If BitAsBoolean(Convert.ToInt32(row("ColumnOrdinal"))) Then row("DataType") = GetType(Boolean)
                If row("DataType") Is GetType(SByte) Then row("DataType") = GetType(Short)
            Next
            Return schema
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Return Patch(ordinal, _inner.GetValue(ordinal))
        End Function

        Public Overrides Function GetValues(values As Object()) As Integer
            Dim count = _inner.GetValues(values)
            For i = 0 To count - 1
                values(i) = Patch(i, values(i))
            Next
            Return count
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            If BitAsBoolean(ordinal) Then Return GetType(Boolean)
            If _inner.GetFieldType(ordinal) Is GetType(SByte) Then Return GetType(Short)
            Return _inner.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return _inner.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return _inner.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Return _inner.GetOrdinal(name)
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return _inner.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            If BitAsBoolean(ordinal) Then Return CBool(GetValue(ordinal))
            Return _inner.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return _inner.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer As Byte(), bufferOffset As Integer, length As Integer) As Long
            Return _inner.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return _inner.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer As Char(), bufferOffset As Integer, length As Integer) As Long
            Return _inner.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return _inner.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return _inner.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return _inner.GetDouble(ordinal)
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return _inner.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return _inner.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return _inner.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return _inner.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return _inner.GetInt64(ordinal)
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return _inner.GetString(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
    End Class

End Namespace
