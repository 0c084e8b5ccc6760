' The master-data, migration and article jobs of „Import/Export" through the program's own windows:
' a CSV file into a chosen table and note files into contact folders, a SQL Server table into
' MariaDB (the TDS stand-in on 127.0.0.1:1433), the supplier's price list over FTP (the FTP stand-in
' on 127.0.0.1:2121) into the article tables, and the Shopify export files.
Imports System.Globalization
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.FileIO

''' <summary>„Stammdaten(.CSV)": rows of a CSV file into the chosen table, or note files into contact folders.</summary>
Public Class MasterDataCsvImportTests
    Inherits ImportExportTestBase
    Implements IClassFixture(Of PeldaTecDatabaseFixture), IDisposable

    ''' <summary>
    ''' A GUID makes the folder unique to this test instance, so runs cannot collide. Dispose
    ''' deletes the folder again.
    ''' </summary>
    Private ReadOnly _notesFolder As String = Path.Combine(Path.GetTempPath(), "peldatec-notizen-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _contactFolder As String

    Public Sub New(fixture As PeldaTecDatabaseFixture)
        ' The current contact-folder root is saved here because the note test repoints it. Dispose
        ' writes the saved value back.
        _contactFolder = Setting("docpath", "Kontaktlink8")
        MakeDataFolders()
        ' Clear runs before each test as well as after it. Rows left by an aborted earlier run
        ' would otherwise change the counts the tests assert.
        Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clear()
        SetSetting("docpath", "Kontaktlink8", _contactFolder)
        If Directory.Exists(_notesFolder) Then Directory.Delete(_notesFolder, True)
    End Sub

    Private Shared Sub Clear()
        ' One statement matches the rows of the contact CSV by their Name and the two note
        ' recipients by their numbers.
        Execute("DELETE FROM Kontaktliste WHERE Name='Stammdatenimport' OR CuraPatNr IN ('CSV-2001','CSV-2002')")
    End Sub

    ''' <summary>
    ''' The CSV-import window runs in two phases handed to WorkWindow. First the target table is
    ''' picked and RadButton1 loads the file into the preview grid, whose DataTable is captured.
    ''' Then RadButton2 runs the import and the log in RadTextBox2 is read. The preview must come
    ''' first, because the import works on the loaded file.
    ''' </summary>
    Private Shared Function Import(table As String, file As String) As (Preview As DataTable, Result As String)
        Dim preview As DataTable = Nothing, result = ""
        WorkWindow(DatabaseTestUi.DefaultForm("Csvimport"), TestFile(file),
            Sub(w)
                Choose(DatabaseTestUi.Part(w, "RadDropDownList3"), table)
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
    Public Sub Contact_csv_rows_become_contacts()
        Dim run = Import("Kontaktliste", "Kontaktliste.csv")

        Assert.Equal(2, run.Preview.Rows.Count)
        ' The exact log text is checked: the count of rows processed, an empty result section and
        ' the end marker.
        Assert.Equal("Datensätze bearbeitet: 2" & vbCrLf & "Importergebnis: " & vbCrLf & "*** Import beendet ***", run.Result)
        ' Ordering by CuraPatNr puts CSV-1001 at index 0 and CSV-1002 at index 1.
        Dim contacts = Rows("SELECT * FROM Kontaktliste WHERE Name='Stammdatenimport' ORDER BY CuraPatNr")
        Assert.Equal(2, contacts.Rows.Count)
        Dim ilse = contacts.Rows(0)
        Assert.Equal({"Frau", "Ilse", "", "Am Anger 3", "99084", "Erfurt", "DE", "ilse.stammdatenimport@example.org", "CSV-1001", "aktiv"},
                     {"Anr_Titel", "Vorname", "Firma", "Adresse", "PLZ", "Ort", "Land", "Email", "CuraPatNr", "Status"}.Select(Function(c) ilse(c).ToString()).ToArray())
        Dim joerg = contacts.Rows(1)
        Assert.Equal({"Herr", "Jörg", "Jörg Stammdatenimport GmbH", "04109", "Leipzig", "CSV-1002", "gesperrt"},
                     {"Anr_Titel", "Vorname", "Firma", "PLZ", "Ort", "CuraPatNr", "Status"}.Select(Function(c) joerg(c).ToString()).ToArray())
        ' The file's ID is not taken over: the table numbers its rows itself.
        Assert.NotEqual(17, Convert.ToInt32(joerg("id")))
    End Sub

    <Fact>
    Public Sub Note_files_are_copied_into_the_folders_of_their_contacts()
        ' The contact folders' root holds the exported note files in "files".
        CopyFolder(TestFile("Notizen"), _notesFolder)
        ' A trailing slash is stored with the root, and each contact's folder is named by its id
        ' under it. The notes lambda below looks in exactly that place.
        SetSetting("docpath", "Kontaktlink8", _notesFolder & "/")
        ' These two contacts carry the numbers the note CSV refers to, and their generated ids
        ' name the folders the notes must land in.
        Dim first = NewPatient("CSV-2001"), second = NewPatient("CSV-2002")

        Dim run = Import("Notizen", "Notizen.csv")

        Assert.Equal("Datensätze bearbeitet: 2" & vbCrLf & "Importergebnis: " & vbCrLf & "*** Import der Notizen aus NAV beendet ***", run.Result)
        ' The lambda lists the file names in a contact's folder, sorted so the comparison does not
        ' depend on directory order.
        Dim notes = Function(id As Integer) Directory.GetFiles(Path.Combine(_notesFolder, id.ToString(CultureInfo.InvariantCulture))).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray()
        Assert.Equal({"Notiz_1.txt", "Notiz_2.txt"}, notes(first))
        Assert.Equal({"Notiz_1.txt"}, notes(second))
        ' Comparing content shows the renaming: the source file N100_2.txt ends up as Notiz_2.txt
        ' in the first contact's folder.
        Assert.Equal(File.ReadAllText(Path.Combine(_notesFolder, "files", "N100_2.txt")), File.ReadAllText(Path.Combine(_notesFolder, first.ToString(CultureInfo.InvariantCulture), "Notiz_2.txt")))
        Assert.Equal(File.ReadAllText(Path.Combine(_notesFolder, "files", "N200_1.txt")), File.ReadAllText(Path.Combine(_notesFolder, second.ToString(CultureInfo.InvariantCulture), "Notiz_1.txt")))
    End Sub

    ''' <summary>
    ''' The new contact's id is read back by its number. This relies on the number being unique,
    ''' which Clear ensures before each test.
    ''' </summary>
    Private Shared Function NewPatient(number As String) As Integer
        Execute("INSERT INTO Kontaktliste (Anr_Titel,Vorname,Name,CuraPatNr,Status) VALUES ('','Notiz','Empfänger',@p0,'aktiv')", number)
        Return Convert.ToInt32(Execute("SELECT id FROM Kontaktliste WHERE CuraPatNr=@p0", number))
    End Function

    Private Shared Sub CopyFolder(source As String, target As String)
        ' Prepending the source folder makes the root of the target exist even when there are no
        ' subfolders. All folders are created before any file is copied into them.
        For Each folder In Directory.GetDirectories(source, "*", IO.SearchOption.AllDirectories).Prepend(source)
            ' Each target path is made by replacing the source prefix in the full path.
            Directory.CreateDirectory(folder.Replace(source, target))
        Next
        For Each f In Directory.GetFiles(source, "*", IO.SearchOption.AllDirectories)
            ' File.Copy is called without overwrite, which works because the target folder is new
            ' for each test instance.
            File.Copy(f, f.Replace(source, target))
        Next
    End Sub

    <Fact>
    Public Sub A_row_with_a_date_that_cannot_be_read_does_not_stop_the_rows_after_it()
        Dim file = Path.Combine(Path.GetTempPath(), "peldatec-kontakte-" & Guid.NewGuid().ToString("N") & ".csv")
        ' The first data row carries 31.02.2021, a date that does not exist, while the second
        ' row's date is valid.
        IO.File.WriteAllLines(file, {"KontaktID;Kontoinhaber;IBAN;Mandat_vom",
                                     "0;Ilse Stammdatenimport;DE02120300000000202051;31.02.2021",
                                     "0;Jan Stammdatenimport;DE02120300000000202051;07.03.2021"})
        Try
            Dim run = Import("Bankdaten", file)

            ' Both rows still count as processed, even though the first one is not stored.
            Assert.StartsWith("Datensätze bearbeitet: 2" & vbCrLf, run.Result)
            ' The row with the impossible date leaves nothing in Bankdaten, yet the row after it
            ' is stored with its date.
            Assert.Equal(0L, Execute("SELECT COUNT(*) FROM Bankdaten WHERE Kontoinhaber='Ilse Stammdatenimport'"))
            Assert.Equal(New Date(2021, 3, 7), Convert.ToDateTime(Execute("SELECT Mandat_vom FROM Bankdaten WHERE Kontoinhaber='Jan Stammdatenimport'")))
        Finally
            IO.File.Delete(file)
            ' The LIKE pattern removes both rows, whatever the import managed to store.
            Execute("DELETE FROM Bankdaten WHERE Kontoinhaber LIKE '% Stammdatenimport'")
        End Try
    End Sub
End Class

''' <summary>„DB-Migration": a table of a SQL Server database into the same table of PELDATEC.</summary>
Public Class DatabaseMigrationTests
    Inherits ImportExportTestBase
    Implements IClassFixture(Of PeldaTecDatabaseFixture), IDisposable

    Private ReadOnly _lastDonation As Integer

    Public Sub New(fixture As PeldaTecDatabaseFixture)
        ' This is the highest donation id before the test, or 0 on an empty table thanks to
        ' COALESCE. Rows with a greater id are the ones the migration added, and only those are
        ' read back and deleted in Dispose.
        _lastDonation = Convert.ToInt32(Execute("SELECT COALESCE(MAX(id),0) FROM Spenden"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Execute("DELETE FROM Spenden WHERE id>@p0", _lastDonation)
    End Sub

    <Fact>
    Public Sub Donations_of_the_SQL_Server_database_are_copied_into_MariaDB()
        Dim preview = 0, result = ""
        ' The SQL Server stand-in serves the database PELDATEC with a table Spenden of two donations.
        WorkWindow(DatabaseTestUi.DefaultForm("Sql2maria"), Nothing,
            Sub(w)
                ' These are the connection fields of the window, aimed at a SQL Server on port
                ' 1433 of the local machine, with the source database PELDATEC.
                DatabaseTestUi.Part(w, "MSSQLDBServer").Text = "127.0.0.1"
                DatabaseTestUi.Part(w, "Port").Text = "1433"
                DatabaseTestUi.Part(w, "Admin").Text = "sa"
                DatabaseTestUi.Part(w, "AdminPW").Text = "Migration1"
                DatabaseTestUi.Part(w, "DBPeldaTecName").Text = "PELDATEC"
                Choose(DatabaseTestUi.Part(w, "RadDropDownList3"), "Spenden")
                ' RadButton1 loads the chosen source table into the preview grid. Its RowCount
                ' must show the two donations before the import runs.
                DirectCast(DatabaseTestUi.Part(w, "RadButton1"), Button).PerformClick()
                preview = DirectCast(DatabaseTestUi.Part(w, "RadGridView1"), Telerik.WinControls.UI.RadGridView).RowCount
            End Sub,
            Sub(w)
                DirectCast(DatabaseTestUi.Part(w, "RadButton2"), Button).PerformClick()
                result = DatabaseTestUi.Part(w, "RadTextBox2").Text
            End Sub)

        Assert.Equal(2, preview)
        Assert.Equal("Datensätze bearbeitet: 2" & vbCrLf & "Importergebnis: " & vbCrLf & "*** Import beendet ***", result)
        ' Ordering by id makes the 50.00 donation the first copied row and the 125.50 donation the
        ' second.
        Dim copied = Rows("SELECT * FROM Spenden WHERE id>@p0 ORDER BY id", _lastDonation)
        Assert.Equal(2, copied.Rows.Count)
        Dim first = copied.Rows(0), second = copied.Rows(1)
        ' The columns are compared as text. Amounts, dates and the paid flag are checked
        ' separately with typed conversions.
        Assert.Equal({"1", "0", "fünfzig", "1", "1", "1", "Erika Mustermann", "DE02120300000000202051", "", "1"},
                     {"KontaktID", "KampagnenID", "Betrag_in_Worten", "SpendenzweckID", "ZahlungsmethodeID", "SpendenartID", "Kontoinhaber", "IBAN", "Bemerkungen", "EinrichtungID"}.Select(Function(c) first(c).ToString()).ToArray())
        Assert.Equal(50.0, Convert.ToDouble(first("Betrag")), 2)
        Assert.Equal(New Date(2026, 3, 14), first("Tag_der_Zuwendung"))
        Assert.Equal(New Date(2026, 4, 1), first("Spendenbesch_am"))
        Assert.Equal(1UL, Convert.ToUInt64(first("Bezahlt")))
        Assert.Equal(125.5, Convert.ToDouble(second("Betrag")), 2)
        Assert.Equal("Sean O'Connor", second("Kontoinhaber").ToString())
        Assert.Equal("Überweisung, Verwendungszweck fehlt", second("Bemerkungen").ToString())
        ' Dates are taken over as days.
        Assert.Equal(New Date(2026, 5, 2), second("Tag_der_Zuwendung"))
        ' A donation without a receipt date keeps NULL rather than receiving a default date.
        Assert.True(IsDBNull(second("Spendenbesch_am")))
        Assert.Equal(0UL, Convert.ToUInt64(second("Bezahlt")))
    End Sub
End Class

''' <summary>
''' „Artikel-Import" (RENVEREL): the supplier's price list and article texts from its FTP server into
''' Artikelimport and content, and the articles in stock into Artikel; „Shopify-Export": the shop's
''' product and stock files from those articles.
''' </summary>
Public Class ArticleImportExportTests
    Inherits ImportExportTestBase
    Implements IClassFixture(Of PeldaTecDatabaseFixture), IDisposable

    ''' <summary>
    ''' These tables are created by the import and the export when they are missing. The ones absent
    ''' at the start are noted in _newTables and dropped again in Dispose.
    ''' </summary>
    Private Shared ReadOnly ImportTables As String() = {"Artikelimport", "content", "shopify_import_article"}
    Private ReadOnly _exportFolder As String = Path.Combine(Path.GetTempPath(), "peldatec-export-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _exportSetting As String
    Private ReadOnly _newTables As String()

    Public Sub New(fixture As PeldaTecDatabaseFixture)
        ' The export path setting is saved before ExportToShopify repoints it to the test folder,
        ' and Dispose restores it.
        _exportSetting = Setting("docpath", "Exportpfad")
        Directory.CreateDirectory(_exportFolder)
        ' The import replaces the articles of the list: the table is kept as it was for the other tests.
        Execute("CREATE OR REPLACE TABLE Artikel_vor_Test AS SELECT * FROM Artikel")
        ' Each name is compared case-insensitively against information_schema for the current
        ' database. Only tables that did not exist yet are recorded, so Dispose never drops a
        ' table that was already there.
        _newTables = ImportTables.Where(Function(t) Convert.ToInt64(Execute("SELECT COUNT(*) FROM information_schema.TABLES WHERE TABLE_SCHEMA=DATABASE() AND LOWER(TABLE_NAME)=LOWER(@p0)", t)) = 0).ToArray()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SetSetting("docpath", "Exportpfad", _exportSetting)
        Directory.Delete(_exportFolder, True)
        ' Artikel is rebuilt from the copy taken in the constructor: the rows are emptied, the
        ' saved rows are reinserted, and then the copy is dropped.
        Execute("DELETE FROM Artikel")
        Execute("INSERT INTO Artikel SELECT * FROM Artikel_vor_Test")
        Execute("DROP TABLE Artikel_vor_Test")
        ' The view Artikelgruppen is dropped as well, but only when the tests themselves created
        ' Artikelimport.
        If _newTables.Contains("Artikelimport") Then Execute("DROP VIEW IF EXISTS Artikelgruppen")
        For Each table In _newTables
            Execute("DROP TABLE IF EXISTS " & table)
        Next
    End Sub

    ''' <summary>Clicks „Start" of the article import and returns its log.</summary>
    Private Shared Function ImportArticles() As String
        Dim log = ""
        ' There is only one phase: the log is read right after the click, so the test expects the
        ' whole import to have run inside it.
        WorkWindow(DatabaseTestUi.DefaultForm("Wortmannimport"), Nothing,
            Sub(w)
                DirectCast(DatabaseTestUi.Part(w, "RadButton1"), Button).PerformClick()
                log = DatabaseTestUi.Part(w, "VTextBox1").Text
            End Sub)
        Return log
    End Function

    ''' <summary>Runs the Shopify export for the listed articles (all when empty) and returns its log.</summary>
    Private Function ExportToShopify(articles As String, noImageUpdate As Boolean) As String
        ' The folder is stored with a trailing slash. The export test below normalises doubled
        ' slashes in the file path the log reports.
        SetSetting("docpath", "Exportpfad", _exportFolder & "/")
        Dim log = ""
        WorkWindow(DatabaseTestUi.DefaultForm("Shopifyexport"), Nothing,
            Sub(w)
                DatabaseTestUi.Part(w, "RadTextBox1").Text = articles
                ' When the box is checked, the image update is left out of the export.
                DirectCast(DatabaseTestUi.Part(w, "RadCheckBox1"), Telerik.WinControls.UI.RadCheckBox).Checked = noImageUpdate
                DirectCast(DatabaseTestUi.Part(w, "RadButton1"), Button).PerformClick()
                log = DatabaseTestUi.Part(w, "VTextBox1").Text
            End Sub)
        Return log
    End Function

    Private Shared Function Article(number As String) As DataRow
        ' Rows(0) throws when the article is missing, which fails the calling test.
        Return Rows("SELECT * FROM Artikelimport WHERE ARTNR=@p0", number).Rows(0)
    End Function

    <Fact>
    Public Sub Price_list_from_the_FTP_server_becomes_articles()
        ' An article of an earlier price list; the shop's own article 9999999 stays.
        Execute("INSERT INTO Artikel (ArtNr,Artikelname,Lager) VALUES (1999999,'Alter Listenartikel',1)")

        Dim log = ImportArticles()

        Assert.Contains("*** Download und Verarbeitung der Artikelbeschreibungen content.csv erfolgreich! ***", log)
        Assert.Contains("*** Download und Verarbeitung der Preisliste productcatalog.csv erfolgreich! ***", log)
        Assert.Contains("*** ENDE ", log)
        ' The relative path shows the downloaded price list is kept under the working directory.
        Assert.True(File.Exists("DATA/Export/Wortmann/productcatalog.csv"))
        Assert.Equal(2L, Execute("SELECT COUNT(*) FROM content"))
        ' The French keyboard is left out; the others are in the import table with the prices the
        ' import works out (outside the reduced-VAT window: 19 %).
        Assert.Equal({"WO1000101", "WO1000202", "WO1000404", "WO1000505"}, Rows("SELECT ARTNR FROM Artikelimport ORDER BY ARTNR").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()).ToArray())
        Dim notebook = Article("WO1000101")
        Assert.Equal("Notebook 15,6 Zoll, 16 GB RAM, 512 GB SSD", notebook("ARTBEZ").ToString())
        Assert.Equal("Prozessor8 Kerne, Speicher16 GB,", notebook("TECH_DATEN").ToString().Trim())
        ' EKPREIS is the list price of 649. The sale prices are derived from it in the lines
        ' below.
        Assert.Equal(649.0, Convert.ToDouble(notebook("EKPREIS")), 3)
        ' Traced: 649 × 1.12 = 726.88, rounded to 726.9, times 1.19 gives 865.011.
        Assert.Equal(Math.Round(649 * 1.12, 1) * 1.19, Convert.ToDouble(notebook("VK3")), 3)
        ' Traced: 649 × 1.18 = 765.82, rounded to 765.8, times 1.19 gives 911.302. VK5 is the same
        ' 765.8 without VAT.
        Assert.Equal(Math.Round(649 * 1.18, 1) * 1.19, Convert.ToDouble(notebook("VK4")), 3)
        Assert.Equal(Math.Round(649 * 1.18, 1), Convert.ToDouble(notebook("VK5")), 3)
        Assert.Equal({"Laptops", "Beispiel AG", "Notebooks", "Business", "120", "4260123450011"},
                     {"GRUPPE1", "HERSTELLER", "GRUPPE2", "GRUPPE3", "LAGER", "EAN"}.Select(Function(c) notebook(c).ToString()).ToArray())
        ' No image in the list: the supplier's image names are made from the article number.
        Assert.Equal("item100010110000.jpg", notebook("BILD").ToString())
        Assert.Equal("item100010120000.jpg|item100010130000.jpg|item100010140000.jpg", notebook("IMAGES").ToString())
        ' When the list does give images, IMAGES holds them joined by "|".
        Assert.Equal("LED2727_seite.jpg|LED2727_hinten.jpg", Article("WO1000202")("IMAGES").ToString())
        ' An offer price is the purchase price less 2.5 %; out of stock is noted as "Nicht".
        Dim mouse = Article("WO1000404")
        ' Traced: 9.9 − 9.9 × 0.025 = 9.9 − 0.2475 = 9.6525.
        Assert.Equal(9.9 - 9.9 * 0.025, Convert.ToDouble(mouse("VK5")), 2)
        Assert.Equal("Nicht", mouse("WARENGR").ToString())
        Assert.Equal("Mäuse", mouse("GRUPPE1").ToString())

        ' Artikel: the old list article is gone, the articles in stock are there.
        Assert.Equal(0L, Execute("SELECT COUNT(*) FROM Artikel WHERE ArtNr=1999999"))
        Assert.Equal(1L, Execute("SELECT COUNT(*) FROM Artikel WHERE ArtNr=9999999"))
        ' The mouse WO1000404, which is out of stock, is missing from Artikel even though it is
        ' present in Artikelimport.
        Dim articles = Rows("SELECT * FROM Artikel WHERE ArtNr>10000 AND ArtNr<>9999999 ORDER BY ArtNr")
        Assert.Equal({1000101L, 1000202L, 1000505L}, articles.Rows.Cast(Of DataRow)().Select(Function(r) Convert.ToInt64(r("ArtNr"))).ToArray())
        Dim stored = articles.Rows(0)
        Assert.Equal("Notebook 15,6 Zoll, 16 GB RAM, 512 GB SSD", stored("Artikelname").ToString())
        Assert.Equal(649D, Convert.ToDecimal(stored("EK-Preis")))
        ' VK-Preis in Artikel is the net price of 765.8, the same as VK5.
        Assert.Equal(CDec(Math.Round(649 * 1.18, 1)), Convert.ToDecimal(stored("VK-Preis")))
        Assert.Equal("Business", stored("Produktgruppe").ToString())
        Assert.Equal("Beispiel AG", stored("Hersteller").ToString().Trim())
        Assert.Equal(19D, Convert.ToDecimal(stored("MWST")))
        ' Letzte_Aenderung is set to the day of the import.
        Assert.Equal(Date.Today, Convert.ToDateTime(stored("Letzte_Aenderung")))
    End Sub

    <Fact>
    Public Sub Sale_prices_take_the_reduced_VAT_inside_its_date_window()
        ' The program reads its settings once per run: the import runs as a program started with
        ' a reduced-VAT window around today.
        Dim settings = Path.Combine(Path.GetTempPath(), "peldatec-mwst-" & Guid.NewGuid().ToString("N") & ".config")
        ' A copy of this program's configuration is made, with the reduced-VAT window moved to
        ' yesterday through tomorrow in dd.MM.yyyy form.
        Dim config = Xml.Linq.XDocument.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
        For Each add In config.Descendants("add")
            If add.@key = "Date_MWSTa_von" Then add.@value = Date.Today.AddDays(-1).ToString("dd.MM.yyyy", CultureInfo.InvariantCulture)
            If add.@key = "Date_MWSTa_bis" Then add.@value = Date.Today.AddDays(1).ToString("dd.MM.yyyy", CultureInfo.InvariantCulture)
        Next
        config.Save(settings)
        ' The new domain loads the same assemblies from the base directory but reads the copied
        ' configuration file.
        Dim domain = AppDomain.CreateDomain("Mehrwertsteuerfenster", Nothing, New AppDomainSetup With {
            .ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = settings})
        Try
            ' The connection details are read in this domain and passed across. The other domain
            ' has its own static state, so its login form starts without them.
            Dim login = DatabaseTestUi.DefaultForm("LoginForm1")
            ' ArticleImportRun derives from MarshalByRefObject, so this is a proxy and Import runs
            ' inside the other domain.
            Dim run = DirectCast(domain.CreateInstanceAndUnwrap(GetType(ArticleImportRun).Assembly.FullName, GetType(ArticleImportRun).FullName), ArticleImportRun)
            run.Import(login.Servername, login.Port, login.DBPeldaTecName, login.PWRenverelMgtuser)
        Finally
            ' The domain is unloaded and the settings copy is deleted even when the import throws.
            AppDomain.Unload(domain)
            File.Delete(settings)
        End Try

        ' 16 % instead of 19 % on both sale prices; the purchase-side prices stay.
        Dim notebook = Article("WO1000101")
        ' Traced: 726.9 × 1.16 = 843.204 for VK3, and 765.8 × 1.16 = 888.328 for VK4, while VK5
        ' stays at 765.8.
        Assert.Equal(Math.Round(649 * 1.12, 1) * 1.16, Convert.ToDouble(notebook("VK3")), 3)
        Assert.Equal(Math.Round(649 * 1.18, 1) * 1.16, Convert.ToDouble(notebook("VK4")), 3)
        Assert.Equal(Math.Round(649 * 1.18, 1), Convert.ToDouble(notebook("VK5")), 3)
    End Sub

    <Fact>
    Public Sub Shopify_export_writes_both_files_and_loads_the_sync_table()
        ' The export works from the articles the import wrote into Artikel, so the import must run
        ' first.
        ImportArticles()

        Dim log = ExportToShopify("", True)

        ' Single fails unless exactly one file of each kind exists, which holds because the export
        ' folder is new for each test instance.
        Dim products = Directory.GetFiles(_exportFolder, "ShopifyExport_*.csv").Single()
        Dim stock = Directory.GetFiles(_exportFolder, "ShopifyBestandsupdate_*.csv").Single()
        Assert.Contains("Exportdatei " & products.Replace(".csv", "") & ".csv erstellt!", log.Replace("//", "/"))
        Assert.Contains("- ShopifySyn-Tabelle erstellt - ", log)
        ' Only articles with more than 10 in stock, a barcode and an image go to the shop.
        Dim table = Rows("SELECT * FROM shopify_import_article ORDER BY VariantSku")
        Assert.Equal({"WO1000101", "WO1000202"}, table.Rows.Cast(Of DataRow)().Select(Function(r) r("VariantSku").ToString()).ToArray())
        Dim notebook = table.Rows(0)
        Assert.Equal("Notebook 15,6 Zoll, 16 GB RAM, 512 GB SSD", notebook("Title").ToString())
        Assert.Equal("Beispiel AG", notebook("Vendor").ToString())
        Assert.Equal("Notebooks,Notebooks,IMPORT", notebook("Tags").ToString())
        Assert.Equal(120, Convert.ToInt32(notebook("VariantInventoryQty")))
        ' Traced: round(765.8 × 1.19, 1) = round(911.302, 1) = 911.3.
        Assert.Equal(CDec(Math.Round(Math.Round(649 * 1.18, 1) * 1.19, 1)), Convert.ToDecimal(notebook("VariantPrice")))
        Assert.Equal(649D, Convert.ToDecimal(notebook("CostPerItem")))
        Assert.Equal("DENY", notebook("VariantInventoryPolicy").ToString())
        Assert.Equal("https://www.wortmann.de/content/files/images/ProductImages/large/item100010110000.jpg", notebook("VariantImage").ToString())
        Assert.Equal("ACTIVE", notebook("Status").ToString())
        ' Traced: 189.5 × 1.18 = 223.61, rounded to 223.6, times 1.19 gives 266.084, rounded to
        ' 266.1.
        Assert.Equal(CDec(Math.Round(Math.Round(189.5 * 1.18, 1) * 1.19, 1)), Convert.ToDecimal(table.Rows(1)("VariantPrice")))
    End Sub

    <Fact>
    Public Sub Shopify_files_carry_the_shop_columns_and_an_image_row_per_extra_image()
        ImportArticles()

        ' Only WO1000202 is exported, this time with image updates.
        ExportToShopify("WO1000202", False)

        Dim products = ReadCsv(Directory.GetFiles(_exportFolder, "ShopifyExport_*.csv").Single())
        Dim stock = ReadCsv(Directory.GetFiles(_exportFolder, "ShopifyBestandsupdate_*.csv").Single())
        Dim header = products(0)
        ' The header has 52 columns, of which index 25 is Image Src, index 26 is Image Position
        ' and index 51 is Status.
        Assert.Equal(52, header.Length)
        Assert.Equal({"Handle", "Title", "Body (HTML)", "Vendor"}, header.Take(4).ToArray())
        Assert.Equal("Image Src", header(25))
        Assert.Equal("Status", header(51))
        ' The product row, as long as the header, and one row for each extra image.
        Assert.Equal(4, products.Count)
        Assert.Equal(header.Length, products(1).Length)
        ' The header is zipped with the row into a name-to-value map. ToDictionary would throw if
        ' two header names were the same.
        Dim product = products(1).Select(Function(v, i) (header(i), v)).ToDictionary(Function(p) p.Item1, Function(p) p.v)
        Assert.Equal("WO1000202", product("Variant SKU"))
        Assert.StartsWith("WO1000202-Monitor-27-Zoll-IPS", product("Handle"))
        Assert.Equal("Monitore", product("Type"))
        Assert.Equal("el-17-1", product("Product Category"))
        Assert.Equal("75", product("Variant Inventory Qty"))
        Assert.Equal(Math.Round(Math.Round(189.5 * 1.18, 1) * 1.19, 1).ToString(CultureInfo.InvariantCulture), product("Variant Price"))
        Assert.Equal("4260123450028", product("Variant Barcode"))
        Assert.Equal("https://www.wortmann.de/content/files/images/ProductImages/large/LED2727.jpg", product("Image Src"))
        Assert.Equal("1", product("Image Position"))
        ' The cost is written with four decimals and a decimal point.
        Assert.Equal("189.5000", product("Cost per item"))
        Assert.Equal("active", product("Status"))
        ' The description: the technical data, a link to the supplier's page, the manufacturer.
        Assert.StartsWith("<p>&bull; Diagonale68,6 cm, Auflösung2560 x 1440", product("Body (HTML)"))
        Assert.EndsWith("Hersteller<br>Beispiel AG", product("Body (HTML)"))
        Assert.Equal({"https://www.wortmann.de/content/files/images/ProductImages/large/LED2727_seite.jpg", "2"}, {products(2)(25), products(2)(26)})
        Assert.Equal({"https://www.wortmann.de/content/files/images/ProductImages/large/LED2727_hinten.jpg", "3"}, {products(3)(25), products(3)(26)})
        ' Each image row carries the product's handle in column 0, which ties it to the product
        ' row.
        Assert.Equal(product("Handle"), products(3)(0))
        ' The stock file: no image and status columns, the quantity left to the shop (-1).
        Assert.Equal(49, stock(0).Length)
        Assert.DoesNotContain("Image Src", stock(0))
        Assert.Equal(2, stock.Count)
        Assert.Equal(stock(0).Length, stock(1).Length)
        Dim update = stock(1).Select(Function(v, i) (stock(0)(i), v)).ToDictionary(Function(p) p.Item1, Function(p) p.v)
        Assert.Equal("WO1000202", update("Variant SKU"))
        Assert.Equal("-1", update("Variant Inventory Qty"))
        Assert.Equal(product("Variant Price"), update("Variant Price"))
    End Sub

    ''' <summary>The article import of a program run of its own (an application domain with its own settings).</summary>
    Public Class ArticleImportRun
        Inherits MarshalByRefObject

        ''' <summary>
        ''' Runs inside the separate domain. It fills that domain's own login form and then calls
        ''' the shared ImportArticles, which reads the settings of that domain.
        ''' </summary>
        Public Sub Import(server As String, port As String, database As String, password As String)
            Dim login = DatabaseTestUi.DefaultForm("LoginForm1")
            login.Servername = server
            login.Port = port
            login.DBPeldaTecName = database
            login.PWRenverelMgtuser = password
            ImportArticles()
        End Sub
    End Class

    ''' <summary>
    ''' Every line of the file is read as comma-separated UTF-8 with quoted fields, so a comma
    ''' inside quotes stays within its field.
    ''' </summary>
    Private Shared Function ReadCsv(file As String) As List(Of String())
        Dim lines As New List(Of String())
        Using parser As New TextFieldParser(file, Text.Encoding.UTF8) With {.TextFieldType = FieldType.Delimited, .HasFieldsEnclosedInQuotes = True}
            parser.SetDelimiters(",")
            While Not parser.EndOfData
                lines.Add(parser.ReadFields())
            End While
        End Using
        Return lines
    End Function

    <Fact>
    Public Sub A_manufacturer_with_a_comma_keeps_the_columns_of_the_sync_table()
        ImportArticles()
        ' A manufacturer containing a comma would shift the following fields if the sync table
        ' were filled without quoting.
        Execute("UPDATE Artikel SET Hersteller='Beispiel, Nord AG' WHERE ArtNr=1000101")

        ExportToShopify("", True)

        Dim notebook = Rows("SELECT * FROM shopify_import_article WHERE VariantSku='WO1000101'")
        Assert.Equal(1, notebook.Rows.Count)
        Assert.Equal("Beispiel, Nord AG", notebook.Rows(0)("Vendor").ToString())
        ' The unchanged price of 911.3 shows that the columns after Vendor kept their places.
        Assert.Equal(CDec(Math.Round(Math.Round(649 * 1.18, 1) * 1.19, 1)), Convert.ToDecimal(notebook.Rows(0)("VariantPrice")))
    End Sub

    <Fact>
    Public Sub A_price_of_a_thousand_or_more_with_a_thousands_dot_is_imported()
        ImportArticles()
        ' The price list as downloaded, with the notebook at 1.649,00 EUR.
        Dim list = "DATA/Export/Wortmann/productcatalog.csv"
        Dim lines = File.ReadAllLines(list)
        ' Only the header and the first data line are kept, with that line's price field rewritten
        ' as 1.649,00.
        File.WriteAllLines(list, {lines(0), lines(1).Replace(";""649,00"";", ";""1.649,00"";")})
        ' The import table is emptied so the assertion can only see the row that is processed
        ' next.
        Execute("DELETE FROM Artikelimport")

        ' The form's list-processing method is called by its name. The assertion only holds if
        ' this step reads the edited file instead of fetching the list again.
        DatabaseTestUi.Invoke(DatabaseTestUi.DefaultForm("Wortmannimport"), "Wortmann")

        ' "1.649,00" must come out as 1649: the thousands dot is dropped and the comma becomes the
        ' decimal point.
        Assert.Equal(1649.0, Convert.ToDouble(Article("WO1000101")("EKPREIS")), 3)
    End Sub
End Class
