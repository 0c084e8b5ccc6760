' Text processing through the program's own code, against the PELDATEC database the program made
' itself: letters from a template (WordForm1), the donation letters of the contact window, serial
' letters to donors and to all contacts (SerAuswahl*, SerWordForm1) and the recipient list export.
' The template is TestData/Spendenbrief.docx; the contacts are made per test.
Imports System.Reflection
Imports System.Windows.Forms
Imports DocumentFormat.OpenXml.Packaging
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports W = DocumentFormat.OpenXml.Wordprocessing

''' <summary>
''' Each test works on its own contacts, stored templates and temporary folder, all marked by _tag.
''' It changes configuration rows and public fields of the shared main window, and Dispose puts them
''' back. Dispose deletes the marked rows and the folder, so the next test starts from the same
''' database and window state.
''' </summary>
Public Class TextProcessingTests
    Inherits ImportExportTestBase
    Implements IClassFixture(Of PeldaTecDatabaseFixture), IDisposable

    Private ReadOnly _db As PeldaTec.DBClasses
    ''' <summary>
    ''' Held as Object so that the program's public fields, such as _main.KontaktNr, can be read and
    ''' set by late binding without naming their types.
    ''' </summary>
    Private ReadOnly _main As Object
    ''' <summary>
    ''' A new value for each test instance, 15 characters such as "text-" plus ten hex digits. It
    ''' goes into Kontaktliste.Bemerkungen, Vorlagen.Beschreibung and the folder name, and Dispose
    ''' finds everything to delete by it.
    ''' </summary>
    Private ReadOnly _tag As String = "text-" & Guid.NewGuid().ToString("N").Substring(0, 10)
    Private ReadOnly _folder As String
    Private ReadOnly _template As String
    ''' <summary>
    ''' The docpath and Status each configuration row had before the test's first change, keyed by
    ''' the row's Name. Dispose writes them back.
    ''' </summary>
    Private ReadOnly _config As New Dictionary(Of String, Tuple(Of String, String))
    ''' <summary>
    ''' A snapshot of the main window's public fields taken before the constructor overwrites them.
    ''' Dispose restores them because the window instance outlives the test.
    ''' </summary>
    Private ReadOnly _mainFields As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Set only when ShowMainWindow actually showed the window, so Dispose closes no window this
    ''' test did not show.
    ''' </summary>
    Private _mainShown As Boolean

    Public Sub New(fixture As PeldaTecDatabaseFixture)
        _db = fixture.Db
        _main = DatabaseTestUi.DefaultForm("MainForm1")
        ' GetField with only a name finds public fields. The values are captured here, before any
        ' assignment below, so Dispose restores what earlier code left and not this constructor's
        ' values.
        For Each name In {"Lizname", "Bereich", "docdigital", "Personal", "User", "Loginname", "KontaktNr", "SpendenNr", "docpath", "fil1", "DFilter1", "Vorlagenname"}
            _mainFields(name) = _main.GetType().GetField(name).GetValue(_main)
        Next
        ' What MainForm1_Load takes from the login and the configuration.
        _main.Lizname = Trim(UCase(_db.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt")))
        _main.Bereich = "ALLGEMEIN"
        _main.docdigital = False
        _main.Personal = False
        _main.User = "ADMIN"
        _main.Loginname = "admin"
        _main.DFilter1 = ""

        ' The folders the administrator names in the configuration; folder values end with the separator.
        _folder = Path.Combine(Path.GetTempPath(), "peldatec-" & _tag)
        ' The template, attachment and export folders are made before any configuration row points
        ' at them, so the program never meets a missing folder.
        For Each kind In {"vorlagen", "anlagen", "export"}
            Directory.CreateDirectory(Path.Combine(_folder, kind))
        Next
        _template = Path.Combine(_folder, "vorlagen", "Spendenbrief.docx")
        ' The tests work on a copy, so saving letters or deleting the temporary folder never
        ' touches TestData.
        File.Copy(TestFile("Spendenbrief.docx"), _template)
        ' Each Config call records the row's original value the first time, so a later Config on
        ' the same name in a test still leads back to the value from before the test.
        Config("Lizenz", Path.Combine(_folder, "vorlagen") & "/")
        Config("Kontaktlink8", Path.Combine(_folder, "anlagen") & "/")
        Config("Exportpfad", Path.Combine(_folder, "export") & "/")
        Config("Textverarbeitungslink3", _template)
        Config("Textverarbeitungslink6", Path.Combine(_folder, "vorlagen") & "/")
        Config("Textverarbeitungslink7", Path.Combine(_folder, "vorlagen") & "/")
        ' Vorlage1 is the template offered when the contact window makes a donation letter,
        ' checked against _main.docpath in that test.
        Config("Vorlage1", _template)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each row In _config
            ' A docpath that was NULL comes back from Config as Nothing. CObj gives If a common
            ' Object type, so it is written back as DBNull and not as text.
            Scalar("UPDATE Konfiguration SET docpath=@p1, Status=@p2 WHERE Name=@p0", row.Key, If(CObj(row.Value.Item1), DBNull.Value), row.Value.Item2)
        Next
        ' The dependent rows go before Kontaktliste because their subqueries find the test's
        ' contacts through Bemerkungen. Deleting the contacts first would leave these rows
        ' unmatched and behind.
        Scalar("DELETE FROM Spenden WHERE KontaktID IN (SELECT id FROM Kontaktliste WHERE Bemerkungen=@p0)", _tag)
        Scalar("DELETE FROM Sonstigedaten WHERE KontaktID IN (SELECT id FROM Kontaktliste WHERE Bemerkungen=@p0)", _tag)
        Scalar("DELETE FROM Archiv WHERE KontaktID IN (SELECT id FROM Kontaktliste WHERE Bemerkungen=@p0)", _tag)
        Scalar("DELETE FROM Kontaktliste WHERE Bemerkungen=@p0", _tag)
        ' Only the digital-template test stores a Vorlagen row. Its Beschreibung is the tag, so
        ' other stored templates stay.
        Scalar("DELETE FROM Vorlagen WHERE Beschreibung=@p0", _tag)
        For Each field In _mainFields
            _main.GetType().GetField(field.Key).SetValue(_main, field.Value)
        Next
        ' A main window shown here goes; the next use gets a new one.
        If _mainShown Then DirectCast(_main, Form).Close()
        ' Deleting recursively removes the copied template and every letter, PDF and export the
        ' test wrote.
        If Directory.Exists(_folder) Then Directory.Delete(_folder, True)
    End Sub

    '--- data ----------------------------------------------------------------------------------

    ''' <summary>The first field of a statement with the values @p0, @p1, …, as text ("" for none).</summary>
    Private Shared Function Scalar(sql As String, ParamArray values() As Object) As String
        Dim result = Execute(sql, values)
        ' A missing row, a NULL field and an empty string all come back as "". Callers such as
        ' Contact use the text directly as an id.
        Return If(result Is Nothing OrElse TypeOf result Is DBNull, "", result.ToString())
    End Function

    ''' <summary>Sets a configuration row's path (and status), keeping the first values for Dispose.</summary>
    Private Sub Config(name As String, docpath As String, Optional status As String = Nothing)
        ' Only the first change of a name records the original values. For example, the
        ' missing-file test changes Textverarbeitungslink3 after the constructor did, and Dispose
        ' still restores the pre-test path.
        If Not _config.ContainsKey(name) Then
            ' The configuration row must already exist, because Rows(0) of an empty result throws
            ' and no row is inserted here.
            Dim row = Rows("SELECT docpath, Status FROM Konfiguration WHERE Name=@p0", name).Rows(0)
            _config(name) = Tuple.Create(If(IsDBNull(row(0)), Nothing, CStr(row(0))), CStr(row(1)))
        End If
        ' Without a status the row keeps the status it had before the test, so only the path
        ' changes.
        Scalar("UPDATE Konfiguration SET docpath=@p1, Status=@p2 WHERE Name=@p0", name, docpath, If(status, _config(name).Item2))
    End Sub

    ''' <summary>A contact of this test (marked in Bemerkungen, which the selection views show as Notiz), with one donation when betrag is given.</summary>
    Private Function Contact(anrede As String, vorname As String, name As String, firma As String, adresse As String, zusatz As String, plz As String, ort As String,
                             Optional betrag As Double = 0, Optional tag As String = "2025-01-01", Optional worte As String = "", Optional webseite As String = "") As String
        ' LAST_INSERT_ID in the same statement batch returns the new contact's id, which Scalar
        ' hands back as text. Land is always Deutschland and Status aktiv. Webseite carries the
        ' contact's own salutation, as the theory's "Liebe Erika" case shows.
        Dim id = Scalar("INSERT INTO Kontaktliste (Anr_Titel,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz,PLZ,Ort,Land,Webseite,Bemerkungen,Status) " &
                        "VALUES (@p0,@p1,@p2,@p3,'',@p4,@p5,@p6,@p7,'Deutschland',@p8,@p9,'aktiv'); SELECT LAST_INSERT_ID()",
                        anrede, vorname, name, firma, adresse, zusatz, plz, ort, webseite, _tag)
        ' Every test contact also gets a Sonstigedaten row, which Dispose deletes by the same tag.
        Scalar("INSERT INTO Sonstigedaten (KontaktID) VALUES (@p0)", id)
        ' The default betrag of 0 makes a contact without a donation, like Paula in the
        ' all-contacts test. Campaign, purpose, payment method and kind are always 1.
        If betrag > 0 Then
            Scalar("INSERT INTO Spenden (KontaktID,KampagnenID,Betrag,Betrag_in_Worten,Tag_der_Zuwendung,SpendenzweckID,ZahlungsmethodeID,SpendenartID) VALUES (@p0,1,@p1,@p2,@p3,1,1,1)",
                   id, betrag, worte, tag)
        End If
        Return id
    End Function

    '--- the program's forms --------------------------------------------------------------------

    ''' <summary>A menu item, ribbon tab or command bar button of a form (the designer declares them Friend).</summary>
    Private Shared Function Item(owner As Object, name As String) As Telerik.WinControls.RadItem
        ' The lookup includes non-public members because the designer declares these items Friend.
        ' A property of the given name must exist, or GetValue is called on Nothing.
        Return DirectCast(owner.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(owner), Telerik.WinControls.RadItem)
    End Function

    Private Shared Function EditorText(letterForm As Form) As String
        ' The editor's Text separates paragraphs with vbLf, which the letter assertions rely on.
        Return DatabaseTestUi.Part(letterForm, "RadRichTextEditor1").Text
    End Function

    ''' <summary>
    ''' Selects a node of the main window's tree „Textverarbeitung", as a click on it does. The handler
    ''' selects the top node „Textverarbeitung" again, so the top nodes the start makes are there.
    ''' </summary>
    Private Sub ClickNode(name As String)
        Dim tree = DirectCast(DatabaseTestUi.Part(_main, "RadTreeView1"), RadTreeView)
        ' An empty tree gets the six top nodes the program's start would add, so the handler's
        ' reselection of „Textverarbeitung" finds its node. They are removed afterwards, so the
        ' tree is left as it was found.
        Dim made = tree.Nodes.Count = 0
        If made Then
            For Each top In {"Kontakte", "Textverarbeitung", "KI-Assistent", "Auswertungen", "Verwaltung", "Import/Export"}
                tree.Nodes.Add(New RadTreeNode(top) With {.Name = top})
            Next
        End If
        Try
            ' The handler gets a detached node whose Name is the configuration row name, such as
            ' Textverarbeitungslink3. No node of that name needs to be in the tree.
            DatabaseTestUi.Invoke(_main, "RadTreeView1_SelectedNodeChanged", tree, New RadTreeViewEventArgs(New RadTreeNode(name) With {.Name = name}))
        Finally
            If made Then tree.Nodes.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the main window the selections open in (MDI children), as after the login; its Load (the
    ''' login with its licence check) is not part of these jobs and is not run.
    ''' </summary>
    Private Sub ShowMainWindow()
        ' DatabaseTestUi.ShowMainWindow reports whether it showed the window. Only then does this
        ' test own the window and close it in Dispose.
        If DatabaseTestUi.ShowMainWindow(DirectCast(_main, Form)) Then _mainShown = True
    End Sub

    ''' <summary>Opens a recipient selection from node 6 or 7 and filters its grid to this test's contacts, as the user filters the Notiz column.</summary>
    Private Function OpenSelection(script As LetterScript, node As String, answer As String, formName As String, gridName As String) As Form
        ' The main window is shown first because the selection forms open inside it as MDI
        ' children.
        ShowMainWindow()
        ' The answer goes to the JNInputBox that node 6 asks before the selection opens (J, N or
        ' A). With "" nothing is queued, and the script then answers J by default.
        If answer <> "" Then script.Answers.Enqueue(answer)
        script.Run(Sub() ClickNode(node))
        Dim selection = DirectCast(DatabaseTestUi.DefaultForm(formName), Form)
        ' The filter is added after the form opened its data, so only this test's contacts count
        ' toward the grid and the menu's letter count, whatever else the database holds.
        DirectCast(DatabaseTestUi.Part(selection, gridName), RadGridView).FilterDescriptors.Add(New FilterDescriptor("Notiz", FilterOperator.IsEqualTo, _tag))
        Return selection
    End Function

    Private Shared Function GridContacts(selection As Form, gridName As String) As List(Of String)
        Dim grid = DirectCast(DatabaseTestUi.Part(selection, gridName), RadGridView)
        ' Each contact appears once even when it has several rows. Ids sort as numbers, so "10"
        ' comes after "9" and the list compares with ids in contact order.
        Return Enumerable.Range(0, grid.RowCount).Select(Function(i) grid.Rows(i).Cells("KontaktNr").Value.ToString()).Distinct().OrderBy(Function(x) CInt(x)).ToList()
    End Function

    ''' <summary>Runs „Serienbrief erstellen" of a selection: picks the template, saves the merged letters to a file and returns it.</summary>
    Private Function SerialLetters(script As LetterScript, selection As Form, fileName As String) As String
        ' The merged file lands in the anlagen folder inside the temporary folder, so Dispose
        ' removes it.
        Dim target = Path.Combine(_folder, "anlagen", fileName)
        ' The first file dialog, the template choice, takes the copied template.
        script.Files.Enqueue(_template)
        script.Steps("SerWordForm1") = Sub(f)
                                           ' The target is queued only inside the letter window's
                                           ' step, just before „Speichern". A file dialog opened
                                           ' earlier in the run cannot take it.
                                           script.Files.Enqueue(target)
                                           Item(f, "RibbonTab2").PerformClick()
                                           f.Close()
                                       End Sub
        ' RadMenuItem6 is the „Serienbrief(e) drucken" item whose text the tests check. The run
        ' waits until the letter window's step has saved and closed it.
        script.Run(Sub() Item(selection, "RadMenuItem6").PerformClick())
        Return target
    End Function

    '--- what the files hold ---------------------------------------------------------------------

    Private Shared Function ParagraphText(p As W.Paragraph) As String
        ' Breaks and carriage returns become vbLf and tab characters vbTab, so a saved paragraph
        ' reads like the editor text the same assertions use.
        Dim sb As New Text.StringBuilder()
        For Each e In p.Descendants()
            If TypeOf e Is W.Text Then sb.Append(CType(e, W.Text).Text)
            If TypeOf e Is W.Break OrElse TypeOf e Is W.CarriageReturn Then sb.Append(vbLf)
            If TypeOf e Is W.TabChar Then sb.Append(vbTab)
        Next
        Return sb.ToString()
    End Function

    ''' <summary>The text of each section of a .docx (a section starts a new page).</summary>
    Private Shared Function Sections(docx As String) As List(Of String)
        ' A paragraph that carries section properties ends a section. The text after the last such
        ' paragraph is always added as a final entry. A letter without section breaks yields one
        ' entry, which Assert.Single expects, and two merged letters with one break yield two.
        Dim result As New List(Of String)
        Dim sb As New Text.StringBuilder()
        Using word = WordprocessingDocument.Open(docx, False)
            For Each p In word.MainDocumentPart.Document.Body.Elements(Of W.Paragraph)()
                sb.Append(ParagraphText(p)).Append(vbLf)
                ' The body's own final section properties are not in a paragraph, so they do not
                ' end an entry here.
                If p.ParagraphProperties?.SectionProperties IsNot Nothing Then
                    result.Add(sb.ToString())
                    sb.Clear()
                End If
            Next
        End Using
        result.Add(sb.ToString())
        Return result
    End Function

    Private Shared Function PdfText(pdf As String) As String
        Using doc = UglyToad.PdfPig.PdfDocument.Open(pdf)
            ' Words are joined by single spaces, so the PDF's line breaks vanish. That is why the
            ' address is asserted as "Erika Musterfrau Lindenstraße 12 79098 Freiburg".
            Return String.Join(" ", doc.GetPages().SelectMany(Function(p) p.GetWords()).Select(Function(w) w.Text))
        End Using
    End Function

    '--- the jobs ------------------------------------------------------------------------------

    <Fact>
    Public Sub A_letter_from_a_template_node_is_filled_for_the_contact_and_saved_as_Word_and_PDF_in_its_folder()
        ' The contact has a donation, but SpendenNr stays empty below, so the letter is filled
        ' without one.
        Dim id = Contact("Frau", "Erika", "Musterfrau", "", "Lindenstraße 12", "", "79098", "Freiburg", 150, "2025-03-14")
        _main.KontaktNr = id
        _main.SpendenNr = ""
        Dim script As New LetterScript()
        Dim letter = "", preview = "", help = ""
        ' The step reads the filled editor, opens the print preview (answered by its own step) and
        ' the help window, then saves and closes. The run ends only when both steps have been
        ' used.
        script.Steps("WordForm1") = Sub(f)
                                        letter = EditorText(f)
                                        Item(f, "RibbonTab3").PerformClick()
                                        Item(f, "RibbonTab1").PerformClick()
                                        ' The help window is read through its default instance,
                                        ' which the ribbon click just opened.
                                        Dim hilfe = DirectCast(DatabaseTestUi.DefaultForm("HilfeTextverarbeitung"), Form)
                                        help = DatabaseTestUi.Part(hilfe, "RadTextBox1").Text
                                        hilfe.Close()
                                        ' „Speichern" offers the template's name in the contact's folder.
                                        script.Files.Enqueue("")
                                        Item(f, "RibbonTab2").PerformClick()
                                        f.Close()
                                    End Sub
        script.Steps("RadPrintPreviewDialog") = Sub(f)
                                                    preview = f.Text
                                                    f.Close()
                                                End Sub
        ' Node 3 („Begrüßung Mitgl.") opens its configured template for the current contact.
        script.Run(Sub() ClickNode("Textverarbeitungslink3"))

        Assert.StartsWith("Erika Musterfrau" & vbLf & "Lindenstraße 12" & vbLf & "79098 Freiburg" & vbLf, letter)
        Assert.Contains(vbTab & Date.Today.ToString("dd.MM.yyyy") & vbLf, letter)
        Assert.Contains("Kunden-Nr. " & id & vbLf, letter)
        Assert.Contains("Sehr geehrte Frau Musterfrau," & vbLf, letter)
        Assert.Equal("Druckvorschau", preview)
        Assert.Contains("#ANREDETEXT#", help)
        Assert.Contains(script.Shown, Function(t) t.Contains("Dokument beim Kontakt " & id & " unter 'Anlagen' gespeichert"))

        ' Kontaktlink8 points at the anlagen folder, so the contact's letters go into a subfolder
        ' named by its id.
        Dim saved = Assert.Single(Directory.GetFiles(Path.Combine(_folder, "anlagen", id), "Spendenbrief_*.docx"))
        Dim text = Assert.Single(Sections(saved))
        Assert.StartsWith("Erika Musterfrau" & vbLf & "Lindenstraße 12" & vbLf & "79098 Freiburg", text)
        Assert.Contains("Sehr geehrte Frau Musterfrau,", text)
        Dim pdf = Assert.Single(Directory.GetFiles(Path.Combine(_folder, "anlagen", id), "Spendenbrief_*_admin.pdf"))
        ' The PDF takes the Word file's name plus "_admin", the login name the constructor set.
        ' Spendenbrief_X.docx goes with Spendenbrief_X_admin.pdf.
        Assert.Equal(Path.GetFileNameWithoutExtension(saved) & "_admin.pdf", Path.GetFileName(pdf))
        Assert.Contains("Erika Musterfrau Lindenstraße 12 79098 Freiburg", PdfText(pdf))
        Assert.Contains("Sehr geehrte Frau Musterfrau,", PdfText(pdf))
    End Sub

    <Fact>
    Public Sub A_letter_whose_template_file_is_missing_says_so_and_the_main_window_takes_input_again()
        ' The window must be shown for the Enabled check below to show that it takes input again
        ' after the message.
        ShowMainWindow()
        Config("Textverarbeitungslink3", Path.Combine(_folder, "vorlagen", "Fehlt.docx"))
        Dim script As New LetterScript()
        ' The letter window closes itself on the missing file as soon as it is shown.
        script.Run(Sub() ClickNode("Textverarbeitungslink3"))
        ' DoEvents lets the letter window's self-closing finish before OpenForms is checked.
        Application.DoEvents()
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is PeldaTec.WordForm1)
        Assert.Contains(script.Shown, Function(t) t.EndsWith("Fehlt.docx nicht vorhanden!"))
        Assert.True(DirectCast(_main, Form).Enabled)
    End Sub

    <Fact>
    Public Sub With_documents_kept_digitally_the_letter_comes_from_a_stored_template_and_goes_to_the_contacts_archive()
        Dim id = Contact("Herr", "Jonas", "Weber", "", "Am Markt 3", "", "20095", "Hamburg")
        ' The stored name carries the tag, so the dialog entry is this test's own and the Archiv
        ' file names can be matched below.
        Dim stored = "Spendenbrief " & _tag & ".docx"
        ' The Beschreibung holds the tag so that Dispose deletes this row. Docbinary holds the
        ' bytes of the copied template.
        Scalar("INSERT INTO Vorlagen (Dokumentname,Beschreibung,Docbinary,Status) VALUES (@p0,@p1,@p2,'aktiv')", stored, _tag, File.ReadAllBytes(_template))
        ' With docdigital set, the letter node takes its template from the Vorlagen rows through
        ' InputBoxFilter instead of from the configured path.
        _main.docdigital = True
        _main.KontaktNr = id
        _main.SpendenNr = ""
        Dim script As New LetterScript()
        Dim letter = ""
        script.Steps("InputBoxFilter") = Sub(f)
                                             Dim list = DirectCast(DatabaseTestUi.Part(f, "RadDropDownList1"), RadDropDownList)
                                             ' The entry is found by its text. If it is missing,
                                             ' FindIndex gives -1.
                                             list.SelectedIndex = list.Items.Cast(Of Object)().ToList().FindIndex(Function(x) x.Text = stored)
                                             DirectCast(DatabaseTestUi.Part(f, "But_OK"), Button).PerformClick()
                                         End Sub
        script.Steps("WordForm1") = Sub(f)
                                        letter = EditorText(f)
                                        Item(f, "RibbonTab2").PerformClick()
                                        f.Close()
                                    End Sub
        script.Run(Sub() ClickNode("Textverarbeitungslink3"))

        Assert.StartsWith("Jonas Weber" & vbLf & "Am Markt 3" & vbLf & "20095 Hamburg" & vbLf, letter)
        Assert.Contains(script.Shown, Function(t) t.Contains("Dokument beim Kontakt " & id & " unter 'Anlagen' gespeichert"))
        ' The Word file and its PDF are archived with the contact, their text searchable.
        Dim names = New List(Of String)
        ' Rows come in insertion order, the Word file first and its PDF second, which the name
        ' checks at the end rely on.
        For Each r As DataRow In Rows("SELECT a.Dateiname, a.Inhalt, d.Docbinary FROM Archiv a JOIN Dokumente d ON d.id = a.docid WHERE a.KontaktID=@p0 ORDER BY a.id", id).Rows
            names.Add(CStr(r(0)))
            ' Inhalt holds the document's text in capitals as UTF-8 bytes, which makes it
            ' searchable.
            Assert.Contains("JONAS WEBER", Text.Encoding.UTF8.GetString(DirectCast(r("Inhalt"), Byte())))
            ' Each archived binary is written to the temporary folder so it can be read as a .docx
            ' or .pdf.
            Dim file = Path.Combine(_folder, CStr(r(0)))
            IO.File.WriteAllBytes(file, DirectCast(r("Docbinary"), Byte()))
            Assert.Contains("Sehr geehrter Herr Weber,", If(file.EndsWith(".pdf"), PdfText(file), Sections(file).Single()))
        Next
        Assert.Equal(2, names.Count)
        Assert.Matches("^Spendenbrief " & _tag & "_\d{8}_\d{6}\.docx$", names(0))
        Assert.Equal(Path.GetFileNameWithoutExtension(names(0)) & "_admin.pdf", names(1))
    End Sub

    <Fact>
    Public Sub The_donation_letter_of_the_contact_window_names_the_contacts_donation()
        ' "Gebäude C" goes to Adresse_Zusatz and shows up as its own address line. The firm's name
        ' comes first in the letter.
        Dim id = Contact("Herr", "Max", "Beispiel", "Beispiel Bau GmbH", "Industriestraße 5", "Gebäude C", "70173", "Stuttgart", 500, "2025-04-02", "fünfhundert")
        Dim kontakte = DirectCast(DatabaseTestUi.DefaultForm("Kontakte"), Form)
        _main.LastMenuItem1 = 0
        _main.dsatz = 0
        Dim script As New LetterScript()
        ' The contact window is shown non-modally, so it is shown inside a run and stays open for
        ' the steps below.
        script.Run(Sub() kontakte.Show())
        Try
            ' Picking the contact in the drop-down, then the menu item, sets the main window's
            ' KontaktNr and the id of its only donation as SpendenNr.
            DirectCast(DatabaseTestUi.Part(kontakte, "RadDropDownList1"), RadDropDownList).SelectedValue = CInt(id)
            Item(kontakte, "RadMenuItem7").PerformClick()
            Assert.Equal(id, _main.KontaktNr)
            Assert.Equal(Scalar("SELECT id FROM Spenden WHERE KontaktID=@p0", id), _main.SpendenNr)

            Dim letter = ""
            script.Steps("WordForm1") = Sub(f)
                                            letter = EditorText(f)
                                            f.Close()
                                        End Sub
            ' „Dank Einzelspende" offers the template Vorlage1 names.
            script.Files.Enqueue("")
            script.Run(Sub() Item(kontakte, "CommandBarButton7").PerformClick())

            Assert.Equal(_template, _main.docpath)
            Assert.StartsWith("Beispiel Bau GmbH" & vbLf & "Herr Max Beispiel" & vbLf & "Industriestraße 5" & vbLf & "Gebäude C" & vbLf & "70173 Stuttgart" & vbLf, letter)
            Assert.Contains("Sehr geehrter Herr Beispiel," & vbLf, letter)
            Assert.Contains("Ihre Spende über 500,00 Euro vom 02.04.2025.", letter)
        Finally
            kontakte.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Serial_letters_to_private_donors_give_each_chosen_donor_a_page_with_their_donation()
        ' Max is a company donor, so the private selection (answer J) leaves him out and counts
        ' two letters.
        Dim erika = Contact("Frau", "Erika", "Musterfrau", "", "Lindenstraße 12", "", "79098", "Freiburg", 150, "2025-03-14")
        Dim jonas = Contact("Herr", "Jonas", "Weber", "", "Am Markt 3", "", "20095", "Hamburg", 25, "2025-05-20")
        Contact("Herr", "Max", "Beispiel", "Beispiel Bau GmbH", "Industriestraße 5", "", "70173", "Stuttgart", 500, "2025-04-02")
        Dim script As New LetterScript()
        Dim selection = OpenSelection(script, "Textverarbeitungslink6", "J", "SerAuswahl", "RadGridView11a")
        Try
            Assert.Contains(script.Shown, Function(t) t.Contains("Serienbriefe erstellen für Privat, Firma oder Alle?"))
            Assert.Equal("2 Serienbrief(e) drucken", Item(selection, "RadMenuItem6").Text)
            Dim letters = Sections(SerialLetters(script, selection, "Serienbrief.docx"))

            ' No question below 100 letters; the chosen contacts go to the letters in contact order.
            Assert.DoesNotContain(script.Shown, Function(t) t.Contains("Briefe werden erzeugt"))
            ' fil1 holds the chosen contact ids as a comma-separated list. They are trimmed and
            ' sorted numerically for the comparison.
            Assert.Equal({erika, jonas}, CStr(_main.fil1).Split(","c).Select(Function(x) x.Trim()).OrderBy(Function(x) CInt(x)))
            Assert.Equal(2, letters.Count)
            Assert.StartsWith("Erika Musterfrau" & vbLf & "Lindenstraße 12" & vbLf & "79098 Freiburg", letters(0))
            Assert.Contains("Sehr geehrte Frau Musterfrau,", letters(0))
            Assert.Contains("Ihre Spende über 150,00 Euro vom 14.03.2025.", letters(0))
            Assert.StartsWith("Jonas Weber" & vbLf & "Am Markt 3" & vbLf & "20095 Hamburg", letters(1))
            Assert.Contains("Sehr geehrter Herr Weber,", letters(1))
            Assert.Contains("Ihre Spende über 25,00 Euro vom 20.05.2025.", letters(1))
            ' No # is left, so every placeholder of the template was filled for both donors.
            Assert.DoesNotContain("#", String.Concat(letters))
        Finally
            selection.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Serial_letters_to_all_contacts_include_contacts_without_a_donation()
        Dim firma = Contact("Herr", "Max", "Beispiel", "Beispiel Bau GmbH", "Industriestraße 5", "", "70173", "Stuttgart", 500, "2025-04-02")
        ' Paula has no salutation and no donation. She appears only in the all-contacts selection.
        Dim paula = Contact("", "Paula", "Ohnespende", "", "Gartenweg 1", "", "10115", "Berlin")
        Dim script As New LetterScript()
        Dim selection = OpenSelection(script, "Textverarbeitungslink7", "", "SerAuswahlGesamt", "RadGridView10a")
        Try
            Assert.Equal({firma, paula}, GridContacts(selection, "RadGridView10a"))
            Dim letters = Sections(SerialLetters(script, selection, "Serienbrief.docx"))

            Assert.Equal(2, letters.Count)
            Assert.StartsWith("Beispiel Bau GmbH" & vbLf & "Herr Max Beispiel" & vbLf & "Industriestraße 5" & vbLf & "70173 Stuttgart", letters(0))
            Assert.Contains("Ihre Spende über 500,00 Euro vom 02.04.2025.", letters(0))
            Assert.StartsWith("Paula Ohnespende" & vbLf & "Gartenweg 1" & vbLf & "10115 Berlin", letters(1))
            ' An empty Anr_Titel leads to the general salutation.
            Assert.Contains("Sehr geehrte Damen und Herren,", letters(1))
            ' Without a donation the amount reads 0,00 and the date stays empty.
            Assert.Contains("Ihre Spende über 0,00 Euro vom .", letters(1))
        Finally
            selection.Close()
        End Try
    End Sub

    <Fact>
    Public Sub The_recipient_lists_are_exported_to_the_export_folder()
        Dim erika = Contact("Frau", "Erika", "Musterfrau", "", "Lindenstraße 12", "", "79098", "Freiburg", 150, "2025-03-14")
        Dim jonas = Contact("Herr", "Jonas", "Weber", "", "Am Markt 3", "", "20095", "Hamburg", 25, "2025-05-20")
        Dim script As New LetterScript()
        Dim selection = OpenSelection(script, "Textverarbeitungslink6", "J", "SerAuswahl", "RadGridView11a")
        Dim export = Path.Combine(_folder, "export")
        Try
            ' Datenexport: „Alle Daten" and „Adressenliste", each as Excel and as CSV.
            For Each menu In {"RadMenuItem12", "RadMenuItem14", "RadMenuItem13", "RadMenuItem15"}
                script.Run(Sub() Item(selection, menu).PerformClick())
            Next
        Finally
            selection.Close()
        End Try

        Dim all = Assert.Single(Directory.GetFiles(export, "Serienbriefe Spenden_*.csv"))
        ' The first line is the header.
        Dim allRows = File.ReadAllLines(all).Skip(1).ToList()
        Assert.Equal(2, allRows.Count)
        ' Fields that contain a comma are quoted. Here that is the name, joined as "Weber,  Jonas"
        ' with two spaces, and the amount with its decimal comma "25,00 €".
        Assert.Contains(allRows, Function(r) r.StartsWith(jonas & ",Herr,""Weber,  Jonas"",Am Markt 3,20095,Hamburg,""25,00 €"",20.05.2025,"))
        Assert.Contains(allRows, Function(r) r.StartsWith(erika & ",Frau,""Musterfrau,  Erika"",Lindenstraße 12,79098,Freiburg,""150,00 €"",14.03.2025,"))
        Dim addresses = Assert.Single(Directory.GetFiles(export, "Adressenexport_*.csv"))
        ' The address list is compared exactly, header included. Missing Adr-Zusatz and Email are
        ' empty fields, and the contact id comes last.
        Assert.Equal({"Anrede,Vorname,Name,Adresse,Adr-Zusatz,PLZ,Ort,Land,Email,ID",
                      "Frau,Erika,Musterfrau,Lindenstraße 12,,79098,Freiburg,Deutschland,," & erika,
                      "Herr,Jonas,Weber,Am Markt 3,,20095,Hamburg,Deutschland,," & jonas}, File.ReadAllLines(addresses))
        For Each xlsx In {Assert.Single(Directory.GetFiles(export, "Serienbriefe Spenden_*.xlsx")), Assert.Single(Directory.GetFiles(export, "Adressenexport_*.xlsx"))}
            Dim cells = SheetTexts(xlsx)
            Assert.Contains("Lindenstraße 12", cells)
            Assert.Contains("Am Markt 3", cells)
            Assert.Contains("Hamburg", cells)
        Next
    End Sub

    <Fact>
    Public Sub Word_hands_the_configured_document_to_the_desktops_opener()
        Config("Textverarbeitungslink11", _template)
        ' Opened runs the click and returns the path handed to the desktop's opener instead of
        ' starting a program.
        Assert.Equal(_template, DatabaseTestUi.Opened(Sub() ClickNode("Textverarbeitungslink11")))
    End Sub

    Private Shared Function SheetTexts(xlsx As String) As List(Of String)
        Using book = SpreadsheetDocument.Open(xlsx, False)
            ' A workbook without shared strings leaves shared_ as Nothing. It is only read for
            ' cells typed as shared strings, and such cells need the table.
            Dim shared_ = book.WorkbookPart.SharedStringTablePart?.SharedStringTable.Elements(Of DocumentFormat.OpenXml.Spreadsheet.SharedStringItem)().Select(Function(s) s.InnerText).ToList()
            ' Only the first worksheet part is read, which holds the exported list here.
            Dim sheet = book.WorkbookPart.WorksheetParts.First().Worksheet
            Return sheet.Descendants(Of DocumentFormat.OpenXml.Spreadsheet.Cell)().Select(
                Function(c)
                    ' A shared-string cell stores an index into the table. For example, a cell
                    ' value of 3 reads the fourth shared string.
                    If c.DataType IsNot Nothing AndAlso c.DataType.Value = DocumentFormat.OpenXml.Spreadsheet.CellValues.SharedString Then Return shared_(CInt(c.CellValue.Text))
                    Return c.InnerText
                End Function).ToList()
        End Using
    End Function

    '--- the rules -----------------------------------------------------------------------------

    <Theory>
    <InlineData("Frau", "", "", "", "Erika Muster", "Sehr geehrte Frau Muster")>
    <InlineData("Herr Dr.", "Muster AG", "", "", "Muster AG" & vbLf & "Herr Dr. Erika Muster", "Sehr geehrter Herr Dr. Muster")>
    <InlineData("", "", "", "", "Erika Muster", "Sehr geehrte Damen und Herren")>
    <InlineData("Frau", "", "Hinterhaus", "", "Erika Muster", "Sehr geehrte Frau Muster")>
    <InlineData("Frau", "", "", "Liebe Erika", "Erika Muster", "Liebe Erika")>
    Public Sub The_letter_names_and_greets_the_contact_by_title_company_and_own_salutation(anrede As String, firma As String, zusatz As String, webseite As String, name As String, salutation As String)
        ' The theory rows show how the fields combine. "Herr Dr." with firm "Muster AG" gives a
        ' first line "Muster AG" and then "Herr Dr. Erika Muster". The salutation is "Sehr
        ' geehrter Herr Dr. Muster", unless Webseite holds its own, such as "Liebe Erika". The
        ' amount 1234.5 is formatted the German way as 1.234,50.
        Dim id = Contact(anrede, "Erika", "Muster", firma, "Hauptstraße 1", zusatz, "12345", "Musterstadt", 1234.5, "2025-06-30", "eintausendzweihundertvierunddreißig", webseite)
        _main.KontaktNr = id
        _main.SpendenNr = Scalar("SELECT id FROM Spenden WHERE KontaktID=@p0", id)
        _main.docpath = _template
        Dim text As String
        ' The text is read from a new letter window without showing it, so the filling does not
        ' wait for the window to appear.
        Using letter As New PeldaTec.WordForm1()
            text = EditorText(letter)
        End Using
        ' An address addition adds a line between street and town. Without one, the town line
        ' follows the street directly.
        Dim address = "Hauptstraße 1" & If(zusatz <> "", vbLf & zusatz, "")
        Assert.StartsWith(name & vbLf & address & vbLf & "12345 Musterstadt" & vbLf, text)
        Assert.Contains(vbLf & salutation & "," & vbLf, text)
        ' With a donation chosen, its amount and day are filled in.
        Assert.Contains("Ihre Spende über 1.234,50 Euro vom 30.06.2025.", text)
    End Sub

    <Fact>
    Public Sub Without_a_contact_the_letter_fills_only_the_date()
        _main.KontaktNr = ""
        _main.SpendenNr = ""
        _main.docpath = _template
        Dim text As String
        Using letter As New PeldaTec.WordForm1()
            text = EditorText(letter)
        End Using
        ' With no contact, the name and address placeholders stay as they are. Only the date after
        ' the tab is filled.
        Assert.StartsWith("#NAME#" & vbLf & "#ADRESSE#" & vbLf & "#PLZ# #ORT#" & vbLf, text)
        Assert.Contains(vbTab & Date.Today.ToString("dd.MM.yyyy") & vbLf, text)
        Assert.Contains("#ANREDETEXT#,", text)
    End Sub

    <Fact>
    Public Sub Privat_Firma_or_Alle_choose_the_private_company_or_all_donors()
        Dim erika = Contact("Frau", "Erika", "Musterfrau", "", "Lindenstraße 12", "", "79098", "Freiburg", 150)
        Dim firma = Contact("Herr", "Max", "Beispiel", "Beispiel Bau GmbH", "Industriestraße 5", "", "70173", "Stuttgart", 500)
        Contact("", "Paula", "Ohnespende", "", "Gartenweg 1", "", "10115", "Berlin")
        Dim script As New LetterScript()
        ' J, N and A pick the private, company or all-donor selection. Paula has no donation and
        ' appears in none of them, while A holds both donors in contact order.
        For Each kind In {Tuple.Create("J", "SerAuswahl", "RadGridView11a", {erika}),
                          Tuple.Create("N", "SerAuswahl1", "RadGridView10a", {firma}),
                          Tuple.Create("A", "SerAuswahl2", "RadGridView10a", {erika, firma})}
            Dim selection = OpenSelection(script, "Textverarbeitungslink6", kind.Item1, kind.Item2, kind.Item3)
            Try
                Assert.Equal(kind.Item4, GridContacts(selection, kind.Item3))
                Assert.Equal(kind.Item4.Length & " Serienbrief(e) drucken", Item(selection, "RadMenuItem6").Text)
            Finally
                selection.Close()
            End Try
        Next
    End Sub

    <Fact>
    Public Sub More_than_100_letters_are_made_only_after_a_yes()
        ' The recursive query makes 101 rows numbered 1 to 101 in one statement. That is one more
        ' than the limit at which the program asks before making letters.
        Scalar("INSERT INTO Kontaktliste (Anr_Titel,Vorname,Name,Adresse,PLZ,Ort,Bemerkungen,Status) " &
               "WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 101) " &
               "SELECT 'Herr', 'Max', CONCAT('Spender ', i), 'Weg 1', '12345', 'Musterstadt', @p0, 'aktiv' FROM n", _tag)
        Scalar("INSERT INTO Spenden (KontaktID,KampagnenID,Betrag,Tag_der_Zuwendung,SpendenzweckID,ZahlungsmethodeID,SpendenartID) " &
               "SELECT id, 1, 10, '2025-01-01', 1, 1, 1 FROM Kontaktliste WHERE Bemerkungen=@p0", _tag)
        Dim script As New LetterScript()
        Dim selection = OpenSelection(script, "Textverarbeitungslink6", "J", "SerAuswahl", "RadGridView11a")
        Try
            Assert.Equal("101 Serienbrief(e) drucken", Item(selection, "RadMenuItem6").Text)
            ' fil1 is emptied, so it stays empty only if the „Nein" keeps the program from
            ' collecting contacts for letters.
            _main.fil1 = ""
            script.Answers.Enqueue("N")
            ' This step runs only if the letter window opens. The Assert.True below shows it never
            ' opened, because a used step is removed from Steps.
            script.Steps("SerWordForm1") = Sub(f) f.Close()
            script.Run(Sub() Item(selection, "RadMenuItem6").PerformClick())
            Assert.Contains(script.Shown, Function(t) t.Contains("Achtung! 101 Briefe werden erzeugt. Wollen Sie fortfahren?"))
            ' „Nein" makes no letters.
            Assert.True(script.Steps.ContainsKey("SerWordForm1"))
            Assert.Equal("", _main.fil1)
        Finally
            selection.Close()
        End Try
    End Sub

    <Fact>
    Public Sub An_address_export_of_a_selection_without_rows_writes_an_empty_list()
        Dim script As New LetterScript()
        Dim selection = OpenSelection(script, "Textverarbeitungslink6", "J", "SerAuswahl", "RadGridView11a")
        Try
            ' No test contacts were made, so the tag filter leaves the grid empty before the
            ' export.
            script.Run(Sub() Item(selection, "RadMenuItem15").PerformClick())
        Finally
            selection.Close()
        End Try
        Dim addresses = Assert.Single(Directory.GetFiles(Path.Combine(_folder, "export"), "Adressenexport_*.csv"))
        ' Only the header line.
        Assert.Contains("Anrede,Vorname,Name", Assert.Single(File.ReadAllLines(addresses)))
    End Sub

End Class

''' <summary>
''' Answers what an action opens, as the user would: a form named in Steps is handed to its step once
''' (run from a timer of its own, so that dialogs the step opens are answered too); file dialogs take
''' the next path of Files ("" accepts what the dialog offers); JNInputBox takes the next of Answers;
''' message boxes are read into Shown and confirmed.
''' </summary>
Friend Class LetterScript
    ''' <summary>
    ''' Each message box, question and dialog answered, as "title: text", in the order they were
    ''' answered.
    ''' </summary>
    Public ReadOnly Shown As New List(Of String)
    Public ReadOnly Files As New Queue(Of String)
    Public ReadOnly Answers As New Queue(Of String)
    Public ReadOnly Steps As New Dictionary(Of String, Action(Of Form))
    ''' <summary>
    ''' Holds each answered form and the time after which it may be answered again. Forms given to a
    ''' step get Date.MaxValue and are never answered twice.
    ''' </summary>
    Private ReadOnly _handled As New Dictionary(Of Form, Date)
    ''' <summary>
    ''' Counts steps and clicks scheduled through Later that have not finished. Run keeps waiting
    ''' while it is above zero.
    ''' </summary>
    Private _running As Integer
    Private _failure As Exception
    ''' <summary>
    ''' The deadline of the current run. After it, Answer closes modal forms instead of answering
    ''' them.
    ''' </summary>
    Private _until As Date

    Public Sub Run(action As Action)
        ' A dialog of an earlier run that is shown again is a new one.
        _handled.Clear()
        _until = Now.AddSeconds(60)
        ' A Windows Forms timer ticks on the UI thread, also while action is blocked in
        ' ShowDialog, so the dialogs it opens are answered from inside their own message loops.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub() Answer()
        timer.Start()
        Try
            action()
            ' Forms shown without waiting (Show) are handled before the run ends.
            Do
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop While _running > 0 OrElse (Now < _until AndAlso Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Visible AndAlso Steps.ContainsKey(f.GetType().Name)))
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        ' The timer is stopped before rethrowing. The first failure of a step, or the timeout,
        ' fails the test with its message.
        If _failure IsNot Nothing Then Throw New InvalidOperationException("A step failed: " & _failure.Message, _failure)
    End Sub

    Private Sub Answer()
        ' A run that does not end closes what it waits for, so that the test fails instead of hanging.
        If Now > _until Then
            ' The titles of the modal forms still open are kept for the timeout message. Closing
            ' them lets the blocked ShowDialog calls return, so action finishes.
            If _failure Is Nothing Then _failure = New TimeoutException("still open: " & String.Join(", ", Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.Modal).Select(Function(f) f.Text)))
            For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso x.Modal).ToList()
                f.Close()
            Next
            Return
        End If
        ' A dialog still open a while after its answer (e.g. behind a question of its own) is answered again.
        For Each f In _handled.Keys.ToList()
            ' Forms that are gone or hidden are forgotten. A modal form without a step becomes
            ' eligible again 3 seconds after its answer, while step forms keep Date.MaxValue.
            If f.IsDisposed OrElse Not f.Visible OrElse (_handled(f) < Now AndAlso Not Steps.ContainsKey(f.GetType().Name) AndAlso f.Modal) Then _handled.Remove(f)
        Next
        ' A copy of OpenForms is walked, because closing a form while iterating would change the
        ' collection.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible OrElse _handled.ContainsKey(f) Then Continue For
            Dim name = f.GetType().Name
            If Steps.ContainsKey(name) Then
                ' Each step is used once: it is removed from Steps before it runs. A second form
                ' of the same type is then treated as an ordinary dialog.
                _handled(f) = Date.MaxValue
                Dim stepAction = Steps(name)
                Steps.Remove(name)
                ' The step runs from its own timer, after this pass of Answer has returned.
                ' Dialogs the step opens are then met by later ticks instead of blocking this
                ' loop.
                Later(Sub() stepAction(f))
            ElseIf TypeOf f Is Telerik.WinControls.RadMessageBoxForm Then
                _handled(f) = Now.AddSeconds(3)
                Shown.Add(f.Text & ": " & DirectCast(f, Telerik.WinControls.RadMessageBoxForm).MessageText)
                ' Every message box is confirmed with OK, whatever buttons it offers.
                f.DialogResult = DialogResult.OK
                f.Close()
            ElseIf name = "JNInputBox" Then
                _handled(f) = Now.AddSeconds(3)
                Shown.Add(f.Text & ": " & DatabaseTestUi.Part(f, "Lbl_Prompt").Text)
                ' Without a queued answer, J is given. Any answer other than J or N presses
                ' RadButton1, which is how A is chosen.
                Dim choice = If(Answers.Count > 0, Answers.Dequeue(), "J")
                DirectCast(DatabaseTestUi.Part(f, If(choice = "J", "But_OK", If(choice = "N", "But_Cancel", "RadButton1"))), Button).PerformClick()
            ElseIf f.Modal Then
                _handled(f) = Now.AddSeconds(3)
                ' Only an exact ComboBox with DropDown style counts as the name box, so derived or
                ' list-only combo boxes are ignored.
                Dim nameBox = DatabaseTestUi.AllControls(f).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                Dim accept = DatabaseTestUi.AllControls(f).OfType(Of Button)().FirstOrDefault(Function(b) {"Open", "Save", "OK", "Yes"}.Contains(b.Text))
                ' With no queued path, even a file dialog goes to the branch below and is accepted
                ' as offered.
                If nameBox IsNot Nothing AndAlso Files.Count > 0 Then
                    ' Mono rewrites its list of recently used files without truncating it, so an
                    ' earlier run's list can leave it unreadable and the dialog's Open fails.
                    IO.File.Delete(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".recently-used"))
                    Dim fileName = Files.Dequeue()
                    Shown.Add(f.Text & ": " & If(fileName = "", nameBox.Text, fileName))
                    ' An empty queued path keeps the name the dialog suggests, and the suggested
                    ' name is what Shown records.
                    If fileName <> "" Then nameBox.Text = fileName
                    ' Clicked from a timer of its own: a question the click opens (e.g. „overwrite?")
                    ' is then answered too.
                    Later(Sub() accept.PerformClick())
                Else
                    Shown.Add(f.Text & ": " & String.Join(" ", DatabaseTestUi.AllControls(f).Select(Function(c) c.Text)))
                    ' A modal form without a recognised accept button is simply closed.
                    If accept IsNot Nothing Then Later(Sub() accept.PerformClick()) Else f.Close()
                End If
            End If
        Next
    End Sub

    Private Sub Later(stepAction As Action)
        ' The counter rises before the timer starts, so Run cannot end between scheduling and
        ' running the action.
        _running += 1
        Dim once As New Timer With {.Interval = 50}
        AddHandler once.Tick, Sub()
                                  ' The timer stops and disposes itself on its first tick, so the
                                  ' action runs exactly once.
                                  once.Stop()
                                  once.Dispose()
                                  Try
                                      stepAction()
                                  Catch ex As Exception
                                      ' Only the first exception is kept, and Run rethrows it. A
                                      ' later one would hide the cause.
                                      If _failure Is Nothing Then _failure = ex
                                  Finally
                                      ' Decremented in Finally, so a failing action still lets Run
                                      ' stop waiting.
                                      _running -= 1
                                  End Try
                              End Sub
        once.Start()
    End Sub
End Class
