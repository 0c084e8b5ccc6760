' Records which advance-payment invoices are credited against a final invoice, in a table of its
' own, and makes renverel_ copies of two invoice views that subtract those credits from the
' invoice amount. EnsureSchema creates the table if it is absent and then refuses to go on unless
' its engine, columns, primary key and unique key match exactly. It then derives the list view and
' the summary view from the current Rechnungsliste1 and Rechnungsliste definitions. StoreDraft
' runs inside a caller's transaction: it locks the invoice rows and the stored assignment,
' compares them with what the caller loaded, and replaces the stored rows. SaveDraft wraps
' StoreDraft in a serializable transaction.
Option Explicit On
Option Strict On
Option Infer Off
Imports System.Text.RegularExpressions
Imports Devart.Data.MySql

Public NotInheritable Class FinalInvoiceAllocationStorage
  ''' <summary>
  ''' Doubling backticks keeps a database name that contains one inside the quoted identifier. The
  ''' composite primary key lets one final offer per contact hold several advances, while
  ''' UQ_Anzahlung on AnzahlungsRENR alone lets an advance invoice be assigned to only one final
  ''' invoice in the whole table.
  ''' </summary>
  Public Shared Function CreateTableSql(ByVal databaseName As String) As String
    Return "CREATE TABLE `" & databaseName.Replace("`", "``") & "`.`renverel_anzahlungszuordnung` " &
      "(KontaktID INT NOT NULL, SchlussANR DECIMAL(20,0) NOT NULL, " &
      "AnzahlungsRENR DECIMAL(20,0) NOT NULL, AnzahlungsANR DECIMAL(20,0) NOT NULL, " &
      "Anzahlungsdatum DATE NOT NULL, Netto DECIMAL(18,2) NOT NULL, " &
      "Steuer DECIMAL(18,2) NOT NULL, Brutto DECIMAL(18,2) NOT NULL, " &
      "GeaendertAm DATETIME NOT NULL, PRIMARY KEY(KontaktID,SchlussANR,AnzahlungsRENR), " &
      "UNIQUE KEY UQ_Anzahlung(AnzahlungsRENR)) ENGINE=InnoDB;"
  End Function

  ''' <summary>
  ''' Requires an open connection, then passes its host, database and port to
  ''' Report5OutputEnvironment.RequireAllowed, which decides whether this connection may be used.
  ''' </summary>
  Private Shared Sub RequireTestConnection(ByVal connection As MySqlConnection)
    If connection Is Nothing OrElse connection.State <> ConnectionState.Open Then _
      Throw New InvalidOperationException("Geoeffnete Testverbindung erforderlich.")
    Dim b As New MySqlConnectionStringBuilder(connection.ConnectionString)
    Report5OutputEnvironment.RequireAllowed(b.Host, connection.Database, b.Port, True)
  End Sub

  Public Shared Sub EnsureSchema(ByVal connection As MySqlConnection)
    RequireTestConnection(connection)
    Using c As MySqlCommand = connection.CreateCommand()
      ' IF NOT EXISTS leaves an existing table untouched, so the queries below must prove that the
      ' table matches the layout from CreateTableSql.
      c.CommandText = CreateTableSql(connection.Database).Replace(
        "CREATE TABLE ", "CREATE TABLE IF NOT EXISTS ")
      c.ExecuteNonQuery()
      c.CommandText = "SELECT ENGINE FROM information_schema.TABLES WHERE TABLE_SCHEMA=DATABASE() " &
        "AND TABLE_NAME='renverel_anzahlungszuordnung'"
      ' Any engine other than InnoDB stops setup instead of altering the table; the FOR UPDATE row
      ' locks in StoreDraft rely on a transactional engine.
      If Convert.ToString(c.ExecuteScalar()) <> "InnoDB" Then Throw New InvalidOperationException(
        "Unerwartete Anzahlungs-Tabelle. Keine automatische Aenderung.")
      c.CommandText = "SELECT COLUMN_NAME,COLUMN_TYPE,IS_NULLABLE FROM information_schema.COLUMNS " &
        "WHERE TABLE_SCHEMA=DATABASE() AND TABLE_NAME='renverel_anzahlungszuordnung' ORDER BY ORDINAL_POSITION"
      Dim names() As String = {"KontaktID", "SchlussANR", "AnzahlungsRENR", "AnzahlungsANR",
        "Anzahlungsdatum", "Netto", "Steuer", "Brutto", "GeaendertAm"}
      Dim types() As String = {"int", "decimal(20,0)", "decimal(20,0)", "decimal(20,0)",
        "date", "decimal(18,2)", "decimal(18,2)", "decimal(18,2)", "datetime"}
      Dim count As Integer = 0
      Using r As System.Data.Common.DbDataReader = c.ExecuteReader()
        Do While r.Read()
          ' Columns are compared position by position in ORDINAL_POSITION order. An extra column
          ' trips this guard, a missing one is caught after the loop, and a renamed, retyped or
          ' nullable one is caught by the check below.
          If count >= names.Length Then Throw New InvalidOperationException(
            "Unerwartete Anzahlungs-Spalten.")
          ' Normalizes display widths that some servers report, so "INT(11)" becomes "int" and
          ' "datetime(0)" becomes "datetime" before the comparison.
          Dim actualType As String = Convert.ToString(r.GetValue(1)).ToLowerInvariant().
            Replace("int(11)", "int").Replace("datetime(0)", "datetime")
          If Convert.ToString(r.GetValue(0)) <> names(count) OrElse
              actualType <> types(count) OrElse Convert.ToString(r.GetValue(2)) <> "NO" Then _
            Throw New InvalidOperationException(
            "Unerwartete Anzahlungs-Spalten. Keine automatische Aenderung.")
          count = count + 1
        Loop
      End Using
      If count <> names.Length Then Throw New InvalidOperationException(
        "Anzahlungs-Spalten fehlen.")
      ' Ordering GROUP_CONCAT by SEQ_IN_INDEX yields the key columns in key order, so a primary
      ' key with the same columns in a different order also fails.
      c.CommandText = "SELECT GROUP_CONCAT(COLUMN_NAME ORDER BY SEQ_IN_INDEX SEPARATOR ',') " &
        "FROM information_schema.STATISTICS WHERE TABLE_SCHEMA=DATABASE() " &
        "AND TABLE_NAME='renverel_anzahlungszuordnung' AND INDEX_NAME='PRIMARY'"
      If Convert.ToString(c.ExecuteScalar()) <> "KontaktID,SchlussANR,AnzahlungsRENR" Then _
        Throw New InvalidOperationException(
        "Unerwarteter Anzahlungs-Schluessel.")
      ' NON_UNIQUE=0 makes a non-unique index that happens to be named UQ_Anzahlung return no row,
      ' which fails the check.
      c.CommandText = "SELECT GROUP_CONCAT(COLUMN_NAME ORDER BY SEQ_IN_INDEX SEPARATOR ',') " &
        "FROM information_schema.STATISTICS WHERE TABLE_SCHEMA=DATABASE() " &
        "AND TABLE_NAME='renverel_anzahlungszuordnung' AND INDEX_NAME='UQ_Anzahlung' " &
        "AND NON_UNIQUE=0"
      If Convert.ToString(c.ExecuteScalar()) <> "AnzahlungsRENR" Then _
        Throw New InvalidOperationException(
        "Sperre gegen doppelte Anrechnung fehlt.")
      Dim oldListView, oldSummaryView As String
      c.CommandText = "SHOW CREATE VIEW Rechnungsliste1"
      Using r As System.Data.Common.DbDataReader = c.ExecuteReader()
        If Not r.Read() Then Throw New InvalidOperationException("Rechnungsliste1 fehlt.")
        ' Column 1 of SHOW CREATE VIEW holds the complete CREATE statement, which becomes the
        ' template for the copy.
        oldListView = r.GetString(1)
      End Using
      ' The list view must exist first, because the summary view created next selects from
      ' renverel_rechnungsliste1.
      EnsureRenverelView(c, CreateRenverelInvoiceListViewSql(oldListView))
      c.CommandText = "SHOW CREATE VIEW Rechnungsliste"
      Using r As System.Data.Common.DbDataReader = c.ExecuteReader()
        If Not r.Read() Then Throw New InvalidOperationException("Rechnungsliste fehlt.")
        oldSummaryView = r.GetString(1)
      End Using
      ' The summary copy is built from Rechnungsliste, with its references to rechnungsliste1
      ' pointed at the renverel copy created above.
      EnsureRenverelView(c, CreateRenverelSummaryViewSql(oldSummaryView))
    End Using
  End Sub

  Private Shared Sub EnsureRenverelView(ByVal command As MySqlCommand, ByVal definition As String)
    ' Stripping DEFINER lets MySQL default to the connecting account; the pattern accepts doubled
    ' backticks inside the quoted user and host. The second replace turns "CREATE
    ' ALGORITHM=UNDEFINED ..." into "CREATE OR REPLACE ALGORITHM=UNDEFINED ...", and the lookahead
    ' avoids doubling an existing OR REPLACE.
    definition = Regex.Replace(definition,
      "(?i)DEFINER\s*=\s*`(?:``|[^`])+`@`(?:``|[^`])+`\s*", "")
    definition = Regex.Replace(definition, "(?i)^CREATE\s+(?!OR\s+REPLACE)", "CREATE OR REPLACE ")
    ' RENVEREL-Views werden immer erneut aus der unveraenderten Vorlage erzeugt.
    ' Gleich benannte bereinigte Fremdviews werden bewusst ersetzt.
    command.CommandText = definition
    command.ExecuteNonQuery()
  End Sub

  Public Shared Function CreateRenverelInvoiceListViewSql(ByVal original As String) As String
    Dim adjusted As String = AdjustInvoiceListDefinition(original)
    ' Only the name right after VIEW is renamed, with or without a schema prefix. For example,
    ' "VIEW `db`.`rechnungsliste1` AS" becomes "VIEW `renverel_rechnungsliste1` AS", so the copy
    ' is created in the connection's current database.
    Return Regex.Replace(adjusted,
      "(?i)(\bVIEW\s+)(?:`?\w+`?\.)?`?rechnungsliste1`?", "$1`renverel_rechnungsliste1`")
  End Function

  Public Shared Function CreateRenverelSummaryViewSql(ByVal original As String) As String
    Dim view As String = Regex.Replace(original,
      "(?i)(\bVIEW\s+)(?:`?\w+`?\.)?`?rechnungsliste`?", "$1`renverel_rechnungsliste`")
    ' Because an underscore is a word character, there is no word boundary inside
    ' "renverel_rechnungsliste1". Names that were already renamed are therefore not prefixed a
    ' second time.
    Return Regex.Replace(view, "(?i)\brechnungsliste1\b", "renverel_rechnungsliste1")
  End Function

  Public Shared Function AdjustInvoiceListDefinition(ByVal sql As String) As String
    ' A definition that already mentions the assignment table is returned unchanged, so adjusting
    ' its own output does not subtract the advances twice.
    If sql.IndexOf("renverel_anzahlungszuordnung", StringComparison.OrdinalIgnoreCase) >= 0 Then
      Return sql
    End If
    Dim pattern As String =
      "(?i)ROUND\s*\(\s*SUM\s*\(\s*(?<table>`?Rechnungen`?)\s*\.\s*`?Bruttobetrag`?" &
      "\s*\)\s*,\s*2\s*\)\s+AS\s+`?Rechnungsbetrag`?"
    Dim matches As MatchCollection = Regex.Matches(sql, pattern)
    ' Exactly one occurrence of the amount expression is required; with none or several, setup
    ' stops instead of guessing which one to rewrite.
    If matches.Count <> 1 Then Throw New InvalidOperationException(
      "Unbekannte Rechnungsliste1-Definition. Keine automatische Aenderung.")
    Dim match As Match = matches(0)
    ' Reuses the table spelling that was captured, with or without backticks. If 1190.00 is billed
    ' and advances of 238.00 and 119.00 are assigned, Rechnungsbetrag becomes 1190.00 - 357.00 =
    ' 833.00. COALESCE turns "no assigned rows" into 0, so unassigned offers keep their full
    ' amount.
    Dim replacement As String =
      "(ROUND(SUM(" & match.Groups("table").Value & ".`Bruttobetrag`),2) - " &
      "COALESCE((SELECT SUM(z.Brutto) FROM renverel_anzahlungszuordnung z " &
      "WHERE z.KontaktID=" & match.Groups("table").Value & ".`KontaktID` " &
      "AND z.SchlussANR=" & match.Groups("table").Value & ".`ANR`),0)) " &
      "AS `Rechnungsbetrag`"
    ' Splicing at the match index leaves the rest of the definition exactly as it was.
    Return sql.Substring(0, match.Index) & replacement &
      sql.Substring(match.Index + match.Length)
  End Function

  ''' <summary>
  ''' Returns the assigned advance invoice numbers in ascending order, converted from DECIMAL(20,0)
  ''' to Long.
  ''' </summary>
  Friend Shared Function LoadNumbers(ByVal connection As MySqlConnection,
      ByVal contact As Integer, ByVal offer As Decimal) As List(Of Long)
    RequireTestConnection(connection)
    Dim result As New List(Of Long)()
    Using c As MySqlCommand = connection.CreateCommand()
      c.CommandText = "SELECT AnzahlungsRENR FROM renverel_anzahlungszuordnung " &
        "WHERE KontaktID=@contact AND SchlussANR=@offer ORDER BY AnzahlungsRENR"
      c.Parameters.AddWithValue("@contact", contact)
      c.Parameters.AddWithValue("@offer", offer)
      Using r As System.Data.Common.DbDataReader = c.ExecuteReader()
        Do While r.Read()
          result.Add(Convert.ToInt64(r.GetValue(0)))
        Loop
      End Using
    End Using
    Return result
  End Function

  Friend Shared Sub SaveDraft(ByVal connection As MySqlConnection,
      ByVal data As FinalInvoiceSelectionData, ByVal selected As IList(Of Long))
    RequireTestConnection(connection)
    ' If StoreDraft throws, the Using block disposes the uncommitted transaction, which rolls back
    ' the locks and the delete.
    Using t As MySqlTransaction = connection.BeginTransaction(IsolationLevel.Serializable)
      StoreDraft(connection, t, data, selected)
      t.Commit()
    End Using
  End Sub

  ''' <summary>
  ''' Recomputes the advances for the stored numbers and requires each stored row to match its
  ''' advance field by field. The count check catches stored rows that have disappeared since the
  ''' data was loaded.
  ''' </summary>
  Friend Shared Sub ValidateStoredAmounts(ByVal connection As MySqlConnection,
      ByVal data As FinalInvoiceSelectionData)
    If data.StoredNumbers.Count = 0 Then Return
    Dim preparation As FinalInvoicePreparation = data.Prepare(data.StoredNumbers)
    Using c As MySqlCommand = connection.CreateCommand()
      c.CommandText = "SELECT AnzahlungsRENR,AnzahlungsANR,Anzahlungsdatum,Netto,Steuer,Brutto " &
        "FROM renverel_anzahlungszuordnung WHERE KontaktID=@contact AND SchlussANR=@offer " &
        "ORDER BY AnzahlungsRENR"
      c.Parameters.AddWithValue("@contact", data.Context.ContactId)
      c.Parameters.AddWithValue("@offer", data.Context.OfferNumber)
      Dim count As Integer = 0
      Using r As System.Data.Common.DbDataReader = c.ExecuteReader()
        Do While r.Read()
          ' Stored numbers have no "R" prefix, while FinalInvoiceAdvance.Number has one, so 1005
          ' becomes "R1005". Single throws if no advance, or more than one, carries that number.
          Dim number As String = "R" & Convert.ToInt64(r.GetValue(0)).ToString(
            System.Globalization.CultureInfo.InvariantCulture)
          Dim advance As FinalInvoiceAdvance = preparation.Advances.Single(
            Function(value As FinalInvoiceAdvance) value.Number = number)
          ' The date is compared by day only because the column is DATE.
          If Decimal.Compare(Convert.ToDecimal(r.GetValue(1)), advance.OfferNumber) <> 0 OrElse
              Convert.ToDateTime(r.GetValue(2)).Date <> advance.IssueDate.Date OrElse
              Decimal.Compare(Convert.ToDecimal(r.GetValue(3)), advance.Net) <> 0 OrElse
              Decimal.Compare(Convert.ToDecimal(r.GetValue(4)), advance.Tax) <> 0 OrElse
              Decimal.Compare(Convert.ToDecimal(r.GetValue(5)), advance.Gross) <> 0 Then _
            Throw New InvalidOperationException(
            "Eine gespeicherte Anzahlung wurde nachtraeglich geaendert. " &
            "Zuordnung bitte pruefen.")
          count = count + 1
        Loop
      End Using
      If count <> preparation.Advances.Count Then Throw New InvalidOperationException(
        "Anzahlungszuordnung wurde inzwischen geaendert.")
    End Using
  End Sub


  Friend Shared Sub StoreDraft(ByVal connection As MySqlConnection,
      ByVal transaction As MySqlTransaction, ByVal data As FinalInvoiceSelectionData,
      ByVal selected As IList(Of Long))
    RequireTestConnection(connection)
    ' The transaction must belong to this same connection so that every lock and write below falls
    ' into one unit.
    If transaction Is Nothing OrElse transaction.Connection IsNot connection Then _
      Throw New InvalidOperationException("Gemeinsame Transaktion erforderlich.")
    Dim preparation As FinalInvoicePreparation = data.Prepare(selected)
    LockAndCompare(connection, transaction, data.Full, "ANR", data.Context.OfferNumber)
    ' Locking in ascending number order gives concurrent callers the same lock sequence, which
    ' lowers the chance of deadlocks.
    For Each number As Long In selected.OrderBy(Function(value As Long) value)
      LockAndCompare(connection, transaction, data.Find(number), "RENR", number)
    Next
    Using c As MySqlCommand = connection.CreateCommand()
      c.Transaction = transaction
      ' Belegart und bisher gespeicherte Anzahlung vor der Aenderung sperren.
      c.CommandText = "SELECT Belegart FROM renverel_belegart WHERE KontaktID=@contact " &
        "AND ANR=@offer FOR UPDATE"
      c.Parameters.AddWithValue("@contact", data.Context.ContactId)
      c.Parameters.AddWithValue("@offer", data.Context.OfferNumber)
      Dim belegart As Object = c.ExecuteScalar()
      ' A missing Belegart row for the final offer is accepted; only a stored type other than
      ' STANDARD rejects it.
      If belegart IsNot Nothing AndAlso Convert.ToString(belegart) <> "STANDARD" Then
        Throw New InvalidOperationException("Schlussrechnung nur fuer Standardangebot.")
      End If
      For Each advance As FinalInvoiceAdvance In preparation.Advances
        ' Reuses the same command and swaps only @offer, so each advance's own offer row is locked
        ' and must read ANZAHLUNG; a missing row also fails.
        c.Parameters("@offer").Value = advance.OfferNumber
        If Convert.ToString(c.ExecuteScalar()) <> "ANZAHLUNG" Then Throw New InvalidOperationException(
          "Belegart der Anzahlung wurde geaendert.")
      Next
      c.Parameters.Clear()
      c.CommandText = "SELECT AnzahlungsRENR FROM renverel_anzahlungszuordnung " &
        "WHERE KontaktID=@contact AND SchlussANR=@offer ORDER BY AnzahlungsRENR FOR UPDATE"
      c.Parameters.AddWithValue("@contact", data.Context.ContactId)
      c.Parameters.AddWithValue("@offer", data.Context.OfferNumber)
      Dim current As New List(Of Long)()
      Using r As System.Data.Common.DbDataReader = c.ExecuteReader()
        Do While r.Read()
          current.Add(Convert.ToInt64(r.GetValue(0)))
        Loop
      End Using
      ' SequenceEqual also compares order, so the locked rows must equal exactly the numbers
      ' loaded earlier, in the same sequence.
      If Not current.SequenceEqual(data.StoredNumbers) Then Throw New InvalidOperationException(
        "Die Zuordnung wurde inzwischen geaendert. Bitte erneut oeffnen.")
      ' Delete-then-insert replaces the whole set. If an advance is already assigned to another
      ' final invoice, UQ_Anzahlung makes its insert throw, and the caller's transaction is not
      ' committed.
      c.CommandText = "DELETE FROM renverel_anzahlungszuordnung WHERE KontaktID=@contact AND SchlussANR=@offer"
      c.ExecuteNonQuery()
      For Each advance As FinalInvoiceAdvance In preparation.Advances
        ' Parameters are cleared before each insert because AddWithValue would otherwise add a
        ' second parameter with the same name.
        c.Parameters.Clear()
        c.CommandText = "INSERT INTO renverel_anzahlungszuordnung(KontaktID,SchlussANR,AnzahlungsRENR,AnzahlungsANR," &
          "Anzahlungsdatum,Netto,Steuer,Brutto,GeaendertAm) VALUES(@contact,@offer,@number,@advanceOffer," &
          "@date,@net,@tax,@gross,NOW())"
        c.Parameters.AddWithValue("@contact", data.Context.ContactId)
        c.Parameters.AddWithValue("@offer", data.Context.OfferNumber)
        ' Reverses the prefix added when reading, so "R1005" becomes 1005.
        c.Parameters.AddWithValue("@number", Long.Parse(advance.Number.TrimStart("R"c),
          System.Globalization.CultureInfo.InvariantCulture))
        c.Parameters.AddWithValue("@advanceOffer", advance.OfferNumber)
        c.Parameters.AddWithValue("@date", advance.IssueDate.Date)
        c.Parameters.AddWithValue("@net", advance.Net)
        c.Parameters.AddWithValue("@tax", advance.Tax)
        c.Parameters.AddWithValue("@gross", advance.Gross)
        c.ExecuteNonQuery()
      Next
    End Using
  End Sub

  ''' <summary>
  ''' The key is concatenated into the SQL, and callers here pass only "ANR" or "RENR". Ordering by
  ''' PosNR,id gives a stable row order for RequireSameRows, and FOR UPDATE keeps the rows unchanged
  ''' until the transaction ends.
  ''' </summary>
  Private Shared Sub LockAndCompare(ByVal connection As MySqlConnection,
      ByVal transaction As MySqlTransaction, ByVal expected As RenverelInvoiceData,
      ByVal key As String, ByVal number As Decimal)
    Using c As MySqlCommand = connection.CreateCommand()
      c.Transaction = transaction
      c.CommandText = "SELECT * FROM Rechnungen WHERE " & key & "=@number ORDER BY PosNR,id FOR UPDATE"
      c.Parameters.AddWithValue("@number", number)
      Dim current As New DataTable()
      Using r As System.Data.Common.DbDataReader = c.ExecuteReader()
        current.Load(r)
      End Using
      AdvanceInvoiceNumberAssignment.RequireSameRows(expected.Rows, current, False)
    End Using
  End Sub
End Class
