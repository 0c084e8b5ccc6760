' The selection box, the participant letters and the settings dialog's ini password through the
' program's own code, against the PELDATEC database the program made itself.
Imports System.Globalization
Imports System.Windows.Forms
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports UglyToad.PdfPig

''' <summary>
''' Every test shares the database object of the PeldaTecDatabaseFixture. The tests insert their own
''' rows and read them back through the program's forms and reports.
''' </summary>
Public Class MissingFormsTests
    Implements IClassFixture(Of PeldaTecDatabaseFixture)

    Private ReadOnly _db As PeldaTec.DBClasses

    Public Sub New(fixture As PeldaTecDatabaseFixture)
        _db = fixture.Db
    End Sub

    Private Shared Function Connection() As Devart.Data.MySql.MySqlConnection
        Dim login = DatabaseTestUi.DefaultForm("LoginForm1")
        ' Reads the connection string from the application configuration by its full setting name
        ' and fills the same four placeholders from the login form.
        Dim text As String = System.Configuration.ConfigurationManager.ConnectionStrings("PeldaTec.My.MySettings.PELDATECConnectionString1").ConnectionString
        text = Replace(Replace(Replace(Replace(text, "XXX", login.Servername), "YYY", login.DBPeldaTecName), "ZZZ", login.Port), "PPP", login.PWRenverelMgtuser)
        Dim con As New Devart.Data.MySql.MySqlConnection(text)
        con.Open()
        Return con
    End Function

    ''' <summary>Inserts one row and returns its id.</summary>
    Private Shared Function Insert(sql As String, ParamArray values() As Object) As String
        ' LAST_INSERT_ID is read on the same connection that did the insert. That only gives the
        ' id for tables that have an auto-increment key.
        Using con = Connection()
            Dim cmd As New Devart.Data.MySql.MySqlCommand(sql, con)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
            Return New Devart.Data.MySql.MySqlCommand("SELECT LAST_INSERT_ID()", con).ExecuteScalar().ToString()
        End Using
    End Function

    ''' <summary>
    ''' Shows the selection box as the Auswertung windows do, picks the entry with the given text
    ''' and confirms it; returns what the box hands back and the texts it listed.
    ''' </summary>
    Private Shared Function ChooseInFilterBox(title As String, defaultText As String, pick As String, ByRef listed As List(Of String)) As String
        ' ShowDialog blocks, so a 50 ms timer waits for the visible InputBoxFilter. It records
        ' every entry text, selects the requested one and confirms.
        Dim seen As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim box = Application.OpenForms.OfType(Of PeldaTec.InputBoxFilter)().FirstOrDefault(Function(f) f.Visible)
                ' The box may not be shown yet, and the tick then simply waits for the next one.
                If box Is Nothing Then Return
                ' The timer stops before the box is touched, so the box is handled once only.
                timer.Stop()
                Dim list = DirectCast(DatabaseTestUi.Part(box, "RadDropDownList1"), ComboBox)
                For i = 0 To list.Items.Count - 1
                    seen.Add(list.GetItemText(list.Items(i)))
                Next
                ' FindStringExact gives -1 if no entry matches exactly. That leaves nothing
                ' selected, and the assertion on the returned value fails.
                list.SelectedIndex = list.FindStringExact(pick)
                DirectCast(DatabaseTestUi.Part(box, "But_OK"), Button).PerformClick()
            End Sub
        timer.Start()
        Dim entered As String = ""
        Try
            ' The box writes its result into the ByRef variable entered.
            DatabaseTestUi.DefaultForm("InputBoxFilter").ShowDialog(title, "Bitte wählen Sie einen Filternamen aus:", defaultText, entered, True)
        Finally
            timer.Dispose()
        End Try
        ' The list is handed back only after ShowDialog has returned, so it is complete.
        listed = seen
        Return entered
    End Function

    <Fact>
    Public Sub A_saved_Auswertung_filter_is_listed_for_its_alias_and_applied_by_its_id()
        ' The other alias is used for a filter that must not be listed.
        Dim alias2 = _db.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink2'", "Alias_Inhalt")
        Dim alias1 = _db.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink1'", "Alias_Inhalt")
        Assert.NotEqual("", alias2)
        Dim name = "Weihnachten " & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' Saved the way the Auswertung windows save a grid filter: alias, " - ", name.
        Dim id = Insert("INSERT Benutzerfilter (Filtername, Filter, Status) VALUES (@p0, @p1, 'aktiv')", alias2 & " - " & name, "Ort = 'Musterstadt'")
        Dim other = Insert("INSERT Benutzerfilter (Filtername, Filter, Status) VALUES (@p0, @p1, 'aktiv')", alias1 & " - Fremd " & name, "Ort = 'Irgendwo'")

        Dim listed As List(Of String) = Nothing
        Dim chosen = ChooseInFilterBox("Filtername auswählen", alias2, name, listed)

        ' The list has to contain the bare name, without its alias prefix.
        Assert.Contains(name, listed)
        Assert.DoesNotContain("Fremd " & name, listed)
        Assert.Equal(id, chosen)
        ' Applied as the windows apply it: the stored expression, read by the returned id, becomes
        ' the binding source's filter.
        Dim rows As New DataTable()
        rows.Columns.Add("Ort", GetType(String))
        rows.Rows.Add("Musterstadt")
        rows.Rows.Add("Beispielhausen")
        rows.Rows.Add("Musterstadt")
        Dim source As New BindingSource(rows, "")
        source.Filter = _db.feldreadMySQL("Benutzerfilter", "id", chosen, "Filter")
        ' Two of the three rows have Ort = 'Musterstadt', so the stored filter expression leaves a
        ' count of 2.
        Assert.Equal(2, source.Count)
    End Sub

    <Fact>
    Public Sub The_course_box_lists_course_numbers_and_returns_the_chosen_one()
        ' A unique course number, so the entry to pick is unambiguous.
        Dim kurs = "T-" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Insert("INSERT Veranstaltungen (Veranstaltung, KontaktID, Beginn, KursNr, Status) VALUES (@p0, 0, @p1, @p2, 'aktiv')", "Kurs " & kurs, New Date(2025, 5, 2), kurs)
        Dim listed As List(Of String) = Nothing
        ' Entries read "KursNr - Veranstaltung", and the value handed back is the course number
        ' alone.
        Dim chosen = ChooseInFilterBox("Kurs-Nr.", "", kurs & " - Kurs " & kurs, listed)
        Assert.Contains(kurs & " - Kurs " & kurs, listed)
        Assert.Equal(kurs, chosen)
    End Sub

    ''' <summary>A contact registered for a course, as the Kontakte window records it; returns the registration id.</summary>
    Private Shared Function Registration(ByRef kontaktId As String) As String
        ' The ByRef argument returns the contact id, and the function returns the registration id.
        kontaktId = Insert("INSERT Kontaktliste (Anr_Titel, Vorname, Name, Adresse, PLZ, Ort, Land, Status) VALUES ('Frau', 'Erika', 'Mustermann', 'Hauptstraße 5', '12345', 'Musterstadt', 'Deutschland', 'aktiv')")
        Dim kursId = Insert("INSERT Veranstaltungen (Veranstaltung, KontaktID, Ort, Beginn, Ende, KursNr, Status) VALUES ('Grundkurs Erste Hilfe', 0, 'Beispielhausen', @p0, @p1, 'EH-2025-07', 'aktiv')", New Date(2025, 7, 14), New Date(2025, 7, 16))
        ' Teilnahmebesch_am is left NULL and RENR is 0.
        Return Insert("INSERT Veranstaltungsteilnehmer (KontaktID, VeranstaltungsID, Anmeldedatum, Teilnahmebesch_am, RENR) VALUES (@p0, @p1, @p2, Null, 0)", kontaktId, kursId, New Date(2025, 6, 1))
    End Function

    Private Shared Function PdfText(report As Report) As String
        Dim result As RenderingResult = Nothing
        ' Renders to PDF inside WithDialogsClosed, and the assertion below requires an empty
        ' result.
        Dim shown = DatabaseTestUi.WithDialogsClosed(Sub() result = New ReportProcessor().RenderReport("PDF", New InstanceReportSource With {.ReportDocument = report}, Nothing))
        Assert.Empty(shown)
        Using document = PdfDocument.Open(result.DocumentBytes)
            ' All words on all pages are joined with single spaces, so phrases can be matched with
            ' Contains whatever their layout. Text that runs across a page break is joined too.
            Return String.Join(" ", document.GetPages().Select(Function(p) String.Join(" ", p.GetWords().Select(Function(w) w.Text))))
        End Using
    End Function

    Private Shared Function NewReport(Of T As Report)(create As Func(Of T)) As T
        Dim report As T = Nothing
        ' Even constructing the report must not show a dialog.
        Dim shown = DatabaseTestUi.WithDialogsClosed(Sub() report = create())
        ' No letterhead file may be missing.
        Assert.Empty(shown)
        Return report
    End Function

    <Fact>
    Public Sub The_participation_certificate_names_the_participant_and_the_course()
        Dim kontaktId As String = Nothing
        Dim main = DatabaseTestUi.DefaultForm("MainForm1")
        ' The report reads its registration and contact from the main form, so these are set
        ' before it is created.
        main.AktANr = Registration(kontaktId)
        main.KontaktNr = kontaktId
        main.VA_TNPrint = True
        main.VA_TNPrint_Blanko = False

        Dim text = PdfText(NewReport(Function() New PeldaTec.Report3()))

        Assert.Contains("Teilnahmebestätigung", text)
        Assert.Contains("Frau Erika Mustermann", text)
        Assert.Contains("Grundkurs Erste Hilfe", text)
        Assert.Contains("EH-2025-07", text)
        ' Dates appear as dd.MM.yyyy, and the place comes from the course's Ort.
        Assert.Contains("vom 14.07.2025 bis 16.07.2025 in Beispielhausen", text)
        ' The address block of the contact.
        Assert.Contains("12345 Musterstadt", text)
    End Sub

    <Fact>
    Public Sub The_registration_letter_greets_the_participant_and_names_the_course()
        Dim kontaktId As String = Nothing
        Dim main = DatabaseTestUi.DefaultForm("MainForm1")
        main.AktANr = Registration(kontaktId)
        main.KontaktNr = kontaktId
        main.VA_AnPrint = True
        main.VA_AnPrint_Blanko = False

        Dim text = PdfText(NewReport(Function() New PeldaTec.Report4()))

        Assert.Contains("Anmeldebestätigung", text)
        ' The salutation uses the title and the last name only.
        Assert.Contains("Sehr geehrte Frau Mustermann,", text)
        Assert.Contains("Anmeldung vom 01.06.2025", text)
        Assert.Contains("Grundkurs Erste Hilfe", text)
        Assert.Contains("Kurs-Nr. EH-2025-07", text)
        Assert.Contains("Termin: 14.07.2025 - 16.07.2025", text)
    End Sub

    <Fact>
    Public Sub The_ini_password_the_settings_dialog_writes_is_the_one_it_shows_again()
        ' KeepIni hands back the action that puts the ini file back. It runs in Finally.
        Dim restoreIni = DatabaseTestUi.KeepIni(_db)
        ' Contains $ and #, so the write and read round trip is tested with special characters.
        Dim password = "Test$" & Guid.NewGuid().ToString("N").Substring(0, 8) & "#"
        Try
            Dim written As New PeldaTec.Einstellungen()
            DatabaseTestUi.Part(written, "MariaDBServer").Text = "127.0.0.1"
            DatabaseTestUi.Part(written, "MariaPort").Text = DatabaseTestUi.DefaultForm("LoginForm1").Port
            DatabaseTestUi.Part(written, "DBPeldaTecName").Text = "PELDATEC"
            DatabaseTestUi.Part(written, "PWRenverelMgtuser").Text = password
            ' The save handler is invoked on one instance of the dialog.
            DatabaseTestUi.WithDialogsClosed(Sub() DatabaseTestUi.Invoke(written, "RadButton2_Click", Nothing, EventArgs.Empty))

            ' A second, new instance has nothing in memory from the first one, so its value has to
            ' come from what was written.
            Dim shown As New PeldaTec.Einstellungen()
            DatabaseTestUi.WithDialogsClosed(Sub() DatabaseTestUi.Invoke(shown, "Einstellungen_Load", Nothing, EventArgs.Empty))
            Assert.Equal(password, DatabaseTestUi.Part(shown, "PWRenverelMgtuser").Text)
        Finally
            restoreIni()
        End Try
    End Sub

End Class
