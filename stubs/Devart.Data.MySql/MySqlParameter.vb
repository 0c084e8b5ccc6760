' Stand-in for Devart dotConnect for MySQL (not served by any registry): MySqlType, MySqlParameter and MySqlParameterCollection, handed on to MySqlConnector's parameters.
Imports System.Data
Imports System.Data.Common

Namespace Devart.Data.MySql

    Public Enum MySqlType
        BigInt = 1
        Bit = 2
        Blob = 3
        [Char] = 4
        DateTime = 5
        [Decimal] = 6
        [Double] = 7
        Float = 8
        Int = 9
        NVarChar = 10
        SmallInt = 11
        Text = 12
        TinyInt = 13
        VarChar = 14
    End Enum

    Public Class MySqlParameter
        Inherits Global.Devart.Common.DbParameterBase

        Private _name As String = ""
        Private _value As Object
        Private _mySqlType As MySqlType = MySqlType.VarChar
        Private _dbType As DbType = DbType.String
        Private _typeSet As Boolean
        Private _direction As ParameterDirection = ParameterDirection.Input
        Private _isNullable As Boolean
        Private _size As Integer
        Private _precision As Byte
        Private _scale As Byte
        Private _sourceColumn As String = ""
        Private _sourceColumnNullMapping As Boolean
        Private _sourceVersion As DataRowVersion = DataRowVersion.Current

        Public Sub New()
        End Sub

        Public Sub New(parameterName As String, value As Object)
            Me.ParameterName = parameterName
            Me.Value = value
        End Sub

        Public Sub New(parameterName As String, type As MySqlType)
            Me.ParameterName = parameterName
            Me.MySqlType = type
        End Sub

        Public Overrides Property ParameterName As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = If(value, "")
            End Set
        End Property

        Public Overrides Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
                If Not _typeSet AndAlso value IsNot Nothing AndAlso Not TypeOf value Is DBNull Then
                    SetDbType(InferDbType(value))
                End If
            End Set
        End Property

        Public Property MySqlType As MySqlType
            Get
                Return _mySqlType
            End Get
            Set(value As MySqlType)
                _mySqlType = value
                _dbType = ToDbType(value)
                _typeSet = True
            End Set
        End Property

        Public Overrides Property DbType As DbType
            Get
                Return _dbType
            End Get
            Set(value As DbType)
                SetDbType(value)
                _typeSet = True
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            _typeSet = False
            SetDbType(If(_value Is Nothing OrElse TypeOf _value Is DBNull, DbType.String, InferDbType(_value)))
        End Sub

        Public Overrides Property Direction As ParameterDirection
            Get
                Return _direction
            End Get
            Set(value As ParameterDirection)
                _direction = value
            End Set
        End Property

        Public Overrides Property IsNullable As Boolean
            Get
                Return _isNullable
            End Get
            Set(value As Boolean)
                _isNullable = value
            End Set
        End Property

        Public Overrides Property Size As Integer
            Get
                Return _size
            End Get
            Set(value As Integer)
                _size = value
            End Set
        End Property

        Public Overrides Property Precision As Byte
            Get
                Return _precision
            End Get
            Set(value As Byte)
                _precision = value
            End Set
        End Property

        Public Overrides Property Scale As Byte
            Get
                Return _scale
            End Get
            Set(value As Byte)
                _scale = value
            End Set
        End Property

        Public Overrides Property SourceColumn As String
            Get
                Return _sourceColumn
            End Get
            Set(value As String)
                _sourceColumn = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping As Boolean
            Get
                Return _sourceColumnNullMapping
            End Get
            Set(value As Boolean)
                _sourceColumnNullMapping = value
            End Set
        End Property

        Public Overrides Property SourceVersion As DataRowVersion
            Get
                Return _sourceVersion
            End Get
            Set(value As DataRowVersion)
                _sourceVersion = value
            End Set
        End Property

        ' The name without the ':' or '@' a caller may have written in front of it.
        Friend ReadOnly Property BareName As String
            Get
                Return StripPrefix(_name)
            End Get
        End Property

        Friend Shared Function StripPrefix(name As String) As String
            If name Is Nothing Then Return ""
            If name.Length > 0 AndAlso (name(0) = ":"c OrElse name(0) = "@"c OrElse name(0) = "?"c) Then Return name.Substring(1)
            Return name
        End Function

        ' MySqlConnector writes each value after its .NET type, as Devart does; the direction and
        ' size go along, the Devart type stays on this side. A Single goes as the Double it equals,
        ' so "FLOAT column = value" (the TableAdapters' WHERE clauses) finds the row it was read from.
        Friend Function ToInner() As Global.MySqlConnector.MySqlParameter
            Dim inner As New Global.MySqlConnector.MySqlParameter()
            inner.ParameterName = "@" & BareName
            inner.Direction = _direction
            If _size > 0 Then inner.Size = _size
            If TypeOf _value Is Single Then
                inner.Value = CDbl(DirectCast(_value, Single))
            Else
                inner.Value = If(_value, DBNull.Value)
            End If
            Return inner
        End Function

        Friend Sub CopyBack(inner As Global.MySqlConnector.MySqlParameter)
            If _direction <> ParameterDirection.Input Then _value = inner.Value
        End Sub

        Private Sub SetDbType(value As DbType)
            _dbType = value
            _mySqlType = ToMySqlType(value)
        End Sub

        Private Shared Function InferDbType(value As Object) As DbType
            Select Case Type.GetTypeCode(value.GetType())
                Case TypeCode.Boolean : Return DbType.Boolean
                Case TypeCode.SByte : Return DbType.SByte
                Case TypeCode.Byte : Return DbType.Byte
                Case TypeCode.Int16, TypeCode.UInt16 : Return DbType.Int16
                Case TypeCode.Int32, TypeCode.UInt32 : Return DbType.Int32
                Case TypeCode.Int64, TypeCode.UInt64 : Return DbType.Int64
                Case TypeCode.Single : Return DbType.Single
                Case TypeCode.Double : Return DbType.Double
                Case TypeCode.Decimal : Return DbType.Decimal
                Case TypeCode.DateTime : Return DbType.DateTime
            End Select
            If TypeOf value Is Byte() Then Return DbType.Binary
            Return DbType.String
        End Function

        Private Shared Function ToDbType(type As MySqlType) As DbType
            Select Case type
                Case MySqlType.BigInt, MySqlType.Bit : Return DbType.Int64
                Case MySqlType.Int : Return DbType.Int32
                Case MySqlType.SmallInt : Return DbType.Int16
                Case MySqlType.TinyInt : Return DbType.SByte
                Case MySqlType.Decimal : Return DbType.Decimal
                Case MySqlType.Double : Return DbType.Double
                Case MySqlType.Float : Return DbType.Single
                Case MySqlType.DateTime : Return DbType.DateTime
                Case MySqlType.Blob : Return DbType.Binary
                Case MySqlType.Char : Return DbType.StringFixedLength
                Case Else : Return DbType.String
            End Select
        End Function

        Private Shared Function ToMySqlType(type As DbType) As MySqlType
            Select Case type
                Case DbType.Int64, DbType.UInt64 : Return MySqlType.BigInt
                Case DbType.Int32, DbType.UInt32 : Return MySqlType.Int
                Case DbType.Int16, DbType.UInt16 : Return MySqlType.SmallInt
                Case DbType.SByte, DbType.Byte : Return MySqlType.TinyInt
                Case DbType.Boolean : Return MySqlType.Bit
                Case DbType.Decimal, DbType.Currency, DbType.VarNumeric : Return MySqlType.Decimal
                Case DbType.Double : Return MySqlType.Double
                Case DbType.Single : Return MySqlType.Float
                Case DbType.Date, DbType.DateTime, DbType.DateTime2, DbType.DateTimeOffset, DbType.Time : Return MySqlType.DateTime
                Case DbType.Binary : Return MySqlType.Blob
                Case DbType.StringFixedLength, DbType.AnsiStringFixedLength : Return MySqlType.Char
                Case Else : Return MySqlType.VarChar
            End Select
        End Function
    End Class

    Public NotInheritable Class MySqlParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _items As New List(Of MySqlParameter)
        Private ReadOnly _sync As New Object

        Friend ReadOnly Property Items As List(Of MySqlParameter)
            Get
                Return _items
            End Get
        End Property

        Default Public Shadows Property Item(index As Integer) As MySqlParameter
            Get
                Return _items(index)
            End Get
            Set(value As MySqlParameter)
                _items(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(parameterName As String) As MySqlParameter
            Get
                Return _items(IndexOrThrow(parameterName))
            End Get
            Set(value As MySqlParameter)
                _items(IndexOrThrow(parameterName)) = value
            End Set
        End Property

        Public Overloads Function Add(parameter As MySqlParameter) As MySqlParameter
            If parameter Is Nothing Then Throw New ArgumentNullException(NameOf(parameter))
            _items.Add(parameter)
            Return parameter
        End Function

        Public Overloads Function Add(parameterName As String, type As MySqlType) As MySqlParameter
            Return Add(New MySqlParameter(parameterName, type))
        End Function

        Public Overloads Overrides Function Add(value As Object) As Integer
            Add(DirectCast(value, MySqlParameter))
            Return _items.Count - 1
        End Function

        Public Function AddWithValue(parameterName As String, value As Object) As MySqlParameter
            Return Add(New MySqlParameter(parameterName, value))
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each value As Object In values
                Add(value)
            Next
        End Sub

        Public Overrides Sub Clear()
            _items.Clear()
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Overloads Overrides Function Contains(value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overloads Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            DirectCast(_items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _items.GetEnumerator()
        End Function

        Public Overloads Overrides Function IndexOf(value As Object) As Integer
            Return _items.IndexOf(TryCast(value, MySqlParameter))
        End Function

        Public Overloads Overrides Function IndexOf(parameterName As String) As Integer
            Dim bare = MySqlParameter.StripPrefix(parameterName)
            For i = 0 To _items.Count - 1
                If String.Equals(_items(i).BareName, bare, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            _items.Insert(index, DirectCast(value, MySqlParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            _items.Remove(DirectCast(value, MySqlParameter))
        End Sub

        Public Overloads Overrides Sub RemoveAt(index As Integer)
            _items.RemoveAt(index)
        End Sub

        Public Overloads Overrides Sub RemoveAt(parameterName As String)
            _items.RemoveAt(IndexOrThrow(parameterName))
        End Sub

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _sync
            End Get
        End Property

        Protected Overloads Overrides Function GetParameter(index As Integer) As DbParameter
            Return _items(index)
        End Function

        Protected Overloads Overrides Function GetParameter(parameterName As String) As DbParameter
            Return _items(IndexOrThrow(parameterName))
        End Function

        Protected Overloads Overrides Sub SetParameter(index As Integer, value As DbParameter)
            _items(index) = DirectCast(value, MySqlParameter)
        End Sub

        Protected Overloads Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            _items(IndexOrThrow(parameterName)) = DirectCast(value, MySqlParameter)
        End Sub

        Private Function IndexOrThrow(parameterName As String) As Integer
            Dim i = IndexOf(parameterName)
            If i < 0 Then Throw New IndexOutOfRangeException("Parameter '" & parameterName & "' not found in the collection.")
            Return i
        End Function
    End Class

End Namespace
