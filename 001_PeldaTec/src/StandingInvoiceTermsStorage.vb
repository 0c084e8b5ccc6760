Option Strict On
Option Explicit On

Imports System.Data.Common
Imports Devart.Data.MySql


' Speichert Abrechnungsmonat, Zahlungsweise und erste Faelligkeit einer Dauerrechnung je Kunde
' und Angebotsnummer neben der Belegart.
Public NotInheritable Class StandingInvoiceTermsStorage

    ''' <summary>
    ''' EnsureTable compares each column reported by information_schema, by position, with this
    ''' list, and its Select Case checks types by the same index (0 to 5). Reordering or adding a
    ''' column means changing this list, CreateTableSql and that Select Case together.
    ''' </summary>
    Private Shared ReadOnly Columns() As String = {"KontaktID", "ANR", "Abrechnungsbeginn", "Zahlungsweise", "ErsteFaelligkeit", "GeaendertAm"}

    ''' <summary>
    ''' The class only has shared members, so the private constructor keeps it from being
    ''' instantiated.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Backticks in the schema name are doubled so the name stays one quoted identifier. The
    ''' payment rule is stored byte for byte as entered (utf8mb4_bin), up to 1000 characters.
    ''' </summary>
    Public Shared Function CreateTableSql(databaseName As String) As String
        ' Rejects a name that is Nothing, empty or blank before Replace runs, so the statement
        ' never gets an empty schema identifier.
        If String.IsNullOrWhiteSpace(databaseName) Then
            Throw New InvalidOperationException("Datenbankname fehlt.")
        End If
        ' For example, the schema name a`b becomes `a``b`. The primary key on (KontaktID, ANR) is
        ' what EnsureTable later requires and what Save's upsert depends on.
        Return "CREATE TABLE `" & databaseName.Replace("`", "``") & "`.`renverel_dauerrechnung` (`KontaktID` INT NOT NULL, `ANR` DECIMAL(20,0) NOT NULL, `Abrechnungsbeginn` DATE NOT NULL, `Zahlungsweise` VARCHAR(1000) CHARACTER SET utf8mb4 COLLATE utf8mb4_bin NOT NULL, `ErsteFaelligkeit` DATE NOT NULL, `GeaendertAm` DATETIME NOT NULL, PRIMARY KEY (`KontaktID`, `ANR`)) ENGINE=InnoDB;"
    End Function

    ''' <summary>
    ''' Creates the table if missing and otherwise throws unless it matches the expected layout
    ''' exactly. An existing table is only checked, never altered.
    ''' </summary>
    Public Shared Sub EnsureTable(connection As MySqlConnection)
        If connection Is Nothing OrElse connection.State <> ConnectionState.Open Then
            Throw New InvalidOperationException("Geoeffnete Verbindung erforderlich.")
        End If
        Dim database As String = connection.Database
        If String.IsNullOrWhiteSpace(database) Then
            Throw New InvalidOperationException("Aktive Datenbank fehlt.")
        End If

        Using command As MySqlCommand = connection.CreateCommand
            command.CommandText = "SELECT DATABASE()"
            ' The information_schema queries below filter on DATABASE(), and the CREATE statement
            ' uses connection.Database. Requiring the two to match (ignoring case) makes sure both
            ' refer to the same schema.
            If Not String.Equals(Convert.ToString(command.ExecuteScalar()), database, StringComparison.OrdinalIgnoreCase) Then
                Throw New InvalidOperationException("Aktive Datenbank stimmt nicht mit der Verbindung ueberein.")
            End If

            ' Reuses the one DDL definition but adds IF NOT EXISTS, so an existing table is left
            ' untouched and is then judged by the checks that follow.
            command.CommandText = CreateTableSql(database).Replace("CREATE TABLE ", "CREATE TABLE IF NOT EXISTS ")
            command.ExecuteNonQuery()

            command.CommandText = "SELECT ENGINE FROM information_schema.TABLES WHERE TABLE_SCHEMA=DATABASE() AND TABLE_NAME='renverel_dauerrechnung'"
            ' If no table row is found, ExecuteScalar gives Nothing and Convert.ToString turns it
            ' into "", so this check also throws. The engine name is compared with case.
            If Convert.ToString(command.ExecuteScalar()) <> "InnoDB" Then
                Throw New InvalidOperationException("renverel_dauerrechnung hat eine unerwartete Speicherdefinition. Keine automatische Aenderung.")
            End If

            command.CommandText = "SELECT COLUMN_NAME,COLUMN_TYPE,IS_NULLABLE,COLLATION_NAME FROM information_schema.COLUMNS WHERE TABLE_SCHEMA=DATABASE() AND TABLE_NAME='renverel_dauerrechnung' ORDER BY ORDINAL_POSITION"
            ' index counts the columns read. An extra column throws inside the loop through index
            ' >= Columns.Length, and a missing one throws after the loop through index <>
            ' Columns.Length.
            Dim index As Integer = 0
            Using reader As DbDataReader = command.ExecuteReader
                Do While reader.Read()
                    ' Columns must appear exactly in this order and all be NOT NULL.
                    If index >= Columns.Length OrElse Convert.ToString(reader.GetValue(0)) <> Columns(index) OrElse Convert.ToString(reader.GetValue(2)) <> "NO" Then
                        Throw New InvalidOperationException("Unerwartete Dauerrechnungs-Spalten. Keine automatische Aenderung.")
                    End If
                    ' The type is lowercased, and the checks below accept int and datetime with or
                    ' without a display width, since the server may report either form.
                    Dim type As String = Convert.ToString(reader.GetValue(1)).ToLowerInvariant
                    Dim ok As Boolean
                    Select Case index
                        Case 0 : ok = type = "int" OrElse type = "int(11)"
                        Case 1 : ok = type = "decimal(20,0)"
                        Case 2, 4 : ok = type = "date"
                        ' Only Zahlungsweise has its collation checked. utf8mb4_bin makes the
                        ' stored text compare byte for byte, which matches the ordinal comparison
                        ' in Same.
                        Case 3 : ok = type = "varchar(1000)" AndAlso Convert.ToString(reader.GetValue(3)) = "utf8mb4_bin"
                        Case 5 : ok = type = "datetime" OrElse type = "datetime(0)"
                    End Select
                    If Not ok Then
                        Throw New InvalidOperationException("Unerwarteter Dauerrechnungs-Datentyp. Keine automatische Aenderung.")
                    End If
                    index += 1
                Loop
            End Using
            If index <> Columns.Length Then
                Throw New InvalidOperationException("Dauerrechnungs-Spalten fehlen.")
            End If

            ' GROUP_CONCAT lists the key columns in key order, so a reversed key gives
            ' "ANR,KontaktID" and fails. With no primary key the result is NULL, which becomes ""
            ' and also fails.
            command.CommandText = "SELECT GROUP_CONCAT(COLUMN_NAME ORDER BY SEQ_IN_INDEX SEPARATOR ',') FROM information_schema.STATISTICS WHERE TABLE_SCHEMA=DATABASE() AND TABLE_NAME='renverel_dauerrechnung' AND INDEX_NAME='PRIMARY'"
            ' One row per customer and offer; Save relies on the key for its upsert.
            If Convert.ToString(command.ExecuteScalar()) <> "KontaktID,ANR" Then
                Throw New InvalidOperationException("Unerwarteter Dauerrechnungs-Schluessel. Keine automatische Aenderung.")
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Returns Nothing when no terms are stored. Inside a transaction the row stays locked until
    ''' the transaction ends.
    ''' </summary>
    Public Shared Function Read(connection As MySqlConnection, contactId As Integer, offerNumber As Decimal, transaction As MySqlTransaction) As StandingInvoiceTerms
        ' The key is validated before the connection is checked or any command runs.
        DocumentKindStorage.RequireKey(contactId, offerNumber)
        RequireConnection(connection, transaction)
        Using command As MySqlCommand = connection.CreateCommand
            command.Transaction = transaction
            ' The row is locked only when a transaction is given. Without one, this is a plain
            ' read with no lock.
            command.CommandText = "SELECT Abrechnungsbeginn,Zahlungsweise,ErsteFaelligkeit FROM renverel_dauerrechnung WHERE KontaktID=@contact AND ANR=@offer" &
                If(transaction Is Nothing, "", " FOR UPDATE")
            AddKey(command, contactId, offerNumber)
            Using reader As DbDataReader = command.ExecuteReader
                ' A missing row returns Nothing; leaving through Return still disposes the reader
                ' and the command.
                If Not reader.Read() Then Return Nothing
                ' The constructor validates the stored row again, so a start date not on the first
                ' of the month, or a rule over 1000 characters, throws here instead of being
                ' returned. .Date drops any time part.
                Return New StandingInvoiceTerms(Convert.ToDateTime(reader.GetValue(0)).Date,
                                                Convert.ToString(reader.GetValue(1)),
                                                Convert.ToDateTime(reader.GetValue(2)).Date)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Stores the terms, or removes them when terms is Nothing (every kind other than
    ''' Dauerrechnung). The stored row is read back and compared.
    ''' </summary>
    Public Shared Sub Save(connection As MySqlConnection, transaction As MySqlTransaction, contactId As Integer, offerNumber As Decimal, terms As StandingInvoiceTerms)
        DocumentKindStorage.RequireKey(contactId, offerNumber)
        RequireConnection(connection, transaction)
        Using command As MySqlCommand = connection.CreateCommand
            command.Transaction = transaction
            ' Nothing means delete, and no read-back follows. Deleting a row that does not exist
            ' affects zero rows and raises no error.
            If terms Is Nothing Then
                command.CommandText = "DELETE FROM renverel_dauerrechnung WHERE KontaktID=@contact AND ANR=@offer"
                AddKey(command, contactId, offerNumber)
                command.ExecuteNonQuery()
                Return
            End If
            ' The upsert depends on the (KontaktID, ANR) primary key that EnsureTable checks.
            ' GeaendertAm is set by the server's NOW() on both insert and update.
            command.CommandText = "INSERT INTO renverel_dauerrechnung(KontaktID,ANR,Abrechnungsbeginn,Zahlungsweise,ErsteFaelligkeit,GeaendertAm) " &
                "VALUES(@contact,@offer,@start,@rule,@due,NOW()) " &
                "ON DUPLICATE KEY UPDATE Abrechnungsbeginn=@start,Zahlungsweise=@rule,ErsteFaelligkeit=@due,GeaendertAm=NOW()"
            AddKey(command, contactId, offerNumber)
            AddParameter(command, "@start", DbType.Date, terms.FirstPeriodStart)
            ' PaymentRule is never Nothing, because the constructor stores "" in its place.
            AddParameter(command, "@rule", DbType.String, terms.PaymentRule)
            AddParameter(command, "@due", DbType.Date, terms.FirstAgreedDueDate)
            command.ExecuteNonQuery()
        End Using
        ' The read-back runs in the same transaction, so it sees the uncommitted row and locks it
        ' with FOR UPDATE. Any difference in the stored value, for example in the text of the
        ' rule, throws.
        If Not Same(Read(connection, contactId, offerNumber, transaction), terms) Then
            Throw New InvalidOperationException("Gespeicherte Dauerrechnungsdaten stimmen nicht mit der Eingabe ueberein.")
        End If
    End Sub

    ''' <summary>
    ''' Null-safe: two missing terms are the same, one missing is not. The payment rule compares
    ''' ordinally, like the utf8mb4_bin column.
    ''' </summary>
    Public Shared Function Same(first As StandingInvoiceTerms, second As StandingInvoiceTerms) As Boolean
        ' Both Nothing gives True; exactly one Nothing gives False.
        If first Is Nothing OrElse second Is Nothing Then Return first Is Nothing AndAlso second Is Nothing
        Return first.FirstPeriodStart = second.FirstPeriodStart AndAlso
            String.Equals(first.PaymentRule, second.PaymentRule, StringComparison.Ordinal) AndAlso
            first.FirstAgreedDueDate = second.FirstAgreedDueDate
    End Function

    ''' <summary>
    ''' Shared check for Read and Save, run before any command is created.
    ''' </summary>
    Private Shared Sub RequireConnection(connection As MySqlConnection, transaction As MySqlTransaction)
        If connection Is Nothing OrElse connection.State <> ConnectionState.Open Then
            Throw New InvalidOperationException("Geoeffnete Verbindung erforderlich.")
        End If
        ' A reference comparison: the transaction must belong to this exact connection object, not
        ' just to an equal one.
        If transaction IsNot Nothing AndAlso transaction.Connection IsNot connection Then
            Throw New InvalidOperationException("Gemeinsame Transaktion erforderlich.")
        End If
        Dim builder As New MySqlConnectionStringBuilder(connection.ConnectionString)
        ' Host and port come from the connection string, and the database from the live
        ' connection. All three go to Report5OutputEnvironment.RequireAllowed with True before any
        ' SQL runs.
        Report5OutputEnvironment.RequireAllowed(builder.Host, connection.Database, builder.Port, True)
    End Sub

    Private Shared Sub AddKey(command As DbCommand, contactId As Integer, offerNumber As Decimal)
        AddParameter(command, "@contact", DbType.Int32, contactId)
        AddParameter(command, "@offer", DbType.Decimal, offerNumber)
    End Sub

    ''' <summary>
    ''' Precision 20 and scale 0 match the DECIMAL(20,0) column ANR. They are set only for
    ''' DbType.Decimal, so the other parameters keep the provider defaults.
    ''' </summary>
    Private Shared Sub AddParameter(command As DbCommand, name As String, kind As DbType, value As Object)
        Dim parameter As DbParameter = command.CreateParameter
        parameter.ParameterName = name
        parameter.DbType = kind
        parameter.Value = value
        If kind = DbType.Decimal Then
            parameter.Precision = 20
            parameter.Scale = 0
        End If
        command.Parameters.Add(parameter)
    End Sub
End Class
