' Invoices and offers of the contact window's sub-view „Angebote/Rechnungen" through the program's
' own code: list, create, edit positions, duplicate, delete, set the payment date and the classic
' output (preview, mail, PDF), against the PELDATEC database the program made itself.
Imports System.Globalization
Imports System.Reflection
Imports System.Windows.Forms
Imports Telerik.WinControls.UI
Imports UglyToad.PdfPig

''' <summary>
''' Each test builds its own contacts, articles and invoice rows through the helpers below and
''' drives the real contact window. The constructor and Dispose bracket every test: they snapshot
''' and restore the main form's fields and the number counters, and they remove the rows the helpers
''' created. InvoiceScript answers whatever dialogs an action opens.
''' </summary>
Public Class InvoiceTests
    Inherits ImportExportTestBase
    Implements IClassFixture(Of PeldaTecDatabaseFixture), IDisposable

    ''' <summary>
    ''' Held as Object so that fields such as Lizname, KontaktNr or Kontaktbearbeitung are set
    ''' late-bound by name. The fields listed in MainState are put back by Dispose.
    ''' </summary>
    Private ReadOnly _main As Object
    ''' <summary>
    ''' Maps each MainState field name to the value it had when the test began. Dispose writes these
    ''' values back so that the next test starts from the same main form.
    ''' </summary>
    Private ReadOnly _state As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Index 0 holds the invoice counter RNR and index 1 the offer counter ANR of Verwaltung row 1,
    ''' as strings. Dispose restores both, which undoes every increment the program made while
    ''' creating numbers.
    ''' </summary>
    Private ReadOnly _counters As String()
    ''' <summary>
    ''' Ids of every contact made by NewContact. Dispose deletes their invoice rows, their
    ''' Sonstigedaten row and the contact itself, even when the test failed.
    ''' </summary>
    Private ReadOnly _contacts As New List(Of String)
    ''' <summary>
    ''' Article numbers made by NewArticle, including article 9999999 when a test had to create it.
    ''' Articles that already existed are not listed and are left in place.
    ''' </summary>
    Private ReadOnly _articles As New List(Of String)
    ''' <summary>
    ''' Read and written through Type.GetField(name), which without binding flags finds only public
    ''' fields. A name that is not a public field of the main form's type therefore makes the
    ''' constructor throw.
    ''' </summary>
    Private Shared ReadOnly MainState As String() = {"Lizname", "Bereich", "docdigital", "Personal", "LastMenuItem1", "dsatz", "anlagenpath", "docpath", "KontaktNr", "AktReNr", "AktANr", "RPrint", "RPrint_Blanko", "LPrint", "LPrint_Blanko"}

    ''' <summary>
    ''' A new instance is made for each test, so the snapshot is taken right before that test's own
    ''' changes.
    ''' </summary>
    Public Sub New(fixture As PeldaTecDatabaseFixture)
        _main = DatabaseTestUi.DefaultForm("MainForm1")
        For Each field In MainState
            ' Captures the current value of each MainState field before any test code changes it.
            _state(field) = _main.GetType().GetField(field).GetValue(_main)
        Next
        ' Both counters are read through Scalar, so a NULL counter is kept as "" and written back
        ' in that form.
        _counters = {Scalar("SELECT RNR FROM Verwaltung WHERE id=1"), Scalar("SELECT ANR FROM Verwaltung WHERE id=1")}
        ' Default licence and flags for the tests; a test that needs another licence, such as ASH
        ' or TORSATEC, overwrites Lizname after this point.
        _main.Lizname = "BDPFAKT"
        _main.Bereich = "ALLGEMEIN"
        _main.docdigital = False
        _main.Personal = False
    End Sub

    ''' <summary>
    ''' Children are removed before parents: the invoice rows and Sonstigedaten rows go first, then
    ''' the contact row. The counters and the main form fields are restored last.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each id In _contacts
            ' Removes every invoice and offer position that belongs to the contact, including rows
            ' the program wrote itself, such as copies and new positions.
            Execute("DELETE FROM Rechnungen WHERE KontaktID=@p0", id)
            Execute("DELETE FROM Sonstigedaten WHERE KontaktID=@p0", id)
            Execute("DELETE FROM Kontaktliste WHERE id=@p0", id)
        Next
        For Each number In _articles
            Execute("DELETE FROM Artikel WHERE ArtNr=@p0", number)
        Next
        ' Restores RNR and ANR to the values read in the constructor, undoing any numbers handed
        ' out during the test.
        Execute("UPDATE Verwaltung SET RNR=@p0, ANR=@p1 WHERE id=1", _counters(0), _counters(1))
        For Each field In MainState
            ' Writes each snapshot value back into the main form's field of the same name.
            _main.GetType().GetField(field).SetValue(_main, _state(field))
        Next
    End Sub

    ' ---------------- data ----------------

    Private Shared Function Scalar(sql As String, ParamArray values() As Object) As String
        ' Passes the query and its @p0, @p1 … values to the base class's Execute and turns the
        ' value it returns into text.
        Dim result = Execute(sql, values)
        ' A Nothing or DBNull result becomes "", and numbers are formatted with the invariant
        ' culture. For example, a counter of 42 reads as "42" and a SUM over no rows reads as "".
        Return If(result Is Nothing OrElse TypeOf result Is DBNull, "", Convert.ToString(result, CultureInfo.InvariantCulture))
    End Function

    ''' <summary>A contact with address, mail address and further data, as the contact window keeps it.</summary>
    Private Function NewContact(name As String) As String
        ' The address fields are fixed; only the name and the mail address vary. The mail address
        ' is the lower-cased name followed by a fixed domain, so each contact gets its own
        ' address.
        Execute("INSERT Kontaktliste (Anr_Titel,Vorname,Name,Adresse,PLZ,Ort,Land,Email,CuraPatNr,Status) VALUES('Frau','Paula',@p0,'Lindenweg 7','12345','Beispielstadt','Deutschland',@p1,'0','aktiv')",
                name, LCase(name) & "@kunde.example")
        ' Names carry eight hex digits of a fresh GUID, so MAX(id) filtered by the name finds the
        ' row that was just inserted.
        Dim id = Scalar("SELECT MAX(id) FROM Kontaktliste WHERE Name=@p0", name)
        ' Every contact gets a Sonstigedaten row with Zeitung set to 0, the way the contact window
        ' keeps its contacts.
        Execute("INSERT Sonstigedaten (KontaktID,Zeitung) VALUES(@p0,0)", id)
        ' Registered at once so that Dispose removes the contact even if a later step of the test
        ' throws.
        _contacts.Add(id)
        Return id
    End Function

    ''' <summary>An article with its sales prices for non-members and members and its VAT rate.</summary>
    Private Sub NewArticle(number As String, name As String, price As Decimal, memberPrice As Decimal, vat As Decimal)
        ' The column names are quoted with backticks because they contain hyphens. The purchase
        ' price is 0, the unit is 'Stk' and the product group is 'Test'.
        Execute("INSERT Artikel (ArtNr,Artikelname,Artikelname_2,Einheit,`VK-Preis`,`VK-Preis_MGL`,`EK-Preis`,MWST,Produktgruppe) VALUES(@p0,@p1,'','Stk',@p2,@p3,0,@p4,'Test')",
                number, name, price, memberPrice, vat)
        ' Dispose deletes each listed article by its number.
        _articles.Add(number)
    End Sub

    ''' <summary>
    ''' An invoice (or, with invoice 0, an offer) of two positions at 19 % and 7 % VAT, stored as
    ''' Rechnungserfassung stores its positions: 2 × 100,00 and 1 × 50,00.
    ''' </summary>
    Private Shared Sub NewInvoice(id As String, invoice As String, offer As String, project As String)
        ' Each array holds, in order: PosNR, Artikel-Nr, Artikeltext, Anzahl, Einzelpreis, MWST,
        ' net and gross amount. Gross is net × (1 + rate/100): 200 × 1,19 = 238 and 50 × 1,07 =
        ' 53,5. Together the positions come to 250,00 net and 291,50 gross, the totals the print
        ' tests look for.
        For Each position In {({"10000", "A-19", "Beratung", "2", "100", "19", "200", "238"}), ({"20000", "A-7", "Fachbuch", "1", "50", "7", "50", "53.5"})}
            ' The positions are stored unpaid (Bezahlt 0, Bezahlt_am NULL), dated today, with an
            ' empty price group. An invoice passes offer "0" and an offer passes invoice "0".
            Execute("INSERT Rechnungen (KontaktID,MGLNr_alt,RENR,ANR,PosNR,`Artikel-Nr`,Datum,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe,Bezahlt,Bezahlt_am,Projekt) " &
                    "VALUES(@p0,'0',@p1,@p2,@p3,@p4,CURDATE(),@p5,'','Stk',@p6,@p7,@p8,@p9,@p10,'',0,NULL,@p11)",
                    id, invoice, offer, position(0), position(1), position(2), position(3), position(4), position(5), position(6), position(7), project)
        Next
    End Sub

    ' ---------------- the contact window ----------------

    ''' <summary>The contact window as the tree opens it, moved to the given contact and its invoice list.</summary>
    Private Function OpenInvoices(id As String) As Form
        ' Both main-form fields are set to 0 before the window is created; Dispose puts back their
        ' earlier values.
        _main.LastMenuItem1 = 0
        _main.dsatz = 0
        Dim kontakte = DirectCast(DatabaseTestUi.DefaultForm("Kontakte"), Form)
        ' Showing the window must leave WithDialogsClosed with nothing to report, so the window
        ' has to open without raising anything it collects.
        Assert.Empty(DatabaseTestUi.WithDialogsClosed(Sub() kontakte.Show()))
        Settle()
        ' The contact list is keyed by Integer ids, so the id text is converted before it is
        ' assigned as the selected value. Settle then lets the selection handlers load the
        ' contact.
        DirectCast(DatabaseTestUi.Part(kontakte, "RadDropDownList1"), RadDropDownList).SelectedValue = CInt(id)
        Settle()
        ' RadTextBox22 shows the id of the loaded contact, which proves the window moved to the
        ' right contact.
        Assert.Equal(id, DatabaseTestUi.Part(kontakte, "RadTextBox22").Text)
        ' This menu item switches the window to its invoice sub-view; the visible grid is the
        ' check that the switch happened.
        Item(kontakte, "RadMenuItem10").PerformClick()
        Assert.True(InvoiceGrid(kontakte).Visible)
        Return kontakte
    End Function

    ''' <summary>
    ''' Pumps the message loop ten times with 20 ms pauses, about 200 ms in all, so queued events
    ''' and binding updates finish before the next step reads the window.
    ''' </summary>
    Private Shared Sub Settle()
        For i = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    Private Shared Function Item(owner As Object, name As String) As Telerik.WinControls.RadItem
        ' Menu items are properties of the form, not controls, so they are read by reflection,
        ' non-public ones included. A wrong name makes GetProperty return Nothing and this line
        ' throw.
        Return DirectCast(owner.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(owner), Telerik.WinControls.RadItem)
    End Function

    Private Shared Function InvoiceGrid(kontakte As Form) As RadGridView
        Return DirectCast(DatabaseTestUi.Part(kontakte, "RadGridView19"), RadGridView)
    End Function

    ''' <summary>The list row of an invoice or offer number.</summary>
    Private Shared Function ListRow(kontakte As Form, number As String) As GridViewRowInfo
        ' Compares the RENR cell as invariant text. The tests also look up offers (whose stored
        ' RENR is 0) by their offer number, so for offers this cell is expected to show that
        ' number. First throws when no row matches.
        Return InvoiceGrid(kontakte).Rows.First(Function(r) Convert.ToString(r.Cells("RENR").Value, CultureInfo.InvariantCulture) = number)
    End Function

    ''' <summary>
    ''' A click (or double click) of the user on a cell of a grid: the new-row line when row is Nothing,
    ''' else the cell of the row in the column with that header, raised by the grid's own lines.
    ''' </summary>
    Private Shared Sub ClickCell(grid As RadGridView, row As GridViewRowInfo, header As String, Optional twice As Boolean = False)
        Settle()
        ' The RadGridView used here carries exactly one inner DataGridView; Single throws if there
        ' are none or several.
        Dim lines = grid.Controls.OfType(Of DataGridView)().Single()
        ' Each inner column carries its GridViewColumn in Tag. A column matches by header text
        ' (for example "Ändern" or "Dupl.") or by name, whichever is given.
        Dim column = Enumerable.Range(0, lines.Columns.Count).First(Function(i) DirectCast(lines.Columns(i).Tag, GridViewColumn).HeaderText = header OrElse DirectCast(lines.Columns(i).Tag, GridViewColumn).Name = header)
        Dim line = If(row Is Nothing, 0, CInt(grid.GetType().GetMethod("DisplayIndexOf", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {row})))
        Dim handler = If(twice, "OnCellDoubleClick", "OnCellClick")
        ' Calling the protected OnCellClick or OnCellDoubleClick raises the inner grid's event, so
        ' the program's own cell handlers react as they would to a real click.
        GetType(DataGridView).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(lines, {New DataGridViewCellEventArgs(column, line)})
    End Sub

    ' ---------------- new invoice or offer ----------------

    <Fact>
    Public Sub A_click_on_the_new_row_creates_an_invoice_or_an_offer_with_the_next_numbers()
        ' The GUID fragment keeps the name unique per run, so the lookup in NewContact finds this
        ' contact.
        Dim id = NewContact("Rechnung-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        ' With RNR 41 and ANR 7, the next invoice number ends in 0042 and the next offer number in
        ' 000008.
        Execute("UPDATE Verwaltung SET RNR=41, ANR=7 WHERE id=1")
        Dim kontakte = OpenInvoices(id)
        Try
            Dim script As New InvoiceScript()
            ' "J" answers the question whether to make an offer or an invoice with "invoice"; the
            ' input becomes the project name.
            script.Answers.Enqueue("J")
            script.Inputs.Enqueue("Neubau Halle")
            script.Run(Sub() ClickCell(InvoiceGrid(kontakte), Nothing, "Projekt"))
            Dim yy = Now.ToString("yy", CultureInfo.InvariantCulture)
            ' The number is year, month and the incremented counter as four digits: 41 + 1 = 42
            ' gives yyMM followed by 0042.
            Dim invoice = yy & Now.ToString("MM", CultureInfo.InvariantCulture) & "0042"
            Dim stored = Rows("SELECT RENR, ANR, PosNR, `Artikel-Nr`, Projekt FROM Rechnungen WHERE KontaktID=@p0", id)
            Assert.Equal(1, stored.Rows.Count)
            Assert.Equal(invoice, stored.Rows(0)("RENR").ToString())
            ' An invoice made this way also gets an offer number: yy followed by ANR + 1 in six
            ' digits, here 7 + 1 = 8, giving 000008.
            Assert.Equal(yy & "000008", stored.Rows(0)("ANR").ToString())
            Assert.Equal("Neubau Halle", stored.Rows(0)("Projekt"))
            ' Both counters are stored in their incremented form.
            Assert.Equal("42", Scalar("SELECT RNR FROM Verwaltung WHERE id=1"))
            Assert.Equal("8", Scalar("SELECT ANR FROM Verwaltung WHERE id=1"))
            Assert.NotNull(ListRow(kontakte, invoice))

            ' "N" makes an offer instead: its RENR stays 0 and it takes the next offer number, 8 +
            ' 1 = 9.
            script.Answers.Enqueue("N")
            script.Inputs.Enqueue("Umbau Lager")
            script.Run(Sub() ClickCell(InvoiceGrid(kontakte), Nothing, "Projekt"))
            ' The offer is found by its offer number and RENR 0, which proves the second click did
            ' not create another invoice.
            Assert.Equal("Umbau Lager", Scalar("SELECT Projekt FROM Rechnungen WHERE KontaktID=@p0 AND ANR=@p1 AND RENR=0", id, yy & "000009"))
            Assert.NotNull(ListRow(kontakte, yy & "000009"))
            ' The list shows the invoice and the offer, one row each.
            Assert.Equal(2, InvoiceGrid(kontakte).RowCount)
        Finally
            kontakte.Close()
        End Try
    End Sub



    ''' <summary>
    ''' Under the TORSATEC licence, a click on the new row asks only for the project and bills
    ''' article 9999999 at its member price.
    ''' </summary>
    <Fact>
    Public Sub TORSATEC_new_row_bills_the_membership_fee_at_the_member_price_without_an_offer()
        Dim id = NewContact("Mitglied-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        ' Dispose does not touch Mitgliedsbeitraege, so the finally block removes this row.
        Execute("INSERT Mitgliedsbeitraege (KontaktID,Mitgliedsart,Beitrag,Status) VALUES(@p0,'Einzel',90,'aktiv')", id)
        If Scalar("SELECT COUNT(*) FROM Artikel WHERE ArtNr=9999999") = "0" Then NewArticle("9999999", "Mitgliedsbeitrag", 120D, 90D, 0D)
        ' RNR 51 yields the number suffix 0052.
        Execute("UPDATE Verwaltung SET RNR=51 WHERE id=1")
        _main.Lizname = "TORSATEC"
        Dim kontakte = OpenInvoices(id)
        Try
            Dim script As New InvoiceScript()
            ' No answer is queued. A question that appeared anyway would be answered "J" by
            ' default, so the check on Shown is what proves no question came up.
            script.Inputs.Enqueue("Beitrag 2026")
            script.Run(Sub() ClickCell(InvoiceGrid(kontakte), Nothing, "Projekt"))
            Assert.DoesNotContain(script.Shown, Function(t) t.Contains("Angebot oder Rechnung erstellen?"))
            Dim invoice = Now.ToString("yyMM", CultureInfo.InvariantCulture) & "0052"
            Dim stored = Rows("SELECT RENR, ANR, `Artikel-Nr`, Einzelpreis, Preisgruppe, Projekt FROM Rechnungen WHERE KontaktID=@p0", id)
            Assert.Equal(1, stored.Rows.Count)
            Assert.Equal(invoice, stored.Rows(0)("RENR").ToString())
            ' For this licence the offer number equals the invoice number; no separate offer
            ' number is drawn.
            Assert.Equal(invoice, stored.Rows(0)("ANR").ToString())
            Assert.Equal("9999999", stored.Rows(0)("Artikel-Nr").ToString())
            Assert.Equal("MGL", stored.Rows(0)("Preisgruppe").ToString())
            ' Compared as doubles to two decimal places against the member price stored for the
            ' article.
            Assert.Equal(Convert.ToDouble(Execute("SELECT `VK-Preis_MGL` FROM Artikel WHERE ArtNr=9999999")), Convert.ToDouble(stored.Rows(0)("Einzelpreis")), 2)
            Assert.Equal("Beitrag 2026", stored.Rows(0)("Projekt"))
        Finally
            kontakte.Close()
            ' The fee row is removed here because Dispose only cleans invoices, Sonstigedaten,
            ' contacts and listed articles.
            Execute("DELETE FROM Mitgliedsbeitraege WHERE KontaktID=@p0", id)
        End Try
    End Sub

    ' ---------------- payment date ----------------

    <Fact>
    Public Sub A_double_click_on_Bezahlt_sets_and_clears_the_payment_date()
        Dim id = NewContact("Zahlung-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        ' An invoice with no offer number, holding the two default positions.
        NewInvoice(id, "26010077", "0", "Wartung")
        Dim kontakte = OpenInvoices(id)
        Try
            Dim script As New InvoiceScript()
            ' The date is typed in two-digit day, two-digit month, four-digit year form.
            script.Inputs.Enqueue("15.03.2026")
            ' A double click on the invoice's Bezahlt cell opens the input for the payment date.
            script.Run(Sub() ClickCell(InvoiceGrid(kontakte), ListRow(kontakte, "26010077"), "Bezahlt", twice:=True))
            Dim paid = Rows("SELECT Bezahlt, Bezahlt_am FROM Rechnungen WHERE KontaktID=@p0", id)
            ' Both positions of the invoice get the date, not only the clicked row.
            Assert.All(paid.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal(New Date(2026, 3, 15), r("Bezahlt_am")))
            Assert.All(paid.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal(1L, Convert.ToInt64(r("Bezahlt"))))
            ' The list row shows the new date without the window being reopened.
            Assert.Equal(New Date(2026, 3, 15), ListRow(kontakte, "26010077").Cells("Bezahlt_am").Value)

            ' A date in another form is refused; „Löschen" clears the date.
            script.Inputs.Enqueue("15.3.26")
            ' Each Shown entry is "title: message", so EndsWith checks the message text that
            ' rejects the shorter date.
            script.Run(Sub() ClickCell(InvoiceGrid(kontakte), ListRow(kontakte, "26010077"), "Bezahlt", twice:=True))
            Assert.Contains(script.Shown, Function(t) t.EndsWith("Datum fehlerhaftes Format"))
            ' Typing "Löschen" instead of a date clears the payment.
            script.Inputs.Enqueue("Löschen")
            script.Run(Sub() ClickCell(InvoiceGrid(kontakte), ListRow(kontakte, "26010077"), "Bezahlt", twice:=True))
            ' Both positions exist, so SUM returns 0 rather than NULL; "0" means every Bezahlt
            ' flag was reset.
            Assert.Equal("0", Scalar("SELECT SUM(Bezahlt) FROM Rechnungen WHERE KontaktID=@p0", id))
            ' COUNT of a column counts only non-NULL values, so "0" means every Bezahlt_am is NULL
            ' again.
            Assert.Equal("0", Scalar("SELECT COUNT(Bezahlt_am) FROM Rechnungen WHERE KontaktID=@p0", id))
        Finally
            kontakte.Close()
        End Try
    End Sub

    ' ---------------- Ändern: article positions ----------------

    <Fact>
    Public Sub Aendern_adds_an_article_position_reprices_the_offer_and_saves()
        Dim id = NewContact("Position-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        ' "77" followed by a random five-digit number gives a seven-character article number that
        ' is unlikely to exist already.
        Dim article = "77" & CStr(New Random().Next(10000, 99999))
        ' Non-member price 80, member price 60, VAT 19 %.
        NewArticle(article, "Montage", 80D, 60D, 19D)
        Dim yy = Now.ToString("yy", CultureInfo.InvariantCulture)
        ' An offer: invoice number 0 with offer number yy followed by 000301.
        NewInvoice(id, "0", yy & "000301", "Ausbau")
        Dim kontakte = OpenInvoices(id)
        Try
            Dim script As New InvoiceScript()
            ' Steps are keyed by the form's type name; this step runs once, when the editing form
            ' is shown.
            script.Steps("Rechnungserfassung") =
                Sub(f)
                    Dim articles = DirectCast(DatabaseTestUi.Part(f, "Artikel_Nr"), RadDropDownList)
                    ' Selects the list item whose value is the new article number; First throws if
                    ' the article is not in the list.
                    articles.SelectedIndex = articles.Items.IndexOf(articles.Items.First(Function(i) Convert.ToString(i.Value) = article))
                    DatabaseTestUi.Part(f, "Menge").Text = "3"
                    ' Adds the chosen article in quantity 3 as a new position of the offer.
                    DirectCast(DatabaseTestUi.Part(f, "ArtHinzu"), Button).PerformClick()
                    ' Reprice for members: the article's member price replaces the price of each position.
                    Choose(DatabaseTestUi.Part(f, "RadDropDownList1"), "Mitglied")
                    ' After the member group is chosen, this button reprices the positions.
                    DirectCast(DatabaseTestUi.Part(f, "RadButton1"), Button).PerformClick()
                    ' A new date for all positions, taken when the date box loses the focus.
                    DirectCast(DatabaseTestUi.Part(f, "RadDateTimePicker1"), RadDateTimePicker).Value = New Date(2026, 4, 30)
                    ' The handler is called by name with no sender.
                    DatabaseTestUi.Invoke(f, "RadDateTimePicker1_ValueChanged", Nothing, EventArgs.Empty)
                    ' RadMenuItem1 is the menu item these tests use to save the positions and
                    ' leave the form.
                    Item(f, "RadMenuItem1").PerformClick()
                End Sub
            ' The Ändern cell of the offer's row opens the editing form handled by the step above.
            script.Run(Sub() ClickCell(InvoiceGrid(kontakte), ListRow(kontakte, yy & "000301"), "Ändern"))
            ' On failure, the assertion message lists every shown text.
            Assert.True(script.Shown.Any(Function(t) t.EndsWith("Die Preise wurde aktualisiert!")), String.Join(" | ", script.Shown))
            Dim added = Rows("SELECT PosNR, Anzahl, Einzelpreis, Nettobetrag, Bruttobetrag, Projekt, RENR FROM Rechnungen WHERE KontaktID=@p0 AND `Artikel-Nr`=@p1", id, article)
            Assert.Equal(1, added.Rows.Count)
            ' The new position follows 10000 and 20000, so it gets 30000.
            Assert.Equal(30000, Convert.ToInt32(added.Rows(0)("PosNR")))
            ' The new position takes the offer's project.
            Assert.Equal("Ausbau", added.Rows(0)("Projekt"))
            Assert.Equal(3.0, Convert.ToDouble(added.Rows(0)("Anzahl")), 2)
            ' The member price 60 replaced the price of 80.
            Assert.Equal(60.0, Convert.ToDouble(added.Rows(0)("Einzelpreis")), 2)
            ' Net is 3 × 60 = 180; gross is 180 × 1,19 = 214,20.
            Assert.Equal(180.0, Convert.ToDouble(added.Rows(0)("Nettobetrag")), 2)
            Assert.Equal(214.2, Convert.ToDouble(added.Rows(0)("Bruttobetrag")), 2)
            Assert.Contains(script.Shown, Function(t) t.EndsWith("Das Datum wurde geändert!"))
            ' The changed date reaches all three positions: the two original ones and the new one.
            Assert.Equal("3", Scalar("SELECT COUNT(*) FROM Rechnungen WHERE KontaktID=@p0 AND Datum='2026-04-30'", id))
        Finally
            kontakte.Close()
        End Try
    End Sub

    ' ---------------- Dupl: copy of an offer ----------------

    <Fact>
    Public Sub Dupl_copies_an_offer_with_its_positions_to_another_contact_as_a_new_offer()
        Dim id = NewContact("Quelle-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim target = NewContact("Ziel-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim yy = Now.ToString("yy", CultureInfo.InvariantCulture)
        NewInvoice(id, "0", yy & "000311", "Vorlage")
        ' ANR 311 makes the copy's offer number 312, that is yy followed by 000312.
        Execute("UPDATE Verwaltung SET ANR=311 WHERE id=1")
        Dim kontakte = OpenInvoices(id)
        Try
            Dim script As New InvoiceScript()
            ' InputBoxKontakt takes "id|project": the target contact's id and the project of the
            ' copy.
            script.Inputs.Enqueue(target & "|Kopie Halle")
            script.Run(Sub() ClickCell(InvoiceGrid(kontakte), ListRow(kontakte, yy & "000311"), "Dupl."))
            Dim copy = Rows("SELECT RENR, ANR, PosNR, `Artikel-Nr`, Nettobetrag, Bruttobetrag, MWST, Projekt FROM Rechnungen WHERE KontaktID=@p0 ORDER BY PosNR", target)
            Assert.Equal(2, copy.Rows.Count)
            ' Every copied position shares the new offer number and stays an offer, with RENR 0.
            Assert.All(copy.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal(yy & "000312", r("ANR").ToString()))
            Assert.All(copy.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal("0", r("RENR").ToString()))
            Assert.All(copy.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal("Kopie Halle", r("Projekt")))
            ' Ordered by PosNR, so the 19 % position comes before the 7 % position, as in the
            ' source.
            Assert.Equal({"A-19", "A-7"}, copy.Rows.Cast(Of DataRow)().Select(Function(r) r("Artikel-Nr").ToString()).ToArray())
            ' 238 + 53,5 = 291,5: the amounts were copied unchanged.
            Assert.Equal(291.5, copy.Rows.Cast(Of DataRow)().Sum(Function(r) Convert.ToDouble(r("Bruttobetrag"))), 2)
            ' The offer counter is stored as the number the copy used.
            Assert.Equal("312", Scalar("SELECT ANR FROM Verwaltung WHERE id=1"))
            ' The source keeps its offer.
            Assert.Equal("2", Scalar("SELECT COUNT(*) FROM Rechnungen WHERE KontaktID=@p0", id))
        Finally
            kontakte.Close()
        End Try
    End Sub

    ' ---------------- deleting an offer ----------------

    <Fact>
    Public Sub Delete_removes_an_offer_after_the_question_and_keeps_invoices()
        Dim id = NewContact("Loeschen-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim yy = Now.ToString("yy", CultureInfo.InvariantCulture)
        ' One offer (RENR 0) and one invoice that carries both numbers, two positions each.
        NewInvoice(id, "0", yy & "000321", "Entwurf")
        NewInvoice(id, yy & "010321", yy & "000322", "Auftrag")
        Dim kontakte = OpenInvoices(id)
        Try
            Dim script As New InvoiceScript()
            ' Del on an invoice row is refused with a message and deletes nothing.
            script.Run(Sub() PressDelete(kontakte, yy & "010321"))
            Assert.Contains(script.Shown, Function(t) t.EndsWith("Rechnungen können nicht gelöscht werden!"))
            ' "N" declines the deletion question; all 2 + 2 positions remain.
            script.Answers.Enqueue("N")
            script.Run(Sub() PressDelete(kontakte, yy & "000321"))
            Assert.Equal("4", Scalar("SELECT COUNT(*) FROM Rechnungen WHERE KontaktID=@p0", id))
            script.Answers.Enqueue("J")
            ' "J" confirms the deletion, which removes both positions of the offer.
            script.Run(Sub() PressDelete(kontakte, yy & "000321"))
            Assert.Contains(script.Shown, Function(t) t.EndsWith("Soll die Angebotsnummer " & yy & "000321 wirklich gelöscht werden?"))
            Assert.Equal("0", Scalar("SELECT COUNT(*) FROM Rechnungen WHERE KontaktID=@p0 AND ANR=@p1", id, yy & "000321"))
            ' Only the invoice's two positions remain, and the list shows one row.
            Assert.Equal("2", Scalar("SELECT COUNT(*) FROM Rechnungen WHERE KontaktID=@p0", id))
            Assert.Equal(1, InvoiceGrid(kontakte).RowCount)
        Finally
            kontakte.Close()
        End Try
    End Sub

    ''' <summary>The user selects the list row of a number and presses Del.</summary>
    Private Shared Sub PressDelete(kontakte As Form, number As String)
        ' Clears the selection, makes the row both current and selected, then sends Del to the
        ' inner grid, so the program's key handler sees exactly one selected row.
        Dim grid = InvoiceGrid(kontakte)
        Settle()
        grid.ClearSelection()
        Dim row = ListRow(kontakte, number)
        grid.CurrentRow = row
        row.IsSelected = True
        Dim lines = grid.Controls.OfType(Of DataGridView)().Single()
        ' The protected Control.OnKeyDown raises the inner grid's KeyDown event as a real key
        ' press would.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(lines, {New KeyEventArgs(Keys.Delete)})
    End Sub

    ' ---------------- ASH invoice: RE, PDF and mail ----------------

    <Fact>
    Public Sub RE_shows_the_ASH_invoice_saves_it_as_PDF_and_mails_it()
        Dim id = NewContact("Ausgabe-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        NewInvoice(id, "26020088", "0", "Dachsanierung")
        ' A fresh temporary folder per test receives the PDF and is deleted in the finally block.
        Dim folder = Path.Combine(Path.GetTempPath(), "invoice-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim saved = Path.Combine(folder, "Rechnung.pdf")
        ' The five mail settings are read before the test changes them and written back in the
        ' finally block.
        Dim settings = {"smtphost", "smtpfrom", "smtpkopie", "smtpuser", "smtppass"}
        Dim before = settings.Select(Function(n) Setting("Alias_Inhalt", n)).ToArray()
        ' The contact document folder setting is saved here and restored in the finally block.
        Dim contactFolder = Setting("docpath", "Kontaktlink8")
        ' Under the ASH licence the RE cell opens RechnungenASH_Report, as the theory
        ' Each_licence_gets_its_report also checks.
        _main.Lizname = "ASH"
        Dim kontakte = OpenInvoices(id)
        Try
            ' Points the contact document folder at the temporary folder; the trailing slash is
            ' part of the stored value.
            SetSetting("docpath", "Kontaktlink8", folder & "/")
            ' Mail goes to a server on localhost with a sender, a copy address and login data the
            ' test supplies.
            For Each pair In {("smtphost", "localhost"), ("smtpfrom", "rechnung@peldatec.example"), ("smtpkopie", "kopie@peldatec.example"), ("smtpuser", "rechnung"), ("smtppass", "geheim")}
                SetSetting("Alias_Inhalt", pair.Item1, pair.Item2)
            Next
            ' The test reads the file named by PELDATEC_MAILBOX as the text of delivered mails.
            Dim mailbox = Environment.GetEnvironmentVariable("PELDATEC_MAILBOX")
            ' Remembers the file's current length so that only mails sent by this test are
            ' checked.
            Dim mailsBefore = If(mailbox IsNot Nothing AndAlso File.Exists(mailbox), File.ReadAllText(mailbox).Length, 0)
            Dim reportName = ""
            Dim script As New InvoiceScript()
            ' The first question that comes up is answered "J".
            script.Answers.Enqueue("J")
            ' The save dialog receives this path.
            script.Files.Enqueue(saved)
            ' The mail query form is confirmed with its OK button.
            script.Steps("Mailabfrage") = Sub(f) DirectCast(DatabaseTestUi.Part(f, "OK_Button"), Button).PerformClick()
            script.Steps("RechnungenASH_Report") =
                Sub(f)
                    ' The report's name is read from the form's report6 field before any button is
                    ' pressed.
                    reportName = DirectCast(f.GetType().GetField("report6", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(f), Telerik.Reporting.Report).Name
                    ' These two buttons, pressed in this order, lead to the saved PDF and the sent
                    ' mails checked below.
                    DirectCast(DatabaseTestUi.Part(f, "RadButton1"), Button).PerformClick()
                    DirectCast(DatabaseTestUi.Part(f, "Button1"), Button).PerformClick()
                    ' Closing the form ends the step and lets Run return.
                    f.Close()
                End Sub
            script.Run(Sub() ClickCell(InvoiceGrid(kontakte), ListRow(kontakte, "26020088"), "RE"))
            ' The report name starts with this text and continues with the document date.
            Assert.StartsWith("Rechnung_ASH_R26020088 vom ", reportName)

            ' The saved PDF holds the invoice with its positions.
            Assert.True(File.Exists(saved), String.Join(" | ", script.Shown))
            ' PdfPig extracts the page text, so the checks below test the rendered document rather
            ' than the database.
            Using pdf = PdfDocument.Open(saved)
                Dim text = String.Join(" ", pdf.GetPages().Select(Function(pg) pg.Text))
                Assert.Contains("26020088", text)
                Assert.Contains("Beratung", text)
                Assert.Contains("Fachbuch", text)
                ' Net total, VAT per rate (7 % of 50,00 and 19 % of 200,00) and gross total.
                Assert.Contains("250,00", text)
                Assert.Contains("3,50", text)
                Assert.Contains("38,00", text)
                Assert.Contains("291,50", text)
            End Using

            ' Two mails with the PDF: to the contact, and the copy.
            Assert.Contains(script.Shown, Function(t) t.Contains("Ihre Mail wurde versendet!"))
            ' Only the text appended after mailsBefore belongs to this test.
            Dim mails = File.ReadAllText(mailbox).Substring(mailsBefore)
            Assert.Contains("Subject: Rechnung R26020088", mails)
            ' The copy mail carries the same subject with " - KOPIE" appended.
            Assert.Contains("Rechnung R26020088 - KOPIE", mails)
            ' The attachment's file name appears in the mail text.
            Assert.Contains("Rechnung_ASH_R26020088", mails)
        Finally
            ' Closes the window, restores the document folder and mail settings, and deletes the
            ' temporary folder.
            kontakte.Close()
            SetSetting("docpath", "Kontaktlink8", contactFolder)
            For i = 0 To settings.Length - 1
                SetSetting("Alias_Inhalt", settings(i), before(i))
            Next
            Directory.Delete(folder, True)
        End Try
    End Sub


    ''' <summary>
    ''' Under the PELDATEC licence the RE cell opens RechnungenRENVEREL_Report; the flow is
    ''' otherwise the same as in the ASH test.
    ''' </summary>
    <Fact>
    Public Sub RE_of_PELDATEC_shows_the_invoice_with_its_letterhead_saves_the_PDF_and_mails_it()
        Dim id = NewContact("Buchung-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        NewInvoice(id, "26040055", "0", "Fassade")
        Dim folder = Path.Combine(Path.GetTempPath(), "invoice-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim saved = Path.Combine(folder, "Rechnung.pdf")
        Dim settings = {"smtphost", "smtpfrom", "smtpkopie", "smtpuser", "smtppass"}
        Dim before = settings.Select(Function(n) Setting("Alias_Inhalt", n)).ToArray()
        Dim contactFolder = Setting("docpath", "Kontaktlink8")
        _main.Lizname = "PELDATEC"
        Dim kontakte = OpenInvoices(id)
        Try
            SetSetting("docpath", "Kontaktlink8", folder & "/")
            For Each pair In {("smtphost", "localhost"), ("smtpfrom", "rechnung@peldatec.example"), ("smtpkopie", "kopie@peldatec.example"), ("smtpuser", "rechnung"), ("smtppass", "geheim")}
                SetSetting("Alias_Inhalt", pair.Item1, pair.Item2)
            Next
            Dim mailbox = Environment.GetEnvironmentVariable("PELDATEC_MAILBOX")
            Dim mailsBefore = If(File.Exists(mailbox), File.ReadAllText(mailbox).Length, 0)
            Dim script As New InvoiceScript()
            script.Answers.Enqueue("J")
            script.Files.Enqueue(saved)
            script.Steps("Mailabfrage") = Sub(f) DirectCast(DatabaseTestUi.Part(f, "OK_Button"), Button).PerformClick()
            script.Steps("RechnungenRENVEREL_Report") =
                Sub(f)
                    DirectCast(DatabaseTestUi.Part(f, "RadButton1"), Button).PerformClick()
                    DirectCast(DatabaseTestUi.Part(f, "Button1"), Button).PerformClick()
                    f.Close()
                End Sub
            script.Run(Sub() ClickCell(InvoiceGrid(kontakte), ListRow(kontakte, "26040055"), "RE"))
            ' The letterhead images of the program's folder are found.
            Assert.DoesNotContain(script.Shown, Function(t) t.Contains("Briefbogendateien"))
            Assert.True(File.Exists(saved), String.Join(" | ", script.Shown))
            Using pdf = PdfDocument.Open(saved)
                Dim text = String.Join(" ", pdf.GetPages().Select(Function(pg) pg.Text))
                ' The document carries the invoice number with its "R" prefix and the gross total
                ' of the two positions.
                Assert.Contains("R26040055", text)
                Assert.Contains("291,50", text)
            End Using
            Dim mails = File.ReadAllText(mailbox).Substring(mailsBefore)
            ' The subject and the attachment name both use the prefixed invoice number.
            Assert.Contains("Rechnung R26040055", mails)
            Assert.Contains("Rechnung_R26040055", mails)
        Finally
            kontakte.Close()
            SetSetting("docpath", "Kontaktlink8", contactFolder)
            For i = 0 To settings.Length - 1
                SetSetting("Alias_Inhalt", settings(i), before(i))
            Next
            Directory.Delete(folder, True)
        End Try
    End Sub


    ''' <summary>
    ''' Runs under the constructor's default licence, BDPFAKT.
    ''' </summary>
    <Fact>
    Public Sub Lieferschein_of_a_BDPFAKT_invoice_shows_the_delivery_note()
        Dim id = NewContact("Lieferung-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        NewInvoice(id, "26050066", "0", "Lieferung")
        Dim script As New InvoiceScript()
        Dim shown As Telerik.Reporting.Report = Nothing
        ' The first question is answered "N".
        script.Answers.Enqueue("N")
        script.Steps("RechnungenRENVEREL_Report") =
            Sub(f)
                ' RadButton3 puts the delivery note into the viewer.
                DirectCast(DatabaseTestUi.Part(f, "RadButton3"), Button).PerformClick()
                Dim viewer = DatabaseTestUi.Part(f, "ReportViewer1")
                ' The viewer's ReportSource is read by reflection and cast to InstanceReportSource
                ' to reach the report shown.
                shown = DirectCast(DirectCast(viewer.GetType().GetProperty("ReportSource").GetValue(viewer), Telerik.Reporting.InstanceReportSource).ReportDocument, Telerik.Reporting.Report)
                f.Close()
            End Sub
        Dim kontakte = OpenInvoices(id)
        Try
            script.Run(Sub() ClickCell(InvoiceGrid(kontakte), ListRow(kontakte, "26050066"), "RE"))
            ' The delivery note is the Report6a type.
            Assert.IsType(Of PeldaTec.Report6a)(shown)
            Assert.DoesNotContain(script.Shown, Function(t) t.Contains("Briefbogendateien"))
            ' The report name starts with "L" and the invoice number, followed by the date.
            Assert.StartsWith("Lieferschein_L26050066 vom ", shown.Name)
            ' Renders the captured report to PDF outside the window, with no device settings, so
            ' its text can be checked.
            Dim pdf = New Telerik.Reporting.Processing.ReportProcessor().RenderReport("PDF", New Telerik.Reporting.InstanceReportSource With {.ReportDocument = shown}, Nothing)
            Using document = PdfDocument.Open(pdf.DocumentBytes)
                Dim text = String.Join(" ", document.GetPages().Select(Function(pg) pg.Text))
                Assert.Contains("L26050066", text)
                Assert.Contains("Beratung", text)
                Assert.Contains("Fachbuch", text)
            End Using
        Finally
            kontakte.Close()
        End Try
    End Sub

    ' ---------------- rules ----------------

    <Theory>
    <InlineData(8, "0009")>
    <InlineData(99, "0100")>
    <InlineData(12344, "2345")>
    Public Sub Invoice_numbers_are_year_month_and_the_last_four_digits_of_the_counter(counter As Integer, digits As String)
        Dim id = NewContact("Nummer-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Execute("UPDATE Verwaltung SET RNR=@p0 WHERE id=1", counter)
        Dim kontakte = OpenInvoices(id)
        Try
            Dim script As New InvoiceScript()
            script.Answers.Enqueue("J")
            script.Inputs.Enqueue("Nummernkreis")
            script.Run(Sub() ClickCell(InvoiceGrid(kontakte), Nothing, "Projekt"))
            ' 8 + 1 gives 0009, 99 + 1 gives 0100, and 12344 + 1 = 12345 keeps its last four
            ' digits, 2345.
            Assert.Equal(Now.ToString("yyMM", CultureInfo.InvariantCulture) & digits, Scalar("SELECT RENR FROM Rechnungen WHERE KontaktID=@p0", id))
            ' The counter itself is stored whole, without the cut to four digits.
            Assert.Equal(CStr(counter + 1), Scalar("SELECT RNR FROM Verwaltung WHERE id=1"))
        Finally
            kontakte.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Registers a closing step for each of the three report forms; the type name of whichever form
    ''' opens is compared with the expected one.
    ''' </summary>
    <Theory>
    <InlineData("ASH", "RE", "RechnungenASH_Report")>
    <InlineData("ASH", "LS", "RechnungenTORSATEC_Report")>
    <InlineData("TORSATEC", "RE", "RechnungenTORSATEC_Report")>
    Public Sub Each_licence_gets_its_report(licence As String, button As String, report As String)
        Dim id = NewContact("Bericht-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        ' The same number serves as both invoice and offer number, so the row is found whichever
        ' number the list shows.
        NewInvoice(id, "26030099", "26030099", "Bericht")
        _main.Lizname = licence
        Dim kontakte = OpenInvoices(id)
        Try
            Dim shown = ""
            Dim script As New InvoiceScript()
            ' The first question that comes up is answered "N".
            script.Answers.Enqueue("N")
            For Each name In {"RechnungenASH_Report", "RechnungenTORSATEC_Report", "RechnungenRENVEREL_Report"}
                ' Each lambda writes into the same local variable. Steps are removed when used, so
                ' only the first report form that opens is recorded.
                script.Steps(name) = Sub(f)
                                         shown = f.GetType().Name
                                         f.Close()
                                     End Sub
            Next
            ' The button name is the header of the clicked column: RE or LS.
            script.Run(Sub() ClickCell(InvoiceGrid(kontakte), ListRow(kontakte, "26030099"), button))
            Assert.Equal(report, shown)
        Finally
            kontakte.Close()
        End Try
    End Sub

    <Fact>
    Public Sub A_quote_declined_for_an_invoice_shows_no_positions_of_other_invoices()
        Dim id = NewContact("Angebot-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        NewInvoice(id, "26080011", "0", "Dach")
        Dim other = NewContact("Fremd-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        NewInvoice(other, "26080012", "0", "Keller")
        ' The report form reads these main-form fields: licence, contact, invoice and offer
        ' number, and the LPrint flag.
        _main.Lizname = "RENVEREL"
        _main.KontaktNr = id
        _main.AktReNr = "26080011"
        _main.AktANr = "0"
        _main.LPrint = True
        ' The window is created but never shown; GetData is called on it directly, late-bound.
        Dim window = DatabaseTestUi.DefaultForm("RechnungenRENVEREL_Report")
        Dim data As DataTable = Nothing
        Dim script As New InvoiceScript()
        ' Declines the question whether the invoice should become an offer.
        script.Answers.Enqueue("N")
        script.Run(Sub() data = window.GetData())
        Assert.Contains(script.Shown, Function(t) t.Contains("Soll aus der Rechnung ein Angebot gemacht werden?"))
        ' No row of the other contact may appear in the data.
        Assert.DoesNotContain(data.Rows.Cast(Of DataRow)(), Function(r) Convert.ToString(r("KontaktID"), CultureInfo.InvariantCulture) = other)
        ' Declining leaves the offer counter as it was before the test.
        Assert.Equal(_counters(1), Scalar("SELECT ANR FROM Verwaltung WHERE id=1"))
    End Sub

    <Fact>
    Public Sub The_RENVEREL_invoice_print_shows_the_7_percent_tax_its_total_holds()
        Dim id = NewContact("Steuer-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        NewInvoice(id, "26080021", "0", "Buecher")
        _main.Lizname = "RENVEREL"
        _main.KontaktNr = id
        _main.AktReNr = "26080021"
        _main.AktANr = "0"
        _main.RPrint = True
        ' Report5 is filled with the invoice's rows ordered by PosNR. Artikeltext is also
        ' delivered as Artikeltext1, the column name used for this data source.
        Using report As New PeldaTec.Report5()
            report.DataSource = New Telerik.Reporting.ObjectDataSource With {
                .DataSource = Rows("SELECT *, Artikeltext AS Artikeltext1 FROM Rechnungen WHERE RENR=@p0 ORDER BY PosNR", "26080021")}
            ' Rendered to PDF in memory, so no window or dialog is involved.
            Dim pdf = New Telerik.Reporting.Processing.ReportProcessor().RenderReport("PDF", New Telerik.Reporting.InstanceReportSource With {.ReportDocument = report}, Nothing)
            Using document = PdfDocument.Open(pdf.DocumentBytes)
                Dim text = String.Join(" ", document.GetPages().Select(Function(pg) pg.Text))
                ' Net 250,00 plus 7 % of 50,00 and 19 % of 200,00 gives 291,50; both taxes are printed.
                Assert.Contains("291,50", text)
                Assert.Contains("38,00", text)
                Assert.Contains("3,50", text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Leaving_the_unchanged_date_box_keeps_the_date_of_the_positions()
        Dim id = NewContact("Datum-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim yy = Now.ToString("yy", CultureInfo.InvariantCulture)
        ' Forty days back, so the stored date differs from today's date, which the date box would
        ' otherwise carry.
        Dim stored = Today.AddDays(-40)
        NewInvoice(id, "0", yy & "000331", "Umbau")
        ' Both positions get the older date.
        Execute("UPDATE Rechnungen SET Datum=@p1 WHERE KontaktID=@p0", id, stored)
        Dim kontakte = OpenInvoices(id)
        Try
            Dim script As New InvoiceScript()
            script.Steps("Rechnungserfassung") =
                Sub(f)
                    ' The handler runs without the value having changed, which must not touch the
                    ' dates.
                    DatabaseTestUi.Invoke(f, "RadDateTimePicker1_ValueChanged", Nothing, EventArgs.Empty)
                    Item(f, "RadMenuItem1").PerformClick()
                End Sub
            script.Run(Sub() ClickCell(InvoiceGrid(kontakte), ListRow(kontakte, yy & "000331"), "Ändern"))
            Assert.DoesNotContain(script.Shown, Function(t) t.EndsWith("Das Datum wurde geändert!"))
            ' Both positions still carry the stored date, and no date message was shown.
            Assert.Equal("2", Scalar("SELECT COUNT(*) FROM Rechnungen WHERE KontaktID=@p0 AND Datum=@p1", id, stored))
        Finally
            kontakte.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Ctrl_V_inserts_the_article_after_the_selected_position()
        Dim id = NewContact("Einfuegen-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim article = "77" & CStr(New Random().Next(10000, 99999))
        NewArticle(article, "Montage", 80D, 60D, 19D)
        Dim yy = Now.ToString("yy", CultureInfo.InvariantCulture)
        NewInvoice(id, "0", yy & "000341", "Umbau")
        Dim kontakte = OpenInvoices(id)
        Try
            Dim script As New InvoiceScript()
            script.Steps("Rechnungserfassung") =
                Sub(f)
                    Dim articles = DirectCast(DatabaseTestUi.Part(f, "Artikel_Nr"), RadDropDownList)
                    articles.SelectedIndex = articles.Items.IndexOf(articles.Items.First(Function(i) Convert.ToString(i.Value) = article))
                    ' Quantity 1; the article chosen above is the one inserted.
                    DatabaseTestUi.Part(f, "Menge").Text = "1"
                    ' The second and last position is selected: the new one goes after it.
                    Dim grid = DirectCast(DatabaseTestUi.Part(f, "DataGridView1"), RadGridView)
                    ' Row index 1 is the position with PosNR 20000.
                    grid.CurrentRow = grid.Rows(1)
                    ' Calls the form's KeyDown handler with Ctrl+V, as a key press on the position
                    ' grid would.
                    DatabaseTestUi.Invoke(f, "DataGridView1_KeyDown", grid, New KeyEventArgs(Keys.Control Or Keys.V))
                    Item(f, "RadMenuItem1").PerformClick()
                End Sub
            script.Run(Sub() ClickCell(InvoiceGrid(kontakte), ListRow(kontakte, yy & "000341"), "Ändern"))
            ' Inserted after 20000, the new position gets 30000.
            Assert.Equal("30000", Scalar("SELECT PosNR FROM Rechnungen WHERE KontaktID=@p0 AND `Artikel-Nr`=@p1", id, article))
        Finally
            kontakte.Close()
        End Try
    End Sub

    <Fact>
    Public Sub The_single_contact_window_books_a_new_invoice_at_the_price_of_the_article_it_names()
        Dim id = NewContact("Einzel-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        ' The article is created only if missing; if it is created, Dispose deletes it.
        If Scalar("SELECT COUNT(*) FROM Artikel WHERE ArtNr=9999999") = "0" Then NewArticle("9999999", "Auftrag", 0D, 0D, 19D)
        ' The current price is kept so the finally block can restore it.
        Dim price = Execute("SELECT `VK-Preis` FROM Artikel WHERE ArtNr=9999999")
        Execute("UPDATE Artikel SET `VK-Preis`=80 WHERE ArtNr=9999999")
        ' The single contact window is shown with this main-form field set to the contact's id.
        _main.Kontaktbearbeitung = id
        Try
            Dim script As New InvoiceScript()
            script.Answers.Enqueue("J")
            script.Inputs.Enqueue("Einzelauftrag")
            ' The step opens the invoice view, clicks the new row and closes the form. It runs
            ' from its own timer, so the question and input box it raises are answered meanwhile.
            script.Steps("Kontaktsingle") = Sub(f)
                                                Item(f, "RadMenuItem10").PerformClick()
                                                ClickCell(InvoiceGrid(f), Nothing, "Projekt")
                                                f.Close()
                                            End Sub
            ' ShowDialog blocks inside Run's action; the Answer timer keeps ticking within the
            ' modal loop.
            script.Run(Sub() DirectCast(DatabaseTestUi.DefaultForm("Kontaktsingle"), Form).ShowDialog())
            Dim stored = Rows("SELECT `Artikel-Nr`, Einzelpreis FROM Rechnungen WHERE KontaktID=@p0", id)
            ' On failure, the assertion message lists every shown text.
            Assert.True(stored.Rows.Count = 1, String.Join(" | ", script.Shown))
            Assert.Equal("9999999", stored.Rows(0)("Artikel-Nr").ToString())
            Assert.Equal(80.0, Convert.ToDouble(stored.Rows(0)("Einzelpreis")), 2)
        Finally
            ' Restores the article's price, whether or not the test passed.
            Execute("UPDATE Artikel SET `VK-Preis`=@p0 WHERE ArtNr=9999999", price)
        End Try
    End Sub

    <Fact>
    Public Sub A_new_invoice_of_one_article_takes_price_VAT_and_unit_of_the_booked_article()
        Dim id = NewContact("Artikel-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        If Scalar("SELECT COUNT(*) FROM Artikel WHERE ArtNr=9999999") = "0" Then NewArticle("9999999", "Mitgliedsbeitrag", 120D, 90D, 0D)
        ' The article's price, VAT and unit are kept for restoring in the finally block.
        Dim before = Rows("SELECT `VK-Preis`, MWST, Einheit FROM Artikel WHERE ArtNr=9999999").Rows(0)
        ' With price 80 and 19 % VAT, the expected gross is 80 × 1,19 = 95,20.
        Execute("UPDATE Artikel SET `VK-Preis`=80, MWST=19, Einheit='Std' WHERE ArtNr=9999999")
        Dim kontakte = OpenInvoices(id)
        Try
            Dim script As New InvoiceScript()
            script.Answers.Enqueue("J")
            script.Inputs.Enqueue("Wartung")
            script.Run(Sub() ClickCell(InvoiceGrid(kontakte), Nothing, "Projekt"))
            Dim stored = Rows("SELECT `Artikel-Nr`, Einheit, Einzelpreis, MWST, Bruttobetrag FROM Rechnungen WHERE KontaktID=@p0", id)
            Assert.Equal(1, stored.Rows.Count)
            Assert.Equal("9999999", stored.Rows(0)("Artikel-Nr").ToString())
            Assert.Equal("Std", stored.Rows(0)("Einheit").ToString())
            Assert.Equal(80.0, Convert.ToDouble(stored.Rows(0)("Einzelpreis")), 2)
            Assert.Equal(19.0, Convert.ToDouble(stored.Rows(0)("MWST")), 2)
            ' The gross amount derives from the article's price and VAT rate: 80 × 1,19 = 95,20.
            Assert.Equal(95.2, Convert.ToDouble(stored.Rows(0)("Bruttobetrag")), 2)
        Finally
            kontakte.Close()
            ' Restores the article's price, VAT and unit.
            Execute("UPDATE Artikel SET `VK-Preis`=@p0, MWST=@p1, Einheit=@p2 WHERE ArtNr=9999999", before(0), before(1), before(2))
        End Try
    End Sub
End Class

''' <summary>
''' Answers what an action opens, as the user would: JNInputBox takes the next of Answers („J"/„N"),
''' InputBox and InputBoxKontakt the next of Inputs (InputBoxKontakt: „id|Projekt"), file dialogs the
''' next path of Files; a form named in Steps is handed to its step (run from a timer of its own, so
''' that dialogs the step opens are answered too); message boxes are read into Shown and confirmed.
''' </summary>
Friend Class InvoiceScript
    ''' <summary>
    ''' Each entry is "title: text" in the order the forms were handled.
    ''' </summary>
    Public ReadOnly Shown As New List(Of String)
    ''' <summary>
    ''' "J" clicks But_OK and any other value clicks But_Cancel; an empty queue counts as "J".
    ''' </summary>
    Public ReadOnly Answers As New Queue(Of String)
    ''' <summary>
    ''' Each input box takes the next entry; an empty queue types "".
    ''' </summary>
    Public ReadOnly Inputs As New Queue(Of String)
    ''' <summary>
    ''' Each file dialog takes the next path, only while one is queued.
    ''' </summary>
    Public ReadOnly Files As New Queue(Of String)
    ''' <summary>
    ''' Keyed by the form's type name; an entry is removed when it runs, so each step runs once per
    ''' registration.
    ''' </summary>
    Public ReadOnly Steps As New Dictionary(Of String, Action(Of Form))
    ''' <summary>
    ''' Forms already answered, so later timer ticks leave them alone while they are still open.
    ''' </summary>
    Private ReadOnly _handled As New HashSet(Of Form)
    ''' <summary>
    ''' Number of steps scheduled by Later that have not finished; Run keeps waiting while it is
    ''' above 0.
    ''' </summary>
    Private _running As Integer
    ''' <summary>
    ''' The first exception thrown by a step; Run rethrows it wrapped.
    ''' </summary>
    Private _failure As Exception

    ''' <summary>
    ''' A 50 ms Windows Forms timer calls Answer on the UI thread, also inside modal loops that the
    ''' action opens. After the action returns, Run pumps messages until every step has finished or
    ''' 30 s have passed, then stops the timer and rethrows a step failure.
    ''' </summary>
    Public Sub Run(action As Action)
        ' Only the handled set and the failure are reset. The queues and Steps carry over between
        ' runs, which is why tests enqueue their answers before each Run.
        _handled.Clear()
        _failure = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub() Answer()
        timer.Start()
        Try
            action()
            ' A step that never finishes holds Run for at most 30 s.
            Dim until = Now.AddSeconds(30)
            Do
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop While _running > 0 AndAlso Now < until
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        ' The step's exception is kept as the inner exception and its message is repeated in the
        ' outer one.
        If _failure IsNot Nothing Then Throw New InvalidOperationException("A step failed: " & _failure.Message, _failure)
    End Sub

    Private Sub Answer()
        ' Forget closed or hidden forms, so a form instance that is shown again is answered again.
        _handled.RemoveWhere(Function(f) f.IsDisposed OrElse Not f.Visible)
        ' OpenForms is copied first because closing forms during the loop changes that collection.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible OrElse _handled.Contains(f) Then Continue For
            Dim name = f.GetType().Name
            ' A registered step takes precedence over the generic handling of message boxes, input
            ' boxes and dialogs.
            If Steps.ContainsKey(name) Then
                _handled.Add(f)
                Dim stepAction = Steps(name)
                ' Removed before it runs, so a later tick cannot start it a second time.
                Steps.Remove(name)
                ' The step is deferred to its own timer so this tick returns at once and the main
                ' timer can answer dialogs that the step opens while it waits in them.
                Later(Sub() stepAction(f))
            ElseIf TypeOf f Is Telerik.WinControls.RadMessageBoxForm Then
                _handled.Add(f)
                Shown.Add(f.Text & ": " & DirectCast(f, Telerik.WinControls.RadMessageBoxForm).MessageText)
                ' The OK result is set before closing, so the waiting code reads a confirmed
                ' message box.
                f.DialogResult = DialogResult.OK
                f.Close()
            ElseIf name = "JNInputBox" Then
                _handled.Add(f)
                Shown.Add(f.Text & ": " & DatabaseTestUi.Part(f, "Lbl_Prompt").Text)
                ' An empty queue defaults to "J".
                Dim choice = If(Answers.Count > 0, Answers.Dequeue(), "J")
                DirectCast(DatabaseTestUi.Part(f, If(choice = "J", "But_OK", "But_Cancel")), Button).PerformClick()
            ElseIf name = "InputBox" Then
                _handled.Add(f)
                Shown.Add(f.Text & ": " & DatabaseTestUi.Part(f, "Lbl_Prompt").Text)
                ' An empty queue leaves the text box empty before OK is clicked.
                DatabaseTestUi.Part(f, "VTextBox1").Text = If(Inputs.Count > 0, Inputs.Dequeue(), "")
                DirectCast(DatabaseTestUi.Part(f, "But_OK"), Button).PerformClick()
            ElseIf name = "InputBoxKontakt" Then
                _handled.Add(f)
                Shown.Add(f.Text & ": " & DatabaseTestUi.Part(f, "Lbl_Prompt").Text)
                ' The text before "|" goes to the first box and the text after it to the second;
                ' with no "|", the second box keeps what it had.
                Dim parts = If(Inputs.Count > 0, Inputs.Dequeue(), "").Split("|"c)
                DatabaseTestUi.Part(f, "VTextBox1").Text = parts(0)
                If parts.Length > 1 Then DatabaseTestUi.Part(f, "RadTextBox1").Text = parts(1)
                DirectCast(DatabaseTestUi.Part(f, "But_OK"), Button).PerformClick()
            ElseIf f.Modal Then
                _handled.Add(f)
                ' A file dialog is recognized by a plain ComboBox (its exact type, not a subclass)
                ' with DropDown style, used as the name field. The accept button is found by its
                ' text: Open, Save or OK.
                Dim nameBox = DatabaseTestUi.AllControls(f).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                Dim accept = DatabaseTestUi.AllControls(f).OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Open" OrElse b.Text = "Save" OrElse b.Text = "OK")
                ' With no queued path, a form with a name field is handled like a message box.
                If nameBox IsNot Nothing AndAlso Files.Count > 0 Then
                    ' Mono rewrites its list of recently used files without truncating it; a stale list breaks the dialog.
                    IO.File.Delete(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".recently-used"))
                    Dim fileName = Files.Dequeue()
                    ' Records the dialog title and the file name it proposed.
                    Shown.Add(f.Text & ": " & nameBox.Text)
                    nameBox.Text = fileName
                    accept.PerformClick()
                Else
                    ' A message box of Windows Forms paints its text: it is read from the form's own fields.
                    Dim painted = f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f)))
                    Shown.Add(f.Text & ": " & String.Join(" ", DatabaseTestUi.AllControls(f).Select(Function(c) c.Text).Concat(painted)))
                    ' Presses the accept button if one exists; otherwise the form is simply
                    ' closed.
                    If accept IsNot Nothing Then accept.PerformClick() Else f.Close()
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Counts the step as running, then starts a one-shot 50 ms timer. At its first tick the timer
    ''' stops and disposes itself, runs the step, keeps the first exception, and in Finally lowers
    ''' the count so Run's wait ends even after a failure.
    ''' </summary>
    Private Sub Later(stepAction As Action)
        _running += 1
        Dim once As New Timer With {.Interval = 50}
        AddHandler once.Tick, Sub()
                                  once.Stop()
                                  once.Dispose()
                                  Try
                                      stepAction()
                                  Catch ex As Exception
                                      If _failure Is Nothing Then _failure = ex
                                  Finally
                                      _running -= 1
                                  End Try
                              End Sub
        once.Start()
    End Sub
End Class
