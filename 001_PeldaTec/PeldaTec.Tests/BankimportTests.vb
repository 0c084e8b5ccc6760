' The bank statement import („Spenden(.STA)") through the program's own code, against the PELDATEC
' database the program made itself: an MT940 file with two credit transfers of known donors and one
' booking of the bank becomes two donations.
Imports System.Globalization
Imports System.Text
Imports Devart.Data.MySql

''' <summary>
''' Each test writes an MT940 file, runs the Bankimport form's import on it and checks the rows in
''' the database. Every run uses new account numbers and IBANs so its rows are not confused with
''' those of earlier runs.
''' </summary>
Public Class BankimportTests
    Implements IClassFixture(Of PeldaTecDatabaseFixture), IDisposable

    ''' <summary>
    ''' A new temp path per test-class instance; xUnit creates one instance per test, so each test
    ''' has its own file, and Dispose removes it.
    ''' </summary>
    Private ReadOnly _file As String = Path.Combine(Path.GetTempPath(), "peldatec-mt940-" & Guid.NewGuid().ToString("N") & ".sta")

    ''' <summary>
    ''' The fixture is accepted but not kept; the tests reach the database through Connection.
    ''' </summary>
    Public Sub New(fixture As PeldaTecDatabaseFixture)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(_file) Then File.Delete(_file)
    End Sub

    Private Shared Function Connection() As MySqlConnection
        Dim login = DatabaseTestUi.DefaultForm("LoginForm1")
        ' The program's connection string is filled in by replacing its placeholders with the
        ' login form's server, database name, port and password. The caller owns and disposes the
        ' opened connection.
        Dim text As String = PeldaTec.My.MySettings.Default.PELDATECConnectionString1
        text = Replace(Replace(Replace(Replace(text, "XXX", login.Servername), "YYY", login.DBPeldaTecName), "ZZZ", login.Port), "PPP", login.PWRenverelMgtuser)
        Dim con As New MySqlConnection(text)
        con.Open()
        Return con
    End Function

    Private Shared Function Execute(con As MySqlConnection, sql As String, ParamArray values() As Object) As Object
        Dim cmd As New MySqlCommand(sql, con)
        ' Values bind in order to @p0, @p1 and so on. ExecuteScalar gives the first column of the
        ' first row, or Nothing when there is no row.
        For i = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Return cmd.ExecuteScalar()
    End Function

    ''' <summary>A donor with the bank account the statement names.</summary>
    ''' <summary>An account number and two IBANs that no earlier run used.</summary>
    Private Shared Sub NewNumbers(ByRef account As String, ByRef iban1 As String, ByRef iban2 As String)
        ' The ticks of the current UTC time as a decimal string of at least 18 digits. For
        ' example, with a stamp ending in "12345678", the account is "712345678", iban1 is "DE02"
        ' plus the last 18 digits, and iban2 is "DE89" plus the first 17 of them and "1".
        Dim stamp = DateTime.UtcNow.Ticks.ToString(CultureInfo.InvariantCulture)
        account = "7" & stamp.Substring(stamp.Length - 8)
        iban1 = "DE02" & stamp.Substring(stamp.Length - 18)
        iban2 = "DE89" & stamp.Substring(stamp.Length - 18, 17) & "1"
    End Sub

    Private Shared Function NewDonor(con As MySqlConnection, first As String, last As String, iban As String) As Integer
        Execute(con, "INSERT INTO Kontaktliste (Anr_Titel,Vorname,Name,Status) VALUES ('',@p0,@p1,'aktiv')", first, last)
        ' LAST_INSERT_ID is per connection, so it must be read on the connection that ran the
        ' insert.
        Dim id = Convert.ToInt32(Execute(con, "SELECT LAST_INSERT_ID()"))
        Execute(con, "INSERT INTO Bankdaten (KontaktID,IBAN) VALUES (@p0,@p1)", id, iban)
        Return id
    End Function

    <Fact>
    Public Sub Statement_with_two_credit_transfers_becomes_two_donations()
        Dim account, iban1, iban2 As String
        NewNumbers(account, iban1, iban2)
        Dim institution, donor1, donor2 As Integer
        Using con = Connection()
            institution = NewInstitution(con, account)
            donor1 = NewDonor(con, "Anna", "Bankimport", iban1)
            donor2 = NewDonor(con, "Bernd", "Bankimport", iban2)
        End Using

        Dim valueDate = Date.Today.AddDays(-3)
        Dim d = valueDate.ToString("yyMMdd", CultureInfo.InvariantCulture)
        Dim md = valueDate.ToString("MMdd", CultureInfo.InvariantCulture)
        ' Each :61: line is the value date as yyMMdd followed by the entry date as MMdd, then the
        ' credit (CR) or debit (DR) with a decimal comma. The bank's debit booking must produce no
        ' donation.
        Assert.Equal("Importergebnis: OK", Import(account, valueDate,
            ":61:" & d & md & "CR50,00NTRFNONREF//000000001",
            ":86:166?00GUTSCHR. UEBERWEISUNG?109310?20EREF+NOTPROVIDED?21SVWZ+Spende Sommerfest?30COBADEFFXXX?31" & iban1 & "?32BANKIMPORT, ANNA",
            ":61:" & d & md & "CR25,50NTRFNONREF//000000002",
            ":86:166?00GUTSCHR. UEBERWEISUNG?109310?20SVWZ+Spende Jugendarbeit?30BYLADEM1001?31" & iban2 & "?32BANKIMPORT, BERND",
            ":61:" & d & md & "DR12,00NMSCNONREF",
            ":86:805?00ABSCHLUSS?20Kontofuehrung"))

        Using con = Connection()
            Dim rows As New DataTable()
            ' Ordering by amount puts the 25,50 transfer first and the 50,00 transfer second.
            Dim cmd As New MySqlCommand("SELECT KontaktID, Betrag, Tag_der_Zuwendung, IBAN, Bemerkungen FROM Spenden WHERE EinrichtungID=@p0 ORDER BY Betrag", con)
            cmd.Parameters.AddWithValue("@p0", institution)
            Using reader = cmd.ExecuteReader()
                rows.Load(reader)
            End Using
            Assert.Equal(2, rows.Rows.Count)
            Assert.Equal(donor2, Convert.ToInt32(rows.Rows(0)("KontaktID")))
            Assert.Equal(25.5, Convert.ToDouble(rows.Rows(0)("Betrag")), 2)
            Assert.Equal(iban2, rows.Rows(0)("IBAN").ToString())
            Assert.Equal(donor1, Convert.ToInt32(rows.Rows(1)("KontaktID")))
            Assert.Equal(50.0, Convert.ToDouble(rows.Rows(1)("Betrag")), 2)
            Assert.Equal(valueDate, Convert.ToDateTime(rows.Rows(1)("Tag_der_Zuwendung")).Date)
            Assert.Contains("Sommerfest", rows.Rows(1)("Bemerkungen").ToString())
        End Using
    End Sub

    ''' <summary>An institution whose donation account the statement is for, with the payment method of transfers.</summary>
    Private Shared Function NewInstitution(con As MySqlConnection, account As String) As Integer
        Execute(con, "INSERT INTO Einrichtung (Name,Beschreibung,Spendenkonto,Status) VALUES ('Bankimport-Test','Konto des Tests',@p0,'aktiv')", account)
        Dim id = Convert.ToInt32(Execute(con, "SELECT LAST_INSERT_ID()"))
        ' The payment method is added only when no row has it yet, so repeated runs do not add it
        ' twice.
        If Execute(con, "SELECT COUNT(*) FROM Zahlungsmethode WHERE Zahlungsmethode='Überweisung'") = 0 Then
            Execute(con, "INSERT INTO Zahlungsmethode (Zahlungsmethode,Beschreibung,Status) VALUES ('Überweisung','Zahlung durch Überweisung','aktiv')")
        End If
        Return id
    End Function

    ''' <summary>Imports a statement of the account with the given :61:/:86: lines; gives the import's result text.</summary>
    Private Function Import(account As String, valueDate As Date, ParamArray lines() As String) As String
        Dim d = valueDate.ToString("yyMMdd", CultureInfo.InvariantCulture)
        ' The statement starts with the separator line "-", as the import expects of its files.
        File.WriteAllText(_file, String.Join(vbCrLf, {"-", ":20:STARTUMSE", ":25:50010517/" & account, ":28C:00001/001", ":60F:C" & d & "EUR1000,00"}.
            Concat(lines).Concat({":62F:C" & d & "EUR1000,00", "-", ""})), Encoding.GetEncoding(1252))
        Using form As New PeldaTec.Bankimport()
            ' Setting the non-public fileName field lets the button's handler read this file
            ' without a file dialog.
            form.GetType().GetField("fileName", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(form, _file)
            DatabaseTestUi.WithDialogsClosed(Sub() DatabaseTestUi.Invoke(form, "RadButton1_Click", Nothing, EventArgs.Empty))
            ' The import reports its result in RadTextBox2.
            Return DatabaseTestUi.Part(form, "RadTextBox2").Text
        End Using
    End Function

    ' SQL from the statement's fields

    <Fact>
    Public Sub Purpose_with_an_apostrophe_is_kept_in_the_donation()
        Dim account, iban, unused As String
        NewNumbers(account, iban, unused)
        Dim donor As Integer
        Using con = Connection()
            NewInstitution(con, account)
            donor = NewDonor(con, "Carla", "Bankimport", iban)
        End Using
        Dim valueDate = Date.Today.AddDays(-3)
        Dim d = valueDate.ToString("yyMMdd", CultureInfo.InvariantCulture)
        Assert.Equal("Importergebnis: OK", Import(account, valueDate,
            ":61:" & d & d.Substring(2) & "CR30,00NTRFNONREF//000000001",
            ":86:166?00GUTSCHR. UEBERWEISUNG?109310?20SVWZ+Spende f. d'Artagnan?30COBADEFFXXX?31" & iban & "?32BANKIMPORT, CARLA"))
        Using con = Connection()
            Assert.Contains("Spende f. d'Artagnan", Execute(con, "SELECT Bemerkungen FROM Spenden WHERE KontaktID=@p0", donor).ToString())
        End Using
    End Sub

    ' Last import date

    <Fact>
    Public Sub Failed_donation_insert_leaves_the_last_import_date_unset()
        Dim account, iban1, iban2 As String
        NewNumbers(account, iban1, iban2)
        Using con = Connection()
            NewInstitution(con, account)
            NewDonor(con, "Dora", "Bankimport", iban1)
            NewDonor(con, "Emil", "Bankimport", iban2)
            ' The database refuses the second donation, as it would on a lost connection or a full disk.
            Execute(con, "CREATE TRIGGER Bankimport_Test_Fehler BEFORE INSERT ON Spenden FOR EACH ROW " &
                    "IF NEW.IBAN = '" & iban2 & "' THEN SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'abgelehnt'; END IF")
        End Using
        Dim d1 = Date.Today.AddDays(-3).ToString("yyMMdd", CultureInfo.InvariantCulture)
        Dim d2 = Date.Today.AddDays(-2).ToString("yyMMdd", CultureInfo.InvariantCulture)
        Dim result As String
        Try
            result = Import(account, Date.Today.AddDays(-2),
                ":61:" & d1 & d1.Substring(2) & "CR40,00NTRFNONREF//000000001",
                ":86:166?00GUTSCHR. UEBERWEISUNG?109310?20SVWZ+Spende?30COBADEFFXXX?31" & iban1 & "?32BANKIMPORT, DORA",
                ":61:" & d2 & d2.Substring(2) & "CR20,00NTRFNONREF//000000002",
                ":86:166?00GUTSCHR. UEBERWEISUNG?109310?20SVWZ+Spende?30BYLADEM1001?31" & iban2 & "?32BANKIMPORT, EMIL")
        Finally
            ' The trigger is dropped in Finally, even if Import throws, so it cannot refuse
            ' donations in later tests.
            Using con = Connection()
                Execute(con, "DROP TRIGGER Bankimport_Test_Fehler")
            End Using
        End Try
        Assert.Contains("abgelehnt", result)
        ' The statement's second row was not booked, so the statement is not marked as imported up to its date.
        Using con = Connection()
            ' Lastimport is keyed by the statement's :25: account text. Nothing from Execute means
            ' no row was written for it.
            Assert.Null(Execute(con, "SELECT Last_Import FROM Lastimport WHERE Konto=@p0", "50010517/" & account))
        End Using
    End Sub

End Class
