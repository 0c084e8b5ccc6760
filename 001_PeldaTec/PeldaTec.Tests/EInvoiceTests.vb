' The RENVEREL e-invoice through the program's own code, against the PELDATEC database the program
' made itself: the ZUGFeRD invoice window with the shipped mapping defaults, its PDF/A-3 with the
' invoice XML and the validator's verdict; advance, standing and final invoices numbered through
' „RE" and opened in their previews; correction invoices from the window's correction button.
Imports System.Globalization
Imports System.Windows.Forms
Imports Devart.Data.MySql
Imports PeldaTec

Public Class EInvoiceTests
    Inherits ImportExportTestBase
    Implements IClassFixture(Of PeldaTecDatabaseFixture), IDisposable

    Private Shared ReadOnly Today As Date = Date.Today
    ' Invoice and offer numbers of this run: a range of their own, so runs against the same
    ' database do not meet.
    Private Shared nextNumber As Long = 9700000000L + ((DateTime.UtcNow.Ticks \ TimeSpan.TicksPerSecond) Mod 10000000L) * 100L
    Private Shared ReadOnly MainState As String() = {"Lizname", "KontaktNr", "AktReNr", "AktANr", "RPrint", "RPrint_Blanko", "LPrint", "LPrint_Blanko"}

    Private ReadOnly _main As Object
    Private ReadOnly _saved As New Dictionary(Of String, Object)
    Private ReadOnly _format As String
    Private ReadOnly _work As String

    Public Sub New(fixture As PeldaTecDatabaseFixture)
        _main = DatabaseTestUi.DefaultForm("MainForm1")
        For Each name In MainState
            _saved(name) = _main.GetType().GetField(name).GetValue(_main)
        Next
        _main.Lizname = "RENVEREL"
        _main.RPrint = True : _main.RPrint_Blanko = False : _main.LPrint = False : _main.LPrint_Blanko = False
        _format = Setting("Status", InvoiceOutputConfiguration.ParameterName)
        SetSetting("Status", InvoiceOutputConfiguration.ParameterName, "aktiv")
        _work = Path.Combine(Path.GetTempPath(), "einvoice-" & Guid.NewGuid().ToString("N"))
        ' The tables the program sets up at its start for RENVEREL.
        Using con = Connection()
            DocumentKindStorage.EnsureTable(con)
            FinalInvoiceAllocationStorage.EnsureSchema(con)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each name In MainState
            _main.GetType().GetField(name).SetValue(_main, _saved(name))
        Next
        SetSetting("Status", InvoiceOutputConfiguration.ParameterName, _format)
        If Directory.Exists(_work) Then Directory.Delete(_work, True)
    End Sub

    Private Shared Function Factory() As Func(Of Common.DbConnection)
        Dim text As String
        Using con = Connection()
            text = con.ConnectionString
        End Using
        Return Function() New MySqlConnection(text)
    End Function

    Private Shared Function Database() As String
        Return DatabaseTestUi.DefaultForm("LoginForm1").DBPeldaTecName
    End Function

    Private Shared Function NewContact() As Integer
        Execute("INSERT INTO Kontaktliste (Firma,Adresse,PLZ,Ort,Land,Status) VALUES (@p0,'Hafenstr. 7','28195','Bremen','DE','aktiv')",
                "Belegtest " & Guid.NewGuid().ToString("N").Substring(0, 8))
        Return Convert.ToInt32(Execute("SELECT MAX(ID) FROM Kontaktliste"))
    End Function

    ''' <summary>
    ''' A document of the contact dated today with priced lines at 19 percent (positions 10, 20, …);
    ''' numbered as invoice when invoice is set, else an unnumbered offer. Returns its number.
    ''' </summary>
    Private Shared Function NewDocument(contact As Integer, invoice As Boolean, ParamArray lines() As Tuple(Of String, Decimal)) As Long
        Dim number = Threading.Interlocked.Increment(nextNumber)
        For i = 0 To lines.Length - 1
            Execute("INSERT INTO Rechnungen (KontaktID,RENR,ANR,PosNR,`Artikel-Nr`,Datum,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Bezahlt) " &
                    "VALUES (@p0,@p1,@p2,@p3,'A1',@p4,@p5,'','Stk',1,@p6,19,@p6,@p7,0)",
                    contact, If(invoice, number, 0L), If(invoice, 0L, number), (i + 1) * 10, Today, lines(i).Item1, CDbl(lines(i).Item2), CDbl(Decimal.Round(lines(i).Item2 * 1.19D, 2)))
        Next
        Return number
    End Function

    Private Shared Function Line(text As String, net As Decimal) As Tuple(Of String, Decimal)
        Return Tuple.Create(text, net)
    End Function

    ''' <summary>The mapping defaults the program ships beside itself.</summary>
    Private Shared Function ShippedDefaults() As RenverelInvoiceMappingOptions
        Return RenverelInvoiceMappingFile.ReadGeneral(Path.Combine(Report5OutputEnvironment.RuntimeDirectory, "Report5-defaults.json"))
    End Function

    ''' <summary>The invoice as the ZUGFeRD window maps it: read, automatic mapping over the defaults, mapper.</summary>
    Private Shared Function Mapped(invoice As Long, ByRef data As RenverelInvoiceData) As InvoiceSnapshot
        data = New RenverelInvoiceDataReader().Read(Factory(), Database(), invoice)
        Return New RenverelInvoiceMapper().Create(data, RenverelReport5AutomaticMapping.Create(data, ShippedDefaults()))
    End Function

    Private Shared Function Counter() As Long
        Return Convert.ToInt64(Execute("SELECT RNR FROM Verwaltung WHERE ID=1"))
    End Function

    Private Shared Function Numbered(counter As Long) As Long
        Return Long.Parse(Today.ToString("yyMM", CultureInfo.InvariantCulture) & (counter Mod 10000).ToString("0000", CultureInfo.InvariantCulture), CultureInfo.InvariantCulture)
    End Function

    <Fact>
    Public Sub A_RENVEREL_invoice_opens_as_ZUGFeRD_and_its_output_stops_at_the_missing_licence()
        Dim contact = NewContact()
        Dim invoice = NewDocument(contact, True, Line("Wartung Server", 500D))
        _main.KontaktNr = contact.ToString(CultureInfo.InvariantCulture)
        _main.AktReNr = invoice.ToString(CultureInfo.InvariantCulture)
        _main.AktANr = "0"

        Dim window As Form = DatabaseTestUi.DefaultForm("RechnungenRENVEREL_Report")
        Dim title As String = Nothing, stopped As Exception = Nothing
        Dim shown = Work(window,
            Sub()
                title = window.Text
                ' „FiBu speichern" renders the invoice and hands it to the e-invoice processing.
                Try
                    DatabaseTestUi.Invoke(window, "RadButton2_Click", window, EventArgs.Empty)
                Catch ex As Exception
                    stopped = ex
                End Try
            End Sub)

        Assert.True(title = "Report5 – ZUGFeRD – R" & invoice.ToString(CultureInfo.InvariantCulture) AndAlso shown.Count = 0, title & " | " & String.Join(" | ", shown))
        Assert.IsType(Of InvalidOperationException)(stopped)
        Assert.StartsWith("ZUGFeRD-Erzeugung oder Pruefung fehlgeschlagen (FileNotFoundException).", stopped.Message)
    End Sub

    <Fact>
    Public Sub The_invoice_window_shows_its_buttons_with_text_beside_every_viewer_item()
        Dim contact = NewContact()
        _main.KontaktNr = contact.ToString(CultureInfo.InvariantCulture)
        _main.AktReNr = NewDocument(contact, True, Line("Wartung Server", 500D)).ToString(CultureInfo.InvariantCulture)
        _main.AktANr = "0"

        Dim window As Form = DatabaseTestUi.DefaultForm("RechnungenRENVEREL_Report")
        Dim seen As New List(Of String), faults As New List(Of String)
        Work(window,
            Sub()
                Dim items = DatabaseTestUi.AllControls(DatabaseTestUi.Part(window, "ReportViewer1")).OfType(Of ToolStrip)().
                    SelectMany(Function(t) t.Items.Cast(Of ToolStripItem)()).Where(Function(i) i.Available).ToList()
                seen.AddRange(items.Select(Function(i) If(i.AccessibleName, i.Text)))
                For Each button In window.Controls.OfType(Of Telerik.WinControls.UI.RadButton)().Where(Function(b) b.Visible)
                    seen.Add(button.Text.Trim())
                    If Not DrawsText(button) Then faults.Add(button.Text.Trim() & ": no text")
                    For Each item In items.Where(Function(i) i.Placement <> ToolStripItemPlacement.Main OrElse
                                                     i.Owner.RectangleToScreen(i.Bounds).IntersectsWith(button.RectangleToScreen(button.ClientRectangle)))
                        faults.Add(button.Text.Trim() & " covers " & If(item.AccessibleName, item.Text))
                    Next
                Next
            End Sub)

        Assert.True(seen.Contains("FiBu speichern") AndAlso seen.Contains("Korrektur auswählen") AndAlso seen.Contains("Suchen"), String.Join(" | ", seen))
        Assert.Empty(faults)
    End Sub

    ''' <summary>Whether the button, painted as on screen, shows dark text pixels inside its border and focus frame.</summary>
    Private Shared Function DrawsText(button As Control) As Boolean
        Using picture As New Drawing.Bitmap(button.Width, button.Height), graphics = Drawing.Graphics.FromImage(picture)
            graphics.Clear(Drawing.Color.White)
            DatabaseTestUi.Invoke(button, "OnPaint", New PaintEventArgs(graphics, button.ClientRectangle))
            For x = 5 To button.Width - 6
                For y = 5 To button.Height - 6
                    If picture.GetPixel(x, y).GetBrightness() < 0.3F Then Return True
                Next
            Next
        End Using
        Return False
    End Function

    <Fact>
    Public Sub The_mapped_invoice_is_refused_by_the_XML_writer_without_licence_and_its_PDF_A3_with_invoice_XML_is_valid()
        Dim contact = NewContact()
        Dim invoice = NewDocument(contact, True, Line("Wartung Server", 500D), Line("Einrichtung Arbeitsplatz", 120.5D))
        Dim data As RenverelInvoiceData = Nothing
        Dim snapshot = Mapped(invoice, data)
        Assert.Equal("R" & invoice.ToString(CultureInfo.InvariantCulture), snapshot.Number)
        Assert.Equal({500D, 120.5D}, snapshot.Lines.Select(Function(l) l.Net).ToArray())
        Assert.Equal(620.5D, snapshot.Net)
        Assert.Equal(117.9D, snapshot.Tax)
        Assert.Equal(738.4D, snapshot.Gross)
        Assert.Equal("Firmenname", snapshot.Seller.Name)
        Assert.Equal((10000 + contact).ToString(CultureInfo.InvariantCulture), snapshot.Buyer.Id)

        Directory.CreateDirectory(_work)
        Dim xml = Path.Combine(_work, "factur-x.xml")
        Dim refused = Assert.Throws(Of InvalidOperationException)(Sub() Call New FacturXInvoiceWriter().Write(snapshot, xml))
        Assert.Equal("No license set.", refused.Message)
        Assert.False(File.Exists(xml))

        ' Behind the licence, with the invoice XML of the test data in place of the writer's: the
        ' report of the mapped invoice becomes a PDF/A-3 carrying it, and the check passes both.
        Dim report As New Report5(snapshot, data)
        Dim rendered = New Telerik.Reporting.Processing.ReportProcessor().RenderReport("PDF", New Telerik.Reporting.InstanceReportSource With {.ReportDocument = report}, Nothing)
        Assert.False(rendered.HasErrors)
        Dim writer As New TelerikInvoicePdfWriter()
        Dim pdf = writer.Embed(rendered.DocumentBytes, File.ReadAllBytes(TestFile("factur-x-basic.xml")))
        Dim pdfPath = Path.Combine(_work, "rechnung.pdf")
        File.WriteAllBytes(pdfPath, pdf)
        File.Copy(TestFile("factur-x-basic.xml"), xml)

        Dim tools = Path.Combine(Report5OutputEnvironment.RuntimeDirectory, "Werkzeuge")
        Dim validator As New MustangInvoiceValidator(Path.Combine({tools, "java17", "jre", "bin", "java.exe"}), Path.Combine(tools, "Mustang-CLI-2.26.0.jar"))
        validator.Validate(xml, pdfPath, Path.Combine(_work, "Pruefung"))
        Assert.Contains("factur-x.xml", File.ReadAllText(Path.Combine(_work, "Pruefung", "pdf-validation.txt")))

        ' A PDF that carries invoice XML gets no second one.
        Assert.Throws(Of InvalidOperationException)(Function() writer.Embed(pdf, File.ReadAllBytes(xml)))
    End Sub

    <Fact>
    Public Sub RE_on_a_standing_offer_numbers_it_once_and_opens_the_standing_invoice()
        Dim contact = NewContact()
        Dim offer = NewDocument(contact, False, Line("Monatliche Pauschale Serverbetreuung", 80D))
        Dim first = New Date(Today.Year, Today.Month, 1)
        Dim terms As New StandingInvoiceTerms(first, "14 Tage netto", first.AddDays(14))
        Using con = Connection()
            Call New DocumentKindStorage().SaveDraftSelection(con, contact, offer, StoredDocumentKind.Standing, StoredDocumentKind.Standard, terms, Nothing)
        End Using
        Dim counter = EInvoiceTests.Counter()
        _main.KontaktNr = contact.ToString(CultureInfo.InvariantCulture)
        _main.AktANr = offer.ToString(CultureInfo.InvariantCulture)
        _main.AktReNr = "0"

        ' „RE": the dialog keeps the stored kind; the question is answered „Ja".
        Dim shown = ChooseInvoice(contact)
        Dim number = Numbered(counter + 1)
        Assert.True(_main.AktReNr = number.ToString(CultureInfo.InvariantCulture), String.Join(" | ", shown))
        Assert.Equal(counter + 1, EInvoiceTests.Counter())
        Assert.Equal(number, Convert.ToInt64(Execute("SELECT RENR FROM Rechnungen WHERE ANR=@p0", offer)))
        Using con = Connection()
            Dim stored = New DocumentKindStorage().LoadContext(con, contact, number, True)
            Assert.True(stored.IsNumbered)
            Assert.Equal(StoredDocumentKind.Standing, stored.Kind)
            Assert.True(StandingInvoiceTermsStorage.Same(terms, stored.StandingTerms))
        End Using

        Dim title As String = Nothing
        Dim window As Form = DatabaseTestUi.DefaultForm("RechnungenRENVEREL_Report")
        shown = Work(window, Sub() title = window.Text)
        Assert.True(title = "Report5 – Dauerrechnung R" & number.ToString(CultureInfo.InvariantCulture), title & " | " & String.Join(" | ", shown))

        ' The numbered invoice chosen again keeps its number.
        shown = ChooseInvoice(contact)
        Assert.True(_main.AktReNr = number.ToString(CultureInfo.InvariantCulture), String.Join(" | ", shown))
        Assert.Equal(counter + 1, EInvoiceTests.Counter())
    End Sub

    <Fact>
    Public Sub RE_on_a_standard_offer_numbers_it_once_and_opens_the_ZUGFeRD_invoice()
        Dim contact = NewContact()
        Dim offer = NewDocument(contact, False, Line("Wartung Server", 500D), Line("Einrichtung Arbeitsplatz", 120.5D))
        Dim counter = EInvoiceTests.Counter()
        Dim number = Numbered(counter + 1)
        _main.KontaktNr = contact.ToString(CultureInfo.InvariantCulture)
        ' „RE" on the offer, then on the invoice the list shows in its place; „Standardrechnung"
        ' stays chosen.
        For Each numbers In {({"0", offer.ToString(CultureInfo.InvariantCulture)}), ({number.ToString(CultureInfo.InvariantCulture), "0"})}
            _main.AktReNr = numbers(0) : _main.AktANr = numbers(1)
            Dim shown = ChooseInvoice(contact)
            Dim title As String = Nothing
            Dim window As Form = DatabaseTestUi.DefaultForm("RechnungenRENVEREL_Report")
            shown.AddRange(Work(window, Sub() title = window.Text))
            Assert.True(title = "Report5 – ZUGFeRD – R" & number.ToString(CultureInfo.InvariantCulture), title & " | " & String.Join(" | ", shown))
            Assert.Equal(counter + 1, EInvoiceTests.Counter())
            Assert.Equal({number, number}, Rows("SELECT RENR FROM Rechnungen WHERE ANR=@p0", offer).AsEnumerable().Select(Function(r) Convert.ToInt64(r(0))).ToArray())
        Next
    End Sub

    ''' <summary>
    ''' The „RE" cell of the invoice list: each dialog first gets the choices, then the output
    ''' dialog and the rest are confirmed, the question answered „Ja"; the print flags are set
    ''' from the answer as the list does.
    ''' </summary>
    Private Function ChooseInvoice(contact As Integer, Optional choices As Action(Of Form) = Nothing) As List(Of String)
        _main.RPrint = False : _main.RPrint_Blanko = False : _main.LPrint = False : _main.LPrint_Blanko = False
        Dim answer As String = Nothing, chosen As Boolean
        Dim shown = Answered(Sub() chosen = DocumentOutputChoice.TryChoose(Nothing, "RE", contact.ToString(CultureInfo.InvariantCulture), answer),
                             Function(dialog) As DialogResult?
                                 If choices IsNot Nothing Then choices(dialog)
                                 Return If({"Anzahlungsrechnung", "Dauerrechnung", "Schlussrechnung"}.Contains(dialog.Text), DialogResult.Yes, DialogResult.OK)
                             End Function)
        Assert.True(chosen, String.Join(" | ", shown))
        _main.RPrint = answer = "J" : _main.RPrint_Blanko = answer <> "J"
        Return shown
    End Function

    <Fact>
    Public Sub RE_on_an_advance_offer_numbers_the_advance_invoice_and_opens_its_preview()
        Dim contact = NewContact()
        Dim counter = EInvoiceTests.Counter()
        Dim shown As List(Of String) = Nothing
        Dim number = AdvanceInvoice(contact, 300D, shown)
        Assert.Equal(Numbered(counter + 1), number)
        Assert.Equal(counter + 1, EInvoiceTests.Counter())
        Assert.Contains(shown, Function(t) t.StartsWith("Anzahlungsrechnung: ", StringComparison.Ordinal))

        Dim title As String = Nothing
        Dim window As Form = DatabaseTestUi.DefaultForm("RechnungenRENVEREL_Report")
        shown = Work(window, Sub() title = window.Text)
        Assert.True(title = "Report5 – Anzahlungsrechnung R" & number.ToString(CultureInfo.InvariantCulture), title & " | " & String.Join(" | ", shown))
    End Sub

    <Fact>
    Public Sub RE_on_an_offer_with_paid_advances_makes_the_final_invoice_less_the_chosen_advances()
        Dim contact = NewContact()
        Dim shown As List(Of String) = Nothing
        Dim first = AdvanceInvoice(contact, 300D, shown)
        Dim second = AdvanceInvoice(contact, 200D, shown)
        Execute("UPDATE Rechnungen SET Bezahlt=1 WHERE RENR IN (@p0,@p1)", first, second)
        Dim offer = NewDocument(contact, False, Line("Servereinrichtung komplett", 1000D))
        Using con = Connection()
            Call New DocumentKindStorage().SaveForDraft(con, contact, offer, StoredDocumentKind.Standard)
        End Using
        Dim counter = EInvoiceTests.Counter()
        _main.AktANr = offer.ToString(CultureInfo.InvariantCulture)
        _main.AktReNr = "0"

        ' „Schlussrechnung: bezahlte Anzahlungen auswählen", both advances ticked.
        shown = ChooseInvoice(contact, Sub(dialog)
                                           If TypeOf dialog Is DocumentOutputChoiceDialog Then
                                               DirectCast(Field(dialog, "finalChoice"), Telerik.WinControls.UI.RadRadioButton).IsChecked = True
                                           ElseIf TypeOf dialog Is FinalInvoiceSelectionDialog Then
                                               For Each row In DirectCast(Field(dialog, "payments"), Telerik.WinControls.UI.RadGridView).Rows
                                                   row.Cells("Selected").Value = True
                                               Next
                                           End If
                                       End Sub)
        Dim number = Numbered(counter + 1)
        Assert.True(_main.AktReNr = number.ToString(CultureInfo.InvariantCulture), String.Join(" | ", shown))
        Assert.Equal(595D, Convert.ToDecimal(Execute("SELECT SUM(Brutto) FROM renverel_anzahlungszuordnung WHERE KontaktID=@p0 AND SchlussANR=@p1", contact, offer)))

        Dim title As String = Nothing
        Dim window As Form = DatabaseTestUi.DefaultForm("RechnungenRENVEREL_Report")
        shown = Work(window, Sub() title = window.Text)
        Assert.True(title = "Report5 – Schlussrechnung R" & number.ToString(CultureInfo.InvariantCulture), title & " | " & String.Join(" | ", shown))
    End Sub

    ''' <summary>An advance offer of the contact, numbered through „RE"; returns the invoice number.</summary>
    Private Function AdvanceInvoice(contact As Integer, net As Decimal, ByRef shown As List(Of String)) As Long
        Dim offer = NewDocument(contact, False, Line("Anzahlung Servereinrichtung", net))
        Using con = Connection()
            Call New DocumentKindStorage().SaveForDraft(con, contact, offer, StoredDocumentKind.Advance)
        End Using
        _main.AktANr = offer.ToString(CultureInfo.InvariantCulture)
        _main.AktReNr = "0"
        shown = ChooseInvoice(contact)
        Return Long.Parse(_main.AktReNr, CultureInfo.InvariantCulture)
    End Function

    <Fact>
    Public Sub The_correction_button_creates_a_partial_and_a_full_correction_invoice_once()
        Dim contact = NewContact()
        Dim counter = EInvoiceTests.Counter()

        ' Partial: position 20 credited with 50,00 net; asked again, the existing one is named.
        Dim invoice = NewDocument(contact, True, Line("Wartung Server", 300D), Line("Lizenz Datensicherung", 200D))
        Dim key = "R" & invoice.ToString(CultureInfo.InvariantCulture)
        Dim shown = Correct(contact, invoice, Sub(dialog)
                                                  Dim grid = DirectCast(Field(dialog, "positions"), Telerik.WinControls.UI.RadGridView)
                                                  Dim row = grid.Rows.First(Function(r) CInt(r.Tag) = 20)
                                                  row.Cells("Selected").Value = True
                                                  row.Cells("Credit").Value = "50,00"
                                              End Sub)
        Dim number = Numbered(counter + 1)
        Assert.True(shown.Any(Function(t) t.Contains("Die Teilkorrektur wurde angelegt: R" & number.ToString(CultureInfo.InvariantCulture))), String.Join(" | ", shown))
        Dim created = Rows("SELECT Artikeltext,Nettobetrag,Bruttobetrag FROM Rechnungen WHERE RENR=@p0 ORDER BY PosNR", number)
        Assert.Equal("Teilkorrektur zu Rechnung " & key & " vom " & Today.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture) & ".", created.Rows(0)("Artikeltext"))
        Assert.Equal({0D, -50D}, created.AsEnumerable().Select(Function(r) Convert.ToDecimal(r("Nettobetrag"))).ToArray())
        Assert.Equal(-59.5D, created.AsEnumerable().Sum(Function(r) Convert.ToDecimal(r("Bruttobetrag"))))
        Assert.Equal(500D, Convert.ToDecimal(Execute("SELECT SUM(Nettobetrag) FROM Rechnungen WHERE RENR=@p0", invoice)))
        shown = Correct(contact, invoice, Sub(dialog) DirectCast(Field(dialog, "fullChoice"), Telerik.WinControls.UI.RadRadioButton).IsChecked = True)
        Assert.True(shown.Any(Function(t) t.Contains("Vorhandene Korrekturrechnung: R" & number.ToString(CultureInfo.InvariantCulture))), String.Join(" | ", shown))
        Assert.Equal(counter + 1, EInvoiceTests.Counter())

        ' Full: every position with its sign turned.
        invoice = NewDocument(contact, True, Line("Wartung Server", 300D), Line("Lizenz Datensicherung", 200D))
        key = "R" & invoice.ToString(CultureInfo.InvariantCulture)
        shown = Correct(contact, invoice, Sub(dialog) DirectCast(Field(dialog, "fullChoice"), Telerik.WinControls.UI.RadRadioButton).IsChecked = True)
        number = Numbered(counter + 2)
        Assert.True(counter + 2 = EInvoiceTests.Counter(), String.Join(" | ", shown))
        created = Rows("SELECT Artikeltext,Nettobetrag,Bruttobetrag FROM Rechnungen WHERE RENR=@p0 ORDER BY PosNR", number)
        Assert.Equal(3, created.Rows.Count)
        Assert.Equal("Vollständige Korrektur zu Rechnung " & key & " vom " & Today.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture) & ".", created.Rows(0)("Artikeltext"))
        Assert.Equal(-500D, created.AsEnumerable().Sum(Function(r) Convert.ToDecimal(r("Nettobetrag"))))
        Assert.Equal(-595D, created.AsEnumerable().Sum(Function(r) Convert.ToDecimal(r("Bruttobetrag"))))
    End Sub

    ''' <summary>
    ''' Opens the invoice in the ZUGFeRD window and clicks its „Korrekturrechnung anlegen" button;
    ''' the selection dialog gets the choice and „Weiter", the safety question „Ja", every other
    ''' message OK. Returns the messages shown.
    ''' </summary>
    Private Function Correct(contact As Integer, invoice As Long, choice As Action(Of Form)) As List(Of String)
        _main.KontaktNr = contact.ToString(CultureInfo.InvariantCulture)
        _main.AktReNr = invoice.ToString(CultureInfo.InvariantCulture)
        _main.AktANr = "0"
        Dim window As Form = DatabaseTestUi.DefaultForm("RechnungenRENVEREL_Report")
        Return Work(window,
                    Sub() CorrectionButton(window).PerformClick(),
                    Function(dialog) As DialogResult?
                        If TypeOf dialog Is PartialCorrectionSelectionDialog Then
                            choice(dialog)
                            DatabaseTestUi.Invoke(dialog, "ContinueSelection", dialog, EventArgs.Empty)
                            Return Nothing
                        End If
                        Return If(dialog.Text.EndsWith("wirklich anlegen?", StringComparison.Ordinal), DialogResult.Yes, DialogResult.OK)
                    End Function)
    End Function

    Private Shared Function CorrectionButton(window As Form) As ToolStripItem
        Dim viewer = DatabaseTestUi.Part(window, "ReportViewer1")
        Return DatabaseTestUi.AllControls(viewer).OfType(Of ToolStrip)().SelectMany(Function(t) t.Items.Cast(Of ToolStripItem)()).
            First(Function(i) i.AccessibleName = "Korrektur auswählen")
    End Function

    Private Shared Function Field(owner As Object, name As String) As Object
        Return owner.GetType().GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(owner)
    End Function

    ''' <summary>
    ''' Shows the window as the invoice list does (modal, default instance), runs the action once it
    ''' is shown and closes it; every other dialog is recorded and closed.
    ''' </summary>
    Private Shared Function Work(window As Form, action As Action, Optional answer As Func(Of Form, DialogResult?) = Nothing) As List(Of String)
        Dim failure As Exception = Nothing
        Dim handler As EventHandler =
            Sub()
                Try
                    action()
                Catch ex As Exception
                    failure = ex
                End Try
                window.Close()
            End Sub
        AddHandler window.Shown, handler
        Dim shown As List(Of String)
        Try
            shown = Answered(Sub() window.ShowDialog(), answer, window)
        Finally
            window.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        Return shown
    End Function

    ''' <summary>
    ''' Runs the action; each dialog it opens (other than the window) is recorded and answered, by
    ''' default with Cancel. A dialog the answer leaves open is cancelled when it is met again.
    ''' </summary>
    Private Shared Function Answered(action As Action, answer As Func(Of Form, DialogResult?), Optional window As Form = Nothing) As List(Of String)
        Dim shown As New List(Of String)
        Dim met As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' The dialog on top; one that opened another waits for it.
                Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso f.Modal AndAlso f IsNot window)
                If dialog Is Nothing Then Return
                Dim result As DialogResult? = DialogResult.Cancel
                If met.Add(dialog) Then
                    shown.Add(dialog.Text & ": " & String.Join(" ", AllTexts(dialog)))
                    If answer IsNot Nothing Then result = answer(dialog)
                End If
                If result.HasValue Then
                    dialog.DialogResult = result.Value
                    If dialog.Visible Then dialog.Close()
                End If
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return shown
    End Function

    Private Shared Function AllTexts(parent As Control) As IEnumerable(Of String)
        Return DatabaseTestUi.AllControls(parent).Select(Function(c) c.Text)
    End Function
End Class
