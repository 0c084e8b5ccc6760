' The donation imports of „Import/Export" (FENSADEX/ASH) through the program's own windows, as a
' user works them: the window opened as the main window opens it, the file picked in the file
' dialog, the buttons clicked; then the rows in PELDATEC. Input files are in TestData/.
Imports System.Globalization
Imports System.Windows.Forms
Imports Devart.Data.MySql

''' <summary>Database access and dialog answers shared by the import and export tests.</summary>
Public MustInherit Class ImportExportTestBase

    ''' <summary>A connection as the import windows open it, from the login window's settings.</summary>
    Protected Shared Function Connection() As MySqlConnection
        Dim login = DatabaseTestUi.DefaultForm("LoginForm1")
        Dim text As String = PeldaTec.My.MySettings.Default.PELDATECConnectionString1
        text = Replace(Replace(Replace(Replace(text, "XXX", login.Servername), "YYY", login.DBPeldaTecName), "ZZZ", login.Port), "PPP", login.PWRenverelMgtuser)
        Dim con As New MySqlConnection(text)
        con.Open()
        Return con
    End Function

    ''' <summary>Runs a statement with the values @p0, @p1, … and returns the first field.</summary>
    Protected Shared Function Execute(sql As String, ParamArray values() As Object) As Object
        Using con = Connection()
            Dim cmd As New MySqlCommand(sql, con)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>The rows of a query with the values @p0, @p1, ….</summary>
    Protected Shared Function Rows(sql As String, ParamArray values() As Object) As DataTable
        Using con = Connection()
            Dim cmd As New MySqlCommand(sql, con)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim table As New DataTable()
            Using reader = cmd.ExecuteReader()
                table.Load(reader)
            End Using
            Return table
        End Using
    End Function

    ''' <summary>A Konfiguration field (docpath or Alias_Inhalt) of the named row.</summary>
    Protected Shared Function Setting(column As String, name As String) As String
        Dim value = Execute("SELECT " & column & " FROM Konfiguration WHERE Name=@p0", name)
        Return If(IsDBNull(value) OrElse value Is Nothing, Nothing, value.ToString())
    End Function

    Protected Shared Sub SetSetting(column As String, name As String, value As String)
        Execute("UPDATE Konfiguration SET " & column & "=@p1 WHERE Name=@p0", name, If(value, CObj(DBNull.Value)))
    End Sub

    ''' <summary>
    ''' The payment method the imports book transfers under (the database's seed rows lack it);
    ''' returns whether it had to be added.
    ''' </summary>
    Protected Shared Function EnsureTransferMethod() As Boolean
        If Convert.ToInt64(Execute("SELECT COUNT(*) FROM Zahlungsmethode WHERE Zahlungsmethode='Überweisung'")) > 0 Then Return False
        Execute("INSERT INTO Zahlungsmethode (Zahlungsmethode,Beschreibung,Status) VALUES ('Überweisung','Zahlung durch Überweisung','aktiv')")
        Return True
    End Function

    Protected Shared Sub DropTransferMethod(added As Boolean)
        If added Then Execute("DELETE FROM Zahlungsmethode WHERE Zahlungsmethode='Überweisung'")
    End Sub

    ''' <summary>
    ''' The program's folder holds DATA and DATA/Import (its build makes them): the import copies
    ''' bank files there, and the CSV imports' file dialogs start there.
    ''' </summary>
    Protected Shared Sub MakeDataFolders()
        Directory.CreateDirectory(Path.Combine("DATA", "Import"))
    End Sub

    ''' <summary>A file of the test data, copied beside the tests.</summary>
    Protected Shared Function TestFile(name As String) As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TestData", name)
    End Function

    ''' <summary>
    ''' Shows the window as the main window's tree does (modal, from its default instance), runs
    ''' the steps while it is open, and closes it. Each step runs while the dialogs it opens are
    ''' answered: a file dialog gets the given file typed into its name box and „Open" clicked,
    ''' any other dialog is closed with OK.
    ''' </summary>
    Protected Shared Sub WorkWindow(window As Form, file As String, ParamArray steps() As Action(Of Form))
        Dim failure As Exception = Nothing
        AddHandler window.Shown,
            Sub()
                Try
                    For Each [step] In steps
                        [step](window)
                    Next
                Catch ex As Exception
                    failure = ex
                End Try
                window.Close()
            End Sub
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' The dialog on top; one that opened another waits for it.
                Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso f.Modal AndAlso f IsNot window)
                If dialog Is Nothing Then Return
                Dim name = FileNameBox(dialog)
                If name IsNot Nothing Then
                    ' Mono rewrites its list of recently used files without truncating it, so an
                    ' earlier run's list can leave it unreadable and the dialog's Open fails.
                    IO.File.Delete(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".recently-used"))
                    name.Text = file
                    DirectCast(dialog.AcceptButton, Button).PerformClick()
                Else
                    dialog.DialogResult = DialogResult.OK
                    If dialog.Visible Then dialog.Close()
                End If
            End Sub
        timer.Start()
        Try
            window.ShowDialog()
        Finally
            timer.Stop()
            timer.Dispose()
            window.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>The file name box of an open/save dialog, or Nothing for any other dialog.</summary>
    Private Shared Function FileNameBox(dialog As Form) As ComboBox
        If Not dialog.GetType().FullName.StartsWith("System.Windows.Forms.CommonDialog", StringComparison.Ordinal) OrElse dialog.AcceptButton Is Nothing Then Return Nothing
        Return DatabaseTestUi.AllControls(dialog).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
    End Function

    ''' <summary>Picks the entry with the given text in a drop-down list.</summary>
    Protected Shared Sub Choose(list As Telerik.WinControls.UI.RadDropDownList, text As String)
        Dim item = list.Items.First(Function(i) i.Text = text)
        list.SelectedIndex = list.Items.IndexOf(item)
    End Sub
End Class

''' <summary>„Spenden(.STA)": an MT940 statement file becomes donations.</summary>
Public Class BankStatementImportTests
    Inherits ImportExportTestBase
    Implements IClassFixture(Of PeldaTecDatabaseFixture), IDisposable

    ' The statement file's account, its new payer and that payer's IBAN.
    Private Const Account As String = "50010517/3210470011"
    Private Const PayerIban As String = "DE91100000000123456789"
    Private ReadOnly _institution As Integer
    Private ReadOnly _methodAdded As Boolean
    Private ReadOnly _importFolder As String

    Public Sub New(fixture As PeldaTecDatabaseFixture)
        Clear()
        _methodAdded = EnsureTransferMethod()
        MakeDataFolders()
        ' The bank files lie in the import folder the file dialog starts in.
        _importFolder = Setting("docpath", "Importpfad")
        SetSetting("docpath", "Importpfad", Path.GetDirectoryName(TestFile("Kontoauszug.sta")) & "/")
        Execute("INSERT INTO Einrichtung (Name,Beschreibung,Spendenkonto,Status) VALUES ('Kontoauszug-Test','Spendenkonto des Tests','3210470011','aktiv')")
        _institution = Convert.ToInt32(Execute("SELECT MAX(id) FROM Einrichtung WHERE Name='Kontoauszug-Test'"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clear()
        DropTransferMethod(_methodAdded)
        SetSetting("docpath", "Importpfad", _importFolder)
    End Sub

    ''' <summary>Removes what the statement file leaves: its donations, its new payer, its last import date.</summary>
    Private Shared Sub Clear()
        Execute("DELETE FROM Spenden WHERE IBAN=@p0", PayerIban)
        Execute("DELETE FROM Spenden WHERE EinrichtungID IN (SELECT id FROM Einrichtung WHERE Name='Kontoauszug-Test')")
        Execute("DELETE FROM Kontaktliste WHERE Vorname='Paula' AND Name='Neumann'")
        Execute("DELETE FROM Lastimport WHERE Konto=@p0", Account)
        Execute("DELETE FROM Einrichtung WHERE Name='Kontoauszug-Test'")
    End Sub

    Private Shared Function Import() As (Preview As DataTable, Title As String, Result As String)
        Dim preview As DataTable = Nothing, title = "", result = ""
        WorkWindow(DatabaseTestUi.DefaultForm("Bankimport"), TestFile("Kontoauszug.sta"),
            Sub(w)
                DirectCast(DatabaseTestUi.Part(w, "RadButton2"), Button).PerformClick()
                Dim grid = DirectCast(DatabaseTestUi.Part(w, "RadGridView1"), Telerik.WinControls.UI.RadGridView)
                preview = DirectCast(grid.DataSource, DataTable)
                title = grid.TitleText
            End Sub,
            Sub(w)
                DirectCast(DatabaseTestUi.Part(w, "RadButton1"), Button).PerformClick()
                result = DatabaseTestUi.Part(w, "RadTextBox2").Text
            End Sub)
        Return (preview, title, result)
    End Function

    <Fact>
    Public Sub Statement_file_is_previewed_and_imported_and_a_new_payer_becomes_a_contact()
        Dim run = Import()

        ' Preview: the two credit transfers of the new payer, the debit and the PayPal collection
        ' marked as not imported.
        Assert.Equal("Vorschau (2 von 4 Datensätze werden importiert ...)", run.Title)
        Assert.Equal({"40.00", "120.00", "25.00", "80.00"}, run.Preview.Rows.Cast(Of DataRow)().Select(Function(r) r("Betrag").ToString()).ToArray())
        Assert.Equal("*** KEIN IMPORT ***", run.Preview.Rows(1)("Kontoinhaber").ToString())
        Assert.Equal("*** KEIN IMPORT ***", run.Preview.Rows(3)("Kontoinhaber").ToString())

        Assert.Equal("Importergebnis: OK", run.Result)
        ' The payer was unknown: the import made a contact of the name on the statement.
        Dim contacts = Rows("SELECT id, Anr_Titel, Status FROM Kontaktliste WHERE Vorname='Paula' AND Name='Neumann'")
        Assert.Equal(1, contacts.Rows.Count)
        Assert.Equal("aktiv", contacts.Rows(0)("Status").ToString())
        Dim contact = Convert.ToInt32(contacts.Rows(0)("id"))
        ' Both credit transfers are that contact's donations: the second one found her through the
        ' IBAN of the first.
        Dim donations = Rows("SELECT * FROM Spenden WHERE EinrichtungID=@p0 ORDER BY Tag_der_Zuwendung", _institution)
        Assert.Equal(2, donations.Rows.Count)
        For Each row As DataRow In donations.Rows
            Assert.Equal(contact, Convert.ToInt32(row("KontaktID")))
            Assert.Equal(PayerIban, row("IBAN").ToString())
            Assert.Equal("Paula Neumann", row("Kontoinhaber").ToString())
            Assert.Equal(Execute("SELECT id FROM Zahlungsmethode WHERE Zahlungsmethode='Überweisung'"), row("ZahlungsmethodeID"))
            Assert.Equal(Execute("SELECT id FROM Kampagnen WHERE Bezeichnung='Bankimport'"), row("KampagnenID"))
        Next
        Assert.Equal(New Date(2024, 3, 14), donations.Rows(0)("Tag_der_Zuwendung"))
        Assert.Equal(40.0, Convert.ToDouble(donations.Rows(0)("Betrag")), 2)
        Assert.Equal("Spende fuer die Kleiderkammer", donations.Rows(0)("Bemerkungen").ToString())
        Assert.Equal(New Date(2024, 3, 15), donations.Rows(1)("Tag_der_Zuwendung"))
        Assert.Equal(25.0, Convert.ToDouble(donations.Rows(1)("Betrag")), 2)
        ' The account's last import is the value date of the last donation booked.
        Assert.Equal(New Date(2024, 3, 15), Execute("SELECT Last_Import FROM Lastimport WHERE Konto=@p0", Account))
    End Sub

    <Fact>
    Public Sub Statement_whose_first_donation_is_not_after_the_last_import_is_skipped_whole()
        ' The account was imported up to the first statement's day; the file's second statement is later.
        Execute("INSERT INTO Lastimport (Konto,Last_Import) VALUES (@p0,'2024-03-14')", Account)

        Dim run = Import()

        Assert.Equal("Importergebnis: Daten für Bankkonto bereits importiert. Letztes Datum ist 14.03.2024", run.Result)
        Assert.Equal(0L, Execute("SELECT COUNT(*) FROM Spenden WHERE EinrichtungID=@p0", _institution))
        Assert.Equal(0L, Execute("SELECT COUNT(*) FROM Kontaktliste WHERE Vorname='Paula' AND Name='Neumann'"))
        Assert.Equal(New Date(2024, 3, 14), Execute("SELECT Last_Import FROM Lastimport WHERE Konto=@p0", Account))
    End Sub

End Class

''' <summary>„Spenden(.CSV)": a donation export of the web form (RaiseNow) or of the bank becomes donations.</summary>
Public Class DonationCsvImportTests
    Inherits ImportExportTestBase
    Implements IClassFixture(Of PeldaTecDatabaseFixture), IDisposable

    ' The Lastimport key of the bank format, and the IBANs of its file.
    Private Const BankKey As String = "29070024/884501801"
    Private Shared ReadOnly BankIbans As String() = {"DE27100777770209299700", "DE68210501700012345678", "DE44500105175407324931"}
    Private ReadOnly _bankLastImport As Object
    Private ReadOnly _hospiceMade As Boolean
    Private ReadOnly _methodAdded As Boolean

    Public Sub New(fixture As PeldaTecDatabaseFixture)
        _methodAdded = EnsureTransferMethod()
        MakeDataFolders()
        _bankLastImport = Execute("SELECT Last_Import FROM Lastimport WHERE Konto=@p0", BankKey)
        _hospiceMade = Convert.ToInt64(Execute("SELECT COUNT(*) FROM Einrichtung WHERE Name='Hospiz Dalrilin'")) = 0
        Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clear()
        If _hospiceMade Then Execute("DELETE FROM Einrichtung WHERE Name='Hospiz Dalrilin'")
        If _bankLastImport IsNot Nothing Then Execute("INSERT INTO Lastimport (Konto,Last_Import) VALUES (@p0,@p1)", BankKey, _bankLastImport)
        DropTransferMethod(_methodAdded)
    End Sub

    ''' <summary>Removes the donors and donations the two files make, and the tests' own rows.</summary>
    Private Shared Sub Clear()
        Dim donors = "(Vorname='Greta' AND Name='Webspenderin') OR (Vorname='Ole' AND Name='Abgelehnt') OR (Vorname='Hans' AND Name='Bestandsspender') OR (Vorname='Nora' AND Name='Neu') OR (Vorname='Max' AND Name='Bankspender') OR (Vorname IN ('','M.') AND Name='Bankspender')"
        Execute("DELETE FROM Spenden WHERE KontaktID IN (SELECT id FROM Kontaktliste WHERE " & donors & ")")
        Execute("DELETE FROM Bankdaten WHERE KontaktID IN (SELECT id FROM Kontaktliste WHERE " & donors & ")")
        Execute("DELETE FROM Kontaktliste WHERE " & donors)
        Execute("DELETE FROM Spenden WHERE IBAN IN (@p0,@p1,@p2)", BankIbans(0), BankIbans(1), BankIbans(2))
        Execute("DELETE FROM Lastimport WHERE Konto=@p0 OR Konto IN (SELECT CONCAT('Webkonto ',id) FROM Einrichtung WHERE Name='Webimport-Test')", BankKey)
        Execute("DELETE FROM Kontaktliste WHERE Vorname='' AND Name='' AND Firma='' AND id IN (SELECT KontaktID FROM Spenden WHERE EinrichtungID IN (SELECT id FROM Einrichtung WHERE Name='Webimport-Test'))")
        Execute("DELETE FROM Spenden WHERE EinrichtungID IN (SELECT id FROM Einrichtung WHERE Name='Webimport-Test')")
        Execute("DELETE FROM Einrichtung WHERE Name='Webimport-Test'")
    End Sub

    Private Shared Function NewContact(first As String, last As String) As Integer
        Execute("INSERT INTO Kontaktliste (Anr_Titel,Vorname,Name,Firma,Ort,Status) VALUES ('',@p0,@p1,'','Altstadt','aktiv')", first, last)
        Return Convert.ToInt32(Execute("SELECT MAX(id) FROM Kontaktliste WHERE Vorname=@p0 AND Name=@p1", first, last))
    End Function

    Private Shared Function Import(format As String, institution As String, file As String) As (Preview As DataTable, Result As String)
        Dim preview As DataTable = Nothing, result = ""
        WorkWindow(DatabaseTestUi.DefaultForm("Webimport"), TestFile(file),
            Sub(w)
                Choose(DatabaseTestUi.Part(w, "RadDropDownList3"), institution)
                Choose(DatabaseTestUi.Part(w, "RadDropDownList1"), format)
                DirectCast(DatabaseTestUi.Part(w, "RadButton1"), Button).PerformClick()
                preview = DirectCast(DirectCast(DatabaseTestUi.Part(w, "RadGridView1"), Telerik.WinControls.UI.RadGridView).DataSource, DataTable)
            End Sub,
            Sub(w)
                DirectCast(DatabaseTestUi.Part(w, "RadButton2"), Button).PerformClick()
                result = DatabaseTestUi.Part(w, "RadTextBox2").Text
            End Sub)
        Return (preview, result)
    End Function

    <Fact>
    Public Sub RaiseNow_file_books_the_succeeded_donations_and_makes_or_updates_their_donors()
        Execute("INSERT INTO Einrichtung (Name,Beschreibung,Status) VALUES ('Webimport-Test','Webspenden des Tests','aktiv')")
        Dim institution = Convert.ToInt32(Execute("SELECT MAX(id) FROM Einrichtung WHERE Name='Webimport-Test'"))
        Dim known = NewContact("Hans", "Bestandsspender")

        Dim run = Import("RaiseNow", "Webimport-Test", "RaiseNow.csv")

        Assert.Equal(3, run.Preview.Rows.Count)
        Assert.Equal("Importergebnis: OK", run.Result)
        Dim donations = Rows("SELECT * FROM Spenden WHERE EinrichtungID=@p0 ORDER BY Tag_der_Zuwendung", institution)
        Assert.Equal(2, donations.Rows.Count)
        ' The known donor, found by name: his donation, and his contact updated from the file.
        Dim hans = donations.Rows(0)
        Assert.Equal(known, Convert.ToInt32(hans("KontaktID")))
        Assert.Equal(25.0, Convert.ToDouble(hans("Betrag")), 2)
        Assert.Equal(New Date(2024, 3, 18), hans("Tag_der_Zuwendung"))
        Assert.Equal(Execute("SELECT id FROM Zahlungsmethode WHERE Zahlungsmethode='PayPal'"), hans("ZahlungsmethodeID"))
        Assert.Equal(Execute("SELECT id FROM Kampagnen WHERE Bezeichnung='Webspende'"), hans("KampagnenID"))
        Assert.Equal("Hans Bestandsspender", hans("Kontoinhaber").ToString())
        Assert.Contains("Re.-Nr. c8a1f0e2-rn-20240318", hans("Bemerkungen").ToString())
        Assert.Contains("Spendenquittung: Nein", hans("Bemerkungen").ToString())
        ' No receipt asked for: the receipt date is the "none" date.
        Assert.Equal(New Date(1900, 1, 1), hans("Spendenbesch_am"))
        Dim updated = Rows("SELECT * FROM Kontaktliste WHERE id=@p0", known).Rows(0)
        Assert.Equal("Herr", updated("Anr_Titel").ToString())
        Assert.Equal("München", updated("Ort").ToString())
        Assert.Equal("hans.bestandsspender@example.org", updated("Email").ToString())
        ' The new donor became a contact with the file's address.
        Dim greta = donations.Rows(1)
        Dim made = Rows("SELECT * FROM Kontaktliste WHERE Vorname='Greta' AND Name='Webspenderin'")
        Assert.Equal(1, made.Rows.Count)
        Assert.Equal(Convert.ToInt32(made.Rows(0)("id")), Convert.ToInt32(greta("KontaktID")))
        Assert.Equal("Frau", made.Rows(0)("Anr_Titel").ToString())
        Assert.Equal("Lindenweg 7", made.Rows(0)("Adresse").ToString())
        Assert.Equal("Hinterhaus", made.Rows(0)("Adresse_Zusatz").ToString())
        Assert.Equal("10115", made.Rows(0)("PLZ").ToString())
        Assert.Equal("greta.webspenderin@example.org", made.Rows(0)("Email").ToString())
        Assert.Equal("Sehr geehrte Frau Webspenderin,", made.Rows(0)("Webseite").ToString().Trim())
        Assert.Equal(50.0, Convert.ToDouble(greta("Betrag")), 2)
        Assert.Equal(New Date(2024, 3, 20), greta("Tag_der_Zuwendung"))
        Assert.Contains("Für die Jugendarbeit", greta("Bemerkungen").ToString())
        Assert.True(IsDBNull(greta("Spendenbesch_am")))
        ' The failed payment made neither donation nor contact.
        Assert.Equal(0L, Execute("SELECT COUNT(*) FROM Kontaktliste WHERE Vorname='Ole' AND Name='Abgelehnt'"))
        ' The facility's web account was imported up to the file's first (newest) date.
        Assert.Equal(New Date(2024, 3, 20), Execute("SELECT Last_Import FROM Lastimport WHERE Konto=@p0", "Webkonto " & institution))
    End Sub

    <Fact>
    Public Sub Bank_csv_books_the_credit_transfers_matching_donors_by_IBAN()
        If _hospiceMade Then Execute("INSERT INTO Einrichtung (Name,Beschreibung,Status) VALUES ('Hospiz Dalrilin','Hospiz','aktiv')")
        Dim institution = Convert.ToInt32(Execute("SELECT MIN(id) FROM Einrichtung WHERE Name='Hospiz Dalrilin'"))
        ' A donor known by the account, under another name than the bank shows.
        Dim known = NewContact("Max", "Bankspender")
        Execute("INSERT INTO Bankdaten (KontaktID,IBAN) VALUES (@p0,@p1)", known, BankIbans(0))

        Dim run = Import("Deutsche Bank", "Hospiz Dalrilin", "DeutscheBank.csv")

        Assert.Equal(3, run.Preview.Rows.Count)
        Assert.Equal("Importergebnis: OK", run.Result)
        Dim byIban = Rows("SELECT * FROM Spenden WHERE IBAN=@p0", BankIbans(0))
        Assert.Equal(1, byIban.Rows.Count)
        Assert.Equal(known, Convert.ToInt32(byIban.Rows(0)("KontaktID")))
        Assert.Equal(institution, Convert.ToInt32(byIban.Rows(0)("EinrichtungID")))
        Assert.Equal(100.0, Convert.ToDouble(byIban.Rows(0)("Betrag")), 2)
        Assert.Equal(New Date(2024, 3, 21), byIban.Rows(0)("Tag_der_Zuwendung"))
        Assert.Equal("M. Bankspender", byIban.Rows(0)("Kontoinhaber").ToString())
        Assert.Equal("Spende fuer das Hospiz", byIban.Rows(0)("Bemerkungen").ToString())
        ' An unknown account and name: the payer became a contact.
        Dim made = Rows("SELECT id FROM Kontaktliste WHERE Vorname='Nora' AND Name='Neu'")
        Assert.Equal(1, made.Rows.Count)
        Dim nora = Rows("SELECT * FROM Spenden WHERE IBAN=@p0", BankIbans(1))
        Assert.Equal(1, nora.Rows.Count)
        Assert.Equal(Convert.ToInt32(made.Rows(0)("id")), Convert.ToInt32(nora.Rows(0)("KontaktID")))
        Assert.Equal(1250.5, Convert.ToDouble(nora.Rows(0)("Betrag")), 2)
        Assert.Equal(New Date(2024, 3, 20), nora.Rows(0)("Tag_der_Zuwendung"))
        Assert.Equal("Spende Im Gedenken An Erna", nora.Rows(0)("Bemerkungen").ToString())
        ' The outgoing transfer is no donation.
        Assert.Equal(0L, Execute("SELECT COUNT(*) FROM Spenden WHERE IBAN=@p0", BankIbans(2)))
        Assert.Equal(New Date(2024, 3, 22), Execute("SELECT Last_Import FROM Lastimport WHERE Konto=@p0", BankKey))
    End Sub

    <Fact>
    Public Sub RaiseNow_donation_without_any_name_becomes_a_new_contact_not_the_first_one()
        Execute("INSERT INTO Einrichtung (Name,Beschreibung,Status) VALUES ('Webimport-Test','Webspenden des Tests','aktiv')")
        Dim institution = Convert.ToInt32(Execute("SELECT MAX(id) FROM Einrichtung WHERE Name='Webimport-Test'"))
        ' A donation given without salutation, names or company.
        Dim lines = File.ReadAllLines(TestFile("RaiseNow.csv"))
        File.WriteAllLines(TestFile("RaiseNow-anonym.csv"), {lines(0), """c8a1f0e2-rn-20240321"",""2024-03-21 08:00:00"",""SUCCEEDED"",""10.00"",""EUR"",""0.40"",""card"","""","""","""","""","""","""","""","""","""","""",""DE"",""false"","""",""Spendenformular"",""tp-4711"""})

        Dim run = Import("RaiseNow", "Webimport-Test", "RaiseNow-anonym.csv")

        Assert.Equal("Importergebnis: OK", run.Result)
        Dim donor = Rows("SELECT * FROM Kontaktliste WHERE id=(SELECT KontaktID FROM Spenden WHERE EinrichtungID=@p0)", institution).Rows(0)
        Assert.Equal("", donor("Vorname").ToString() & donor("Name").ToString() & donor("Firma").ToString())
    End Sub

    <Fact>
    Public Sub RaiseNow_file_stopped_by_an_invalid_amount_can_be_imported_again()
        Execute("INSERT INTO Einrichtung (Name,Beschreibung,Status) VALUES ('Webimport-Test','Webspenden des Tests','aktiv')")
        Dim institution = Convert.ToInt32(Execute("SELECT MAX(id) FROM Einrichtung WHERE Name='Webimport-Test'"))
        ' The newest donation, booked last, has no amount.
        File.WriteAllText(TestFile("RaiseNow-ohne-Betrag.csv"), File.ReadAllText(TestFile("RaiseNow.csv")).Replace(""",""SUCCEEDED"",""50.00"",""", """,""SUCCEEDED"","""","""))

        Dim run = Import("RaiseNow", "Webimport-Test", "RaiseNow-ohne-Betrag.csv")

        Assert.Contains("Ungültiger Betrag", run.Result)
        Assert.Equal(0L, Execute("SELECT COUNT(*) FROM Lastimport WHERE Konto=@p0", "Webkonto " & institution))
    End Sub

    <Fact>
    Public Sub Bank_csv_stopped_by_a_refused_booking_can_be_imported_again()
        If _hospiceMade Then Execute("INSERT INTO Einrichtung (Name,Beschreibung,Status) VALUES ('Hospiz Dalrilin','Hospiz','aktiv')")
        ' The database refuses the donation of the second transfer.
        Execute("CREATE TRIGGER Webimport_Test_Fehler BEFORE INSERT ON Spenden FOR EACH ROW " &
                "IF NEW.IBAN = 'DE27100777770209299700' THEN SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'abgelehnt'; END IF")
        Dim run As (Preview As DataTable, Result As String)
        Try
            run = Import("Deutsche Bank", "Hospiz Dalrilin", "DeutscheBank.csv")
        Finally
            Execute("DROP TRIGGER Webimport_Test_Fehler")
        End Try

        Assert.Contains("abgelehnt", run.Result)
        Assert.Equal(0L, Execute("SELECT COUNT(*) FROM Lastimport WHERE Konto=@p0", BankKey))
    End Sub

    <Fact>
    Public Sub Bank_csv_payer_of_a_single_name_becomes_a_contact_with_his_donation()
        If _hospiceMade Then Execute("INSERT INTO Einrichtung (Name,Beschreibung,Status) VALUES ('Hospiz Dalrilin','Hospiz','aktiv')")
        File.WriteAllText(TestFile("DeutscheBank-Einzelname.csv"), File.ReadAllText(TestFile("DeutscheBank.csv")).Replace(";M. BANKSPENDER;", ";BANKSPENDER;"))

        Dim run = Import("Deutsche Bank", "Hospiz Dalrilin", "DeutscheBank-Einzelname.csv")

        Assert.Equal("Importergebnis: OK", run.Result)
        Assert.Equal(1L, Execute("SELECT COUNT(*) FROM Spenden WHERE KontaktID=(SELECT MAX(id) FROM Kontaktliste WHERE Name='Bankspender' AND Vorname='')"))
    End Sub

    <Fact>
    Public Sub Exports_overlapping_the_last_import_book_only_the_rows_after_it()
        ' The web account was imported up to Hans's donation day, the bank account up to Nora's.
        Execute("INSERT INTO Einrichtung (Name,Beschreibung,Status) VALUES ('Webimport-Test','Webspenden des Tests','aktiv')")
        Dim institution = Convert.ToInt32(Execute("SELECT MAX(id) FROM Einrichtung WHERE Name='Webimport-Test'"))
        Execute("INSERT INTO Lastimport (Konto,Last_Import) VALUES (@p0,'2024-03-18')", "Webkonto " & institution)
        If _hospiceMade Then Execute("INSERT INTO Einrichtung (Name,Beschreibung,Status) VALUES ('Hospiz Dalrilin','Hospiz','aktiv')")
        Execute("INSERT INTO Lastimport (Konto,Last_Import) VALUES (@p0,'2024-03-20')", BankKey)

        Assert.Equal("Importergebnis: OK", Import("RaiseNow", "Webimport-Test", "RaiseNow.csv").Result)
        Assert.Equal("Importergebnis: OK", Import("Deutsche Bank", "Hospiz Dalrilin", "DeutscheBank.csv").Result)

        Assert.Equal({New Date(2024, 3, 20)}, Rows("SELECT Tag_der_Zuwendung FROM Spenden WHERE EinrichtungID=@p0", institution).Rows.Cast(Of DataRow)().Select(Function(r) CDate(r(0))))
        Assert.Equal(1L, Execute("SELECT COUNT(*) FROM Spenden WHERE IBAN=@p0", BankIbans(0)))
        Assert.Equal(0L, Execute("SELECT COUNT(*) FROM Spenden WHERE IBAN=@p0", BankIbans(1)))
    End Sub

End Class
