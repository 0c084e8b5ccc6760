' Stand-in for Devart dotConnect for MySQL (not served by any registry): MySqlCommandBuilder, making the adapter's INSERT, UPDATE and DELETE from the SELECT's schema.
Imports System.Data
Imports System.Data.Common
Imports System.Globalization

Namespace Devart.Data.MySql

    Public NotInheritable Class MySqlCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New()
            QuotePrefix = "`"
            QuoteSuffix = "`"
        End Sub

        Public Sub New(adapter As MySqlDataAdapter)
            Me.New()
            DataAdapter = adapter
        End Sub

        Public Shadows Property DataAdapter As MySqlDataAdapter
            Get
                Return DirectCast(MyBase.DataAdapter, MySqlDataAdapter)
            End Get
            Set(value As MySqlDataAdapter)
                MyBase.DataAdapter = value
            End Set
        End Property

        Friend Sub BuildFor(e As RowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub

        ' Rows are found by their key where the table has one (as the program's own saves do), so
        ' a value that does not come back exactly as it was read (a zero date, a FLOAT) cannot make
        ' an update miss its row.
        Protected Overrides Function GetSchemaTable(sourceCommand As DbCommand) As DataTable
            Dim schema = MyBase.GetSchemaTable(sourceCommand)
            Dim hasKey = False
            If schema.Columns.Contains("IsKey") Then
                For Each row As DataRow In schema.Rows
                    If TypeOf row("IsKey") Is Boolean AndAlso CBool(row("IsKey")) Then hasKey = True
                Next
            End If
            ConflictOption = If(hasKey, ConflictOption.OverwriteChanges, ConflictOption.CompareAllSearchableValues)
            Return schema
        End Function

        ' Values carry their own types (see MySqlParameter.ToInner); nothing to add from the schema.
        Protected Overrides Sub ApplyParameterInfo(parameter As DbParameter, row As DataRow, statementType As StatementType, whereClause As Boolean)
        End Sub

        Protected Overrides Function GetParameterName(parameterOrdinal As Integer) As String
            Return "@p" & parameterOrdinal.ToString(CultureInfo.InvariantCulture)
        End Function

        Protected Overrides Function GetParameterName(parameterName As String) As String
            Return "@" & parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(parameterOrdinal As Integer) As String
            Return "@p" & parameterOrdinal.ToString(CultureInfo.InvariantCulture)
        End Function

        ' Called once when an adapter is attached and once when it is detached.
        Protected Overrides Sub SetRowUpdatingHandler(adapter As DbDataAdapter)
            Dim target = DirectCast(adapter, MySqlDataAdapter)
            If target.RowUpdatingBuilder Is Me Then
                target.RowUpdatingBuilder = Nothing
            Else
                target.RowUpdatingBuilder = Me
            End If
        End Sub
    End Class

End Namespace
