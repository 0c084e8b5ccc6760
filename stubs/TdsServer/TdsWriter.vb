' Stands in for SQL Server's side of the TDS token stream: LOGINACK, ENVCHANGE, INFO/ERROR, COLMETADATA, ROW and DONE, little-endian as the protocol has them.
Public Class TdsWriter

    Private ReadOnly buffer As New MemoryStream()
    ' Latin1_General_CI_AS (LCID 1033, code page 1252), the collation of the string columns and of the session.
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Shared ReadOnly Latin1 As Encoding = Encoding.GetEncoding(1252)
    Private Shared ReadOnly BaseDate As New Date(1900, 1, 1)

    Public Const DoneFinal As UShort = &H0
    Public Const DoneMore As UShort = &H1
    Public Const DoneError As UShort = &H2
    Public Const DoneCount As UShort = &H10
    Public Const DoneAttention As UShort = &H20

    Public Function ToArray() As Byte()
        Return buffer.ToArray()
    End Function

    Public Sub Write(value As Byte)
        buffer.WriteByte(value)
    End Sub

    Public Sub Write(bytes As Byte())
        buffer.Write(bytes, 0, bytes.Length)
    End Sub

    Public Sub WriteUInt16(value As Integer)
        Write(BitConverter.GetBytes(CUShort(value)))
    End Sub

    Public Sub WriteInt32(value As Integer)
        Write(BitConverter.GetBytes(value))
    End Sub

    Public Sub WriteInt64(value As Long)
        Write(BitConverter.GetBytes(value))
    End Sub

    ''' <summary>B_VARCHAR: length in characters as one byte, then UCS-2.</summary>
    Public Sub WriteBVarChar(text As String)
        Write(CByte(text.Length))
        Write(Encoding.Unicode.GetBytes(text))
    End Sub

    ''' <summary>US_VARCHAR: length in characters as two bytes, then UCS-2.</summary>
    Public Sub WriteUsVarChar(text As String)
        WriteUInt16(text.Length)
        Write(Encoding.Unicode.GetBytes(text))
    End Sub

    ''' <summary>A token whose body is given as bytes, preceded by its two-byte length.</summary>
    Private Sub WriteToken(token As Byte, body As TdsWriter)
        Dim bytes As Byte() = body.ToArray()
        Write(token)
        WriteUInt16(bytes.Length)
        Write(bytes)
    End Sub

    Public Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        Dim body As New TdsWriter()
        body.Write(type)
        body.WriteBVarChar(newValue)
        body.WriteBVarChar(oldValue)
        WriteToken(&HE3, body)
    End Sub

    Public Sub EnvChangeCollation()
        Dim body As New TdsWriter()
        body.Write(CByte(7))
        body.Write(CByte(Collation.Length))
        body.Write(Collation)
        body.Write(CByte(0))
        WriteToken(&HE3, body)
    End Sub

    Public Sub Message(isError As Boolean, number As Integer, severity As Byte, text As String, server As String)
        Dim body As New TdsWriter()
        body.WriteInt32(number)
        ' The state is always 1, the procedure name is empty and the line number below is always
        ' 1, whereas SQL Server sends the error's own state and the line of the batch it arose on.
        body.Write(CByte(1))
        body.Write(severity)
        body.WriteUsVarChar(text)
        body.WriteBVarChar(server)
        body.WriteBVarChar("")
        body.WriteInt32(1)
        WriteToken(If(isError, CByte(&HAA), CByte(&HAB)), body)
    End Sub

    Public Sub LoginAck(tdsVersion As UInteger, programName As String)
        Dim body As New TdsWriter()
        body.Write(CByte(1))
        ' The version is sent high byte first (0x74000004 for TDS 7.4).
        body.Write(New Byte() {CByte(tdsVersion >> 24), CByte((tdsVersion >> 16) And &HFF), CByte((tdsVersion >> 8) And &HFF), CByte(tdsVersion And &HFF)})
        body.WriteBVarChar(programName)
        body.Write(New Byte() {15, 0, &H7, &HD0})
        WriteToken(&HAD, body)
    End Sub

    Public Sub Done(status As UShort, command As Integer, rowCount As Long)
        Write(CByte(&HFD))
        WriteUInt16(status)
        WriteUInt16(command)
        WriteInt64(rowCount)
    End Sub

    Public Sub ColumnMetadata(columns As List(Of Column))
        Write(CByte(&H81))
        WriteUInt16(columns.Count)
        For Each column As Column In columns
            WriteInt32(0)
            Dim flags As Integer = If(column.Nullable, &H1, 0) Or If(column.Identity, &H10, &H4)
            WriteUInt16(flags)
            ' A column without NULLs goes out with the fixed-length type, as SQL Server sends it.
            Dim fixedCode As Byte = FixedType(column)
            If fixedCode <> 0 Then
                Write(fixedCode)
                WriteBVarChar(column.Name)
                Continue For
            End If
            Select Case column.TypeName
                Case "int", "bigint", "smallint", "tinyint"
                    Write(CByte(&H26)) : Write(CByte(IntegerSize(column)))
                Case "bit"
                    Write(CByte(&H68)) : Write(CByte(1))
                Case "decimal", "numeric"
                    Write(CByte(&H6A)) : Write(CByte(DecimalSize(column.Precision))) : Write(CByte(column.Precision)) : Write(CByte(column.Scale))
                Case "money"
                    Write(CByte(&H6E)) : Write(CByte(8))
                Case "float"
                    Write(CByte(&H6D)) : Write(CByte(8))
                Case "real"
                    Write(CByte(&H6D)) : Write(CByte(4))
                Case "datetime"
                    Write(CByte(&H6F)) : Write(CByte(8))
                Case "date"
                    Write(CByte(&H28))
                Case "uniqueidentifier"
                    Write(CByte(&H24)) : Write(CByte(16))
                Case "nvarchar"
                    ' Values longer than 4000 characters would need the partly length-prefixed form; a max column is sent as nvarchar(4000).
                    Write(CByte(&HE7)) : WriteUInt16(If(column.Length < 0 OrElse column.Length > 4000, 8000, column.Length * 2)) : Write(Collation)
                Case "nchar"
                    Write(CByte(&HEF)) : WriteUInt16(column.Length * 2) : Write(Collation)
                Case "varchar"
                    ' A varchar(max) column, like an nvarchar(max) one, is described as a plain
                    ' 8000-byte column, whereas SQL Server marks max columns with the length
                    ' 0xFFFF and sends their values in chunks.
                    Write(CByte(&HA7)) : WriteUInt16(If(column.Length < 0 OrElse column.Length > 8000, 8000, column.Length)) : Write(Collation)
            End Select
            WriteBVarChar(column.Name)
        Next
    End Sub

    Public Sub Row(columns As List(Of Column), values As Object())
        Write(CByte(&HD1))
        For i As Integer = 0 To columns.Count - 1
            Dim column As Column = columns(i)
            Dim value As Object = values(i)
            Dim fixedLength As Boolean = FixedType(column) <> 0
            If value Is Nothing Then
                If fixedLength Then Throw New InvalidOperationException("NULL in der Spalte " & column.Name & ", die keine NULL-Werte hat.")
                ' The string types mark NULL with 0xFFFF, the others with the length 0.
                If column.TypeName = "nvarchar" OrElse column.TypeName = "nchar" OrElse column.TypeName = "varchar" Then WriteUInt16(&HFFFF) Else Write(CByte(0))
                Continue For
            End If
            Select Case column.TypeName
                Case "nvarchar", "nchar", "varchar"
                    Dim text As String = CStr(value)
                    If column.TypeName = "nchar" Then text = text.PadRight(column.Length)
                    Dim bytes As Byte() = If(column.TypeName = "varchar", Latin1.GetBytes(text), Encoding.Unicode.GetBytes(text))
                    WriteUInt16(bytes.Length)
                    Write(bytes)
                Case "date"
                    Dim days As Integer = CInt((CDate(value).Date - Date.MinValue).TotalDays)
                    Write(CByte(3)) : Write(New Byte() {CByte(days And &HFF), CByte((days >> 8) And &HFF), CByte((days >> 16) And &HFF)})
                Case "decimal", "numeric"
                    WriteDecimal(CDec(value), column)
                Case "uniqueidentifier"
                    Write(CByte(16)) : Write(CType(value, Guid).ToByteArray())
                Case Else
                    ' The fixed-length types carry no length byte before the value.
                    Dim bytes As Byte()
                    Select Case column.TypeName
                        Case "bit"
                            bytes = New Byte() {If(CBool(value), CByte(1), CByte(0))}
                        Case "money"
                            Dim units As Long = CLng(Math.Round(CDec(value) * 10000D, MidpointRounding.AwayFromZero))
                            bytes = BitConverter.GetBytes(CInt(units >> 32)).Concat(BitConverter.GetBytes(CUInt(units And &HFFFFFFFFL))).ToArray()
                        Case "float"
                            bytes = BitConverter.GetBytes(CDbl(value))
                        Case "real"
                            bytes = BitConverter.GetBytes(CSng(value))
                        Case "datetime"
                            Dim moment As Date = CDate(value)
                            Dim days As Integer = CInt(Math.Floor((moment.Date - BaseDate).TotalDays))
                            Dim ticks As Long = CLng(Math.Round((moment - moment.Date).TotalMilliseconds * 0.3))
                            bytes = BitConverter.GetBytes(days).Concat(BitConverter.GetBytes(CInt(ticks))).ToArray()
                        Case Else
                            bytes = BitConverter.GetBytes(System.Convert.ToInt64(value)).Take(IntegerSize(column)).ToArray()
                    End Select
                    If Not fixedLength Then Write(CByte(bytes.Length))
                    Write(bytes)
            End Select
        Next
    End Sub

    ''' <summary>The fixed-length type code for a column without NULLs, or 0 where only the variable form exists.</summary>
    Private Shared Function FixedType(column As Column) As Byte
        If column.Nullable Then Return 0
        Select Case column.TypeName
            Case "tinyint" : Return &H30
            Case "bit" : Return &H32
            Case "smallint" : Return &H34
            Case "int" : Return &H38
            Case "bigint" : Return &H7F
            Case "float" : Return &H3E
            Case "real" : Return &H3B
            Case "money" : Return &H3C
            Case "datetime" : Return &H3D
            Case Else : Return 0
        End Select
    End Function

    ''' <summary>DECIMALN: length, sign (1 positive), then the unscaled value little-endian in the rest of the length.</summary>
    Private Sub WriteDecimal(value As Decimal, column As Column)
        Dim size As Integer = DecimalSize(column.Precision)
        Dim scaled As Decimal = Math.Round(value, column.Scale, MidpointRounding.AwayFromZero)
        Dim unscaled As Numerics.BigInteger = Numerics.BigInteger.Parse(Math.Abs(scaled).ToString("F" & column.Scale.ToString(), CultureInfo.InvariantCulture).Replace(".", ""), CultureInfo.InvariantCulture)
        Dim bytes As Byte() = unscaled.ToByteArray()
        Dim data(size - 2) As Byte
        Array.Copy(bytes, data, Math.Min(bytes.Length, data.Length))
        Write(CByte(size))
        Write(If(scaled < 0D, CByte(0), CByte(1)))
        Write(data)
    End Sub

    Private Shared Function IntegerSize(column As Column) As Integer
        Select Case column.TypeName
            Case "bigint" : Return 8
            Case "smallint" : Return 2
            Case "tinyint" : Return 1
            Case Else : Return 4
        End Select
    End Function

    Private Shared Function DecimalSize(precision As Integer) As Integer
        If precision <= 9 Then Return 5
        If precision <= 19 Then Return 9
        If precision <= 28 Then Return 13
        Return 17
    End Function

End Class
