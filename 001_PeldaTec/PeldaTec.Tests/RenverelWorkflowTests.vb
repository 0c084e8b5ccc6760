' The RENVEREL document workflow through the program's own code, against the PELDATEC database
' the program made itself: the kind chosen in the output dialog, the standing-invoice terms, the
' numbering of an advance invoice and the allocation of paid advances to a final invoice.
Imports System.Globalization
Imports System.Reflection
Imports System.Windows.Forms
Imports Devart.Data.MySql
Imports PeldaTec

''' <summary>
''' Each test sets up its own contact and offers. The tests go through the output dialog, the kind
''' storage, the standing terms and the assignment of advance and final invoice numbers.
''' </summary>
Public Class RenverelWorkflowTests
    Implements IClassFixture(Of PeldaTecDatabaseFixture), IDisposable

    ''' <summary>
    ''' Read once for the type, so every test of a run uses the same date even across midnight.
    ''' </summary>
    Private Shared ReadOnly Today As Date = Date.Today
    ' Offer numbers of this run: a range of their own, so runs against the same database do not meet.
    Private Shared nextOffer As Long = 9900000000L + ((DateTime.UtcNow.Ticks \ TimeSpan.TicksPerSecond) Mod 10000000L) * 100L

    Private ReadOnly _main As Object
    Private ReadOnly _licence As String
    Private ReadOnly _work As String

    Public Sub New(fixture As PeldaTecDatabaseFixture)
        ' The workflow and its storage belong to the RENVEREL licence.
        _main = DatabaseTestUi.DefaultForm("MainForm1")
        ' The previous licence name is kept so Dispose can restore it.
        _licence = _main.Lizname
        _main.Lizname = "RENVEREL"
        _work = Path.Combine(Path.GetTempPath(), "renverel-" & Guid.NewGuid().ToString("N"))
        Using con = Connection()
            ' Creates the extra tables of the workflow if they are missing, before any test uses
            ' them.
            DocumentKindStorage.EnsureTable(con)
            FinalInvoiceAllocationStorage.EnsureSchema(con)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _main.Lizname = _licence
        ' Clears the print flags that the tests or the dialog may have set on the shared main
        ' form.
        _main.RPrint = False : _main.RPrint_Blanko = False : _main.LPrint = False : _main.LPrint_Blanko = False
        If Directory.Exists(_work) Then Directory.Delete(_work, True)
    End Sub

    Private Shared Function Connection() As MySqlConnection
        Dim login = DatabaseTestUi.DefaultForm("LoginForm1")
        Dim text As String = PeldaTec.My.MySettings.Default.PELDATECConnectionString1
        text = Replace(Replace(Replace(Replace(text, "XXX", login.Servername), "YYY", login.DBPeldaTecName), "ZZZ", login.Port), "PPP", login.PWRenverelMgtuser)
        Dim con As New MySqlConnection(text)
        con.Open()
        Return con
    End Function

    ''' <summary>
    ''' Returns a function that makes new, unopened connections with the completed connection
    ''' string, for readers that open their own connections.
    ''' </summary>
    Private Shared Function Factory() As Func(Of Common.DbConnection)
        Dim text = Connection().ConnectionString
        Return Function() New MySqlConnection(text)
    End Function

    Private Shared Function Database() As String
        Return DatabaseTestUi.DefaultForm("LoginForm1").DBPeldaTecName
    End Function

    Private Shared Function Execute(con As MySqlConnection, sql As String, ParamArray values() As Object) As Object
        Dim cmd As New MySqlCommand(sql, con)
        For i = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Return cmd.ExecuteScalar()
    End Function

    Private Shared Function NewContact(con As MySqlConnection) As Integer
        Execute(con, "INSERT INTO Kontaktliste (Firma,Adresse,PLZ,Ort,Land,Status) VALUES (@p0,'Hafenstr. 7','28195','Bremen','DE','aktiv')",
                "Belegtest " & Guid.NewGuid().ToString("N").Substring(0, 8))
        Return Convert.ToInt32(Execute(con, "SELECT LAST_INSERT_ID()"))
    End Function

    ''' <summary>An unnumbered offer with one priced line at 19 percent, dated today.</summary>
    Private Shared Function NewOffer(con As MySqlConnection, contact As Integer, net As Decimal, Optional text As String = "Wartung Server") As Decimal
        ' Interlocked keeps the numbers distinct even when tests run in parallel.
        Dim offer = CDec(Threading.Interlocked.Increment(nextOffer))
        ' RENR 0 leaves the offer unnumbered. The same value @p4 fills both Einzelpreis and
        ' Nettobetrag, and the gross is net times 1.19, so 500 gives 595.
        Execute(con, "INSERT INTO Rechnungen (KontaktID,RENR,ANR,PosNR,`Artikel-Nr`,Datum,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Bezahlt) " &
                "VALUES (@p0,0,@p1,10,'A1',@p2,@p3,'','Stk',1,@p4,19,@p4,@p5,0)",
                contact, offer, Today, text, CDbl(net), CDbl(net * 1.19D))
        Return offer
    End Function

    Private Shared Function Defaults() As RenverelInvoiceMappingOptions
        Return New RenverelInvoiceMappingOptions With {
            .BusinessMappingConfirmed = True,
            .Seller = New InvoiceParty With {.Name = "Muster GbR", .Street = "Musterweg 1", .PostalCode = "12345", .City = "Musterstadt", .Country = "DE"},
            .SellerTaxId = "DE123456789",
            .PaymentTerms = "Zahlbar innerhalb von 14 Tagen",
            .PaymentDays = 14}
    End Function

    Private Function AuditRoot(area As String, offer As Decimal) As String
        ' For example, _work\Arbeit\Anzahlungen\A<offer>\Nummernvergabe. The invariant culture
        ' keeps the decimal free of separators that depend on the culture.
        Return Path.Combine(_work, "Arbeit", area, "A" & offer.ToString(CultureInfo.InvariantCulture), "Nummernvergabe")
    End Function

    Private Function AssignAdvance(con As MySqlConnection, contact As Integer, net As Decimal) As Long
        Dim offer = NewOffer(con, contact, net, "Anzahlung Servereinrichtung")
        ' The offer has to be stored as an advance before it is read and numbered.
        Call New DocumentKindStorage().SaveForDraft(con, contact, offer, StoredDocumentKind.Advance)
        Dim captured = New RenverelInvoiceDataReader().ReadOffer(Factory(), Database(), CLng(offer))
        ' Returns only the invoice number of the created or already existing assignment.
        Return New AdvanceInvoiceNumberAssignment().CreateOrGet(con, captured, Defaults(), Today, AuditRoot("Anzahlungen", offer)).InvoiceNumber
    End Function

    <Fact>
    Public Sub The_kind_chosen_for_an_offer_is_stored_and_read_back()
        Dim contact As Integer, offer As Decimal
        Using con = Connection()
            contact = NewContact(con)
            offer = NewOffer(con, contact, 500D)
        End Using
        ' The dialog and the preview checks read the current offer from the main form, and RENR
        ' "0" means it is not numbered yet.
        _main.AktANr = offer.ToString(CultureInfo.InvariantCulture)
        _main.AktReNr = "0"
        _main.RPrint = False : _main.RPrint_Blanko = False : _main.LPrint = False : _main.LPrint_Blanko = False

        Dim answer As String = Nothing
        Dim shown As New List(Of String)
        ' When the dialog opens, the test checks "advance" and "blank" and then confirms.
        ' TryChoose returns whether a choice was made and writes its answer code.
        Dim chosen = Choose(shown, Sub(dialog)
                                       Radio(dialog, "advance").IsChecked = True
                                       Radio(dialog, "blank").IsChecked = True
                                   End Sub,
                            Function() DocumentOutputChoice.TryChoose(Nothing, "AN", contact.ToString(CultureInfo.InvariantCulture), answer))

        ' If the choice fails, the texts of any other dialog that came up become the assertion
        ' message.
        Assert.True(chosen, String.Join(" | ", shown))
        Assert.Equal("N", answer)
        Using con = Connection()
            Dim storage As New DocumentKindStorage()
            Assert.Equal(StoredDocumentKind.Advance, storage.Read(con, contact, offer))
            Dim context = storage.LoadContext(con, contact, offer, False)
            Assert.Equal(StoredDocumentKind.Advance, context.Kind)
            Assert.False(context.IsNumbered)
            ' The kind is kept in renverel_belegart under the text ANZAHLUNG.
            Assert.Equal("ANZAHLUNG", Execute(con, "SELECT Belegart FROM renverel_belegart WHERE KontaktID=@p0 AND ANR=@p1", contact, offer))
        End Using
        ' The grid sets the blank offer paper from the answer; the window then opens the advance
        ' offer preview on blank paper.
        _main.LPrint_Blanko = True
        ' With blank offer paper set, only the advance offer preview applies, and invoice paper
        ' and letterhead are both off.
        Assert.True(DocumentOutputChoice.IsCurrentAdvanceOfferPreview())
        Assert.False(DocumentOutputChoice.IsCurrentAdvancePreview())
        Assert.False(DocumentOutputChoice.UseInvoiceLetterhead)
        Assert.False(DocumentOutputChoice.IsInvoicePaperSelected())
    End Sub

    <Fact>
    Public Sub A_standing_offer_takes_the_month_and_first_due_date_picked_in_the_calendars()
        Dim contact As Integer, offer As Decimal
        Using con = Connection()
            contact = NewContact(con)
            offer = NewOffer(con, contact, 80D, "Monatliche Pauschale Serverbetreuung")
        End Using
        _main.AktANr = offer.ToString(CultureInfo.InvariantCulture)
        _main.AktReNr = "0"

        Dim answer As String = Nothing
        Dim shown As New List(Of String)
        Dim chosen = Choose(shown, Sub(dialog)
                                       Radio(dialog, "standing").IsChecked = True
                                       ' The first picker gives the month and the second the first
                                       ' agreed due date, as the checks after the dialog show.
                                       Dim pickers = DatabaseTestUi.AllControls(dialog).OfType(Of Telerik.WinControls.UI.RadDateTimePicker)().ToArray()
                                       ' Picks as Mono's drop-down calendar delivers them, with no CloseUp: the date
                                       ' it shows only as DateSelected of the calendar, another date as the new value
                                       ' of the DateTimePicker underneath.
                                       Dim calendar = DirectCast(GetType(DateTimePicker).GetField("month_calendar", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(pickers(0)), MonthCalendar)
                                       ' Selects the date the calendar already shows, raising only
                                       ' DateSelected without changing the value.
                                       GetType(MonthCalendar).GetMethod("OnDateSelected", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(calendar, {New DateRangeEventArgs(calendar.SelectionStart, calendar.SelectionStart)})
                                       ' "nach Vereinbarung" gives no computable due date, so the
                                       ' date picked next is kept as it was entered.
                                       DatabaseTestUi.AllControls(dialog).OfType(Of Telerik.WinControls.UI.RadTextBox)().Single().Text = "nach Vereinbarung"
                                       DirectCast(pickers(1), DateTimePicker).Value = New Date(2026, 3, 20)
                                   End Sub,
                            Function() DocumentOutputChoice.TryChoose(Nothing, "AN", contact.ToString(CultureInfo.InvariantCulture), answer))

        Assert.True(chosen, String.Join(" | ", shown))
        Using con = Connection()
            Dim terms = StandingInvoiceTermsStorage.Read(con, contact, offer, Nothing)
            ' The month picked in the calendar is stored as its first day.
            Assert.Equal(New Date(Today.Year, Today.Month, 1), terms.FirstPeriodStart)
            Assert.Equal(New Date(2026, 3, 20), terms.FirstAgreedDueDate)
        End Using
    End Sub

    <Fact>
    Public Sub Standing_terms_are_saved_with_the_kind_and_cleared_with_it()
        Using con = Connection()
            Dim contact = NewContact(con)
            Dim offer = NewOffer(con, contact, 80D, "Monatliche Pauschale Serverbetreuung")
            Dim storage As New DocumentKindStorage()
            Dim terms As New StandingInvoiceTerms(New Date(2026, 3, 1), "Zahlbar zum 5. Werktag – Überweisung", New Date(2026, 3, 6))
            ' The arguments are the new kind, the previous kind, the terms and the terms expected
            ' to be stored already. Nothing is passed for the expected terms because none are
            ' stored yet.
            storage.SaveDraftSelection(con, contact, offer, StoredDocumentKind.Standing, StoredDocumentKind.Standard, terms, Nothing)

            Dim context = storage.LoadContext(con, contact, offer, False)
            Assert.Equal(StoredDocumentKind.Standing, context.Kind)
            Assert.Equal(New Date(2026, 3, 1), context.StandingTerms.FirstPeriodStart)
            ' The first period ends on the last day of its month, which is 31 for March.
            Assert.Equal(New Date(2026, 3, 31), context.StandingTerms.FirstPeriodEnd)
            Assert.Equal("Zahlbar zum 5. Werktag – Überweisung", context.StandingTerms.PaymentRule)
            Assert.Equal(New Date(2026, 3, 6), context.StandingTerms.FirstAgreedDueDate)
            Assert.True(StandingInvoiceTermsStorage.Same(terms, StandingInvoiceTermsStorage.Read(con, contact, offer, Nothing)))

            ' Changing the terms needs the stored ones as expected; stale ones are refused.
            Dim changed As New StandingInvoiceTerms(New Date(2026, 4, 1), "nach Vereinbarung", New Date(2026, 4, 20))
            ' Passing Nothing as the stored terms while terms exist counts as stale and is
            ' refused.
            Assert.Throws(Of InvalidOperationException)(
                Sub() storage.SaveDraftSelection(con, contact, offer, StoredDocumentKind.Standing, StoredDocumentKind.Standing, changed, Nothing))
            ' With the actually stored terms given as expected, the change is accepted.
            storage.SaveDraftSelection(con, contact, offer, StoredDocumentKind.Standing, StoredDocumentKind.Standing, changed, terms)
            Assert.True(StandingInvoiceTermsStorage.Same(changed, storage.LoadContext(con, contact, offer, False).StandingTerms))

            ' Another kind removes the terms.
            storage.SaveDraftSelection(con, contact, offer, StoredDocumentKind.Standard, StoredDocumentKind.Standing, Nothing, changed)
            Assert.Null(StandingInvoiceTermsStorage.Read(con, contact, offer, Nothing))
            Assert.Null(storage.LoadContext(con, contact, offer, False).StandingTerms)
            Assert.Equal(0L, Convert.ToInt64(Execute(con, "SELECT COUNT(*) FROM renverel_dauerrechnung WHERE KontaktID=@p0 AND ANR=@p1", contact, offer)))
        End Using
    End Sub

    <Fact>
    Public Sub An_advance_invoice_number_is_assigned_once()
        Using con = Connection()
            Dim contact = NewContact(con)
            Dim offer = NewOffer(con, contact, 300D, "Anzahlung Servereinrichtung")
            Call New DocumentKindStorage().SaveForDraft(con, contact, offer, StoredDocumentKind.Advance)
            Dim captured = New RenverelInvoiceDataReader().ReadOffer(Factory(), Database(), CLng(offer))
            ' The invoice counter before the assignment.
            Dim counter = Convert.ToInt64(Execute(con, "SELECT RNR FROM Verwaltung WHERE ID=1"))

            Dim first = New AdvanceInvoiceNumberAssignment().CreateOrGet(con, captured, Defaults(), Today, AuditRoot("Anzahlungen", offer))
            Assert.True(first.Created)
            ' The number is the two-digit year and two-digit month, followed by the next counter
            ' value modulo 10000 padded to four digits. For example, counter 41 gives 0042, and
            ' counter 9999 wraps round to 0000.
            Assert.Equal(Long.Parse(Today.ToString("yyMM", CultureInfo.InvariantCulture) & ((counter + 1) Mod 10000).ToString("0000", CultureInfo.InvariantCulture), CultureInfo.InvariantCulture), first.InvoiceNumber)
            Assert.Equal(counter + 1, Convert.ToInt64(Execute(con, "SELECT RNR FROM Verwaltung WHERE ID=1")))
            ' The number is written into the RENR of the offer's row.
            Assert.Equal(first.InvoiceNumber, Convert.ToInt64(Execute(con, "SELECT RENR FROM Rechnungen WHERE ANR=@p0", offer)))

            ' A second call finds the existing number. It creates nothing and leaves the counter
            ' where it was.
            Dim second = New AdvanceInvoiceNumberAssignment().CreateOrGet(con, captured, Defaults(), Today, AuditRoot("Anzahlungen", offer))
            Assert.False(second.Created)
            Assert.Equal(first.InvoiceNumber, second.InvoiceNumber)
            Assert.Equal(counter + 1, Convert.ToInt64(Execute(con, "SELECT RNR FROM Verwaltung WHERE ID=1")))

            ' Looked up by the invoice number (True), the context gives back the offer that it
            ' came from.
            Dim context = New DocumentKindStorage().LoadContext(con, contact, first.InvoiceNumber, True)
            Assert.True(context.IsNumbered)
            Assert.Equal(offer, context.OfferNumber)
        End Using
    End Sub

    <Fact>
    Public Sub A_final_invoice_deducts_the_chosen_paid_advances()
        Dim runtime = Path.Combine(_work, "EInvoice")
        Directory.CreateDirectory(runtime)
        ' The defaults file that the final selection reads from the runtime folder.
        File.WriteAllText(Path.Combine(runtime, "Report5-defaults.json"),
            "{""InvoiceNumber"":""0"",""BusinessMappingConfirmed"":true," &
            """Seller"":{""Name"":""Muster GbR"",""Street"":""Musterweg 1"",""PostalCode"":""12345"",""City"":""Musterstadt"",""Country"":""DE""}," &
            """SellerTaxId"":""DE123456789"",""PaymentTerms"":""Zahlbar innerhalb von 14 Tagen"",""PaymentDays"":14,""BankAccounts"":[],""ReportNotes"":[]}")
        Using con = Connection()
            Dim contact = NewContact(con)
            Dim first = AssignAdvance(con, contact, 300D)
            Dim second = AssignAdvance(con, contact, 200D)
            Dim unpaid = AssignAdvance(con, contact, 100D)
            ' Only the first two advances are marked as paid, and the third stays unpaid for now.
            Execute(con, "UPDATE Rechnungen SET Bezahlt=1 WHERE RENR IN (@p0,@p1)", first, second)
            Dim offer = NewOffer(con, contact, 1000D, "Servereinrichtung komplett")

            ' Only paid advance invoices are offered.
            Dim data = DocumentOutputChoice.LoadFinalSelection(con, contact, offer, runtime)
            ' The order of the sources is not relied on, so the numbers are sorted before they are
            ' compared.
            Assert.Equal({first, second}, data.Sources.Select(Function(s) s.InvoiceNumber).OrderBy(Function(n) n).ToArray())
            Assert.Empty(data.StoredNumbers)

            FinalInvoiceAllocationStorage.SaveDraft(con, data, {first, second})
            Assert.Equal({first, second}, FinalInvoiceAllocationStorage.LoadNumbers(con, contact, offer).ToArray())
            ' (300 + 200) net times 1.19 gives 595 gross allocated.
            Assert.Equal(595D, Convert.ToDecimal(Execute(con, "SELECT SUM(Brutto) FROM renverel_anzahlungszuordnung WHERE KontaktID=@p0 AND SchlussANR=@p1", contact, offer)))

            data = DocumentOutputChoice.LoadFinalSelection(con, contact, offer, runtime)
            Assert.Equal({first, second}, data.StoredNumbers.ToArray())
            ' Uses the allocation stored above, which is found again in the reloaded selection.
            Dim assigned = FinalInvoiceNumberAssignment.CreateOrGet(con, data, Today, AuditRoot("Schlussrechnungen", offer))
            Assert.True(assigned.Created)
            Assert.Equal(assigned.InvoiceNumber, Convert.ToInt64(Execute(con, "SELECT RENR FROM Rechnungen WHERE ANR=@p0", offer)))

            ' The numbered final invoice keeps its allocation: 1190 gross less 595 paid.
            Dim final = DocumentOutputChoice.LoadFinalSelection(con, contact, offer, runtime)
            Assert.True(final.Context.IsNumbered)
            ' Prepared with the stored advances. The offer of 1000 net is 1190 gross, less the 595
            ' paid in advance, which leaves 595 due.
            Dim preparation = final.Prepare(final.StoredNumbers)
            Assert.Equal(1190D, preparation.Gross)
            Assert.Equal(595D, preparation.TotalPrepaidAmount)
            Assert.Equal(595D, preparation.DuePayableAmount)

            ' An allocated advance is no longer offered to another final invoice of the customer.
            Execute(con, "UPDATE Rechnungen SET Bezahlt=1 WHERE RENR=@p0", unpaid)
            ' First and second are already allocated, so only the advance that has just been paid
            ' is offered.
            Dim other = DocumentOutputChoice.LoadFinalSelection(con, contact, NewOffer(con, contact, 400D), runtime)
            Assert.Equal({unpaid}, other.Sources.Select(Function(s) s.InvoiceNumber).ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' Runs the choice; when the output dialog opens, applies the settings and confirms it. Other
    ''' dialogs are recorded and closed.
    ''' </summary>
    Private Shared Function Choose(shown As List(Of String), settings As Action(Of Form), action As Func(Of Boolean)) As Boolean
        ' Every 50 ms, each visible modal form is handled. The output dialog gets the settings and
        ' is confirmed, and any other dialog is recorded with its title and texts and then closed.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.Modal).ToList()
                    If TypeOf dialog Is DocumentOutputChoiceDialog Then
                        settings(dialog)
                        ' Setting DialogResult closes the modal dialog and lets TryChoose
                        ' continue.
                        dialog.DialogResult = DialogResult.OK
                    Else
                        shown.Add(dialog.Text & ": " & String.Join(" ", AllTexts(dialog)))
                        dialog.Close()
                    End If
                Next
            End Sub
        timer.Start()
        Try
            ' The timer is stopped and disposed once the action returns, whether it succeeded or
            ' threw.
            Return action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
    End Function

    Private Shared Function Radio(dialog As Form, name As String) As Telerik.WinControls.UI.RadRadioButton
        ' The radio button is read from a non-public field by name. An unknown name gives Nothing,
        ' and setting IsChecked then throws.
        Return DirectCast(dialog.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog), Telerik.WinControls.UI.RadRadioButton)
    End Function

    Private Shared Function AllTexts(parent As Control) As IEnumerable(Of String)
        ' Depth first, with each control's text before the texts of its children.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c.Text}.Concat(AllTexts(c)))
    End Function
End Class

' The due-date rule of standing invoices; no database.
Public Class StandingInvoiceTermsTests

    <Fact>
    Public Sub The_first_due_date_follows_an_unambiguous_payment_rule()
        Dim march = New Date(2026, 3, 1)
        ' 1 March 2026 is a Sunday, so the fifth working day is Friday the 6th.
        Assert.Equal(New Date(2026, 3, 6), StandingInvoiceTerms.CalculateFirstDueDate(march, "Zahlbar zum 5. Werktag").Value)
        ' 14 days after 1 March is 15 March.
        Assert.Equal(New Date(2026, 3, 15), StandingInvoiceTerms.CalculateFirstDueDate(march, "14 Tage netto").Value)
        Assert.Equal(New Date(2026, 3, 15), StandingInvoiceTerms.CalculateFirstDueDate(march, "Zahlung zum 15. des Monats").Value)
        ' February has no 31st, so no due date can be computed.
        Assert.Null(StandingInvoiceTerms.CalculateFirstDueDate(New Date(2026, 2, 1), "am 31. des Monats"))
        ' A range of working days gives no single date.
        Assert.Null(StandingInvoiceTerms.CalculateFirstDueDate(march, "zwischen 3. und 10. Werktag"))
        Assert.Null(StandingInvoiceTerms.CalculateFirstDueDate(march, "nach Vereinbarung"))

        ' Without a computable date, any agreed due date is accepted.
        Call New StandingInvoiceTerms(march, "nach Vereinbarung", New Date(2026, 3, 20)).RequireMatchingCalculatedDueDate()
        Call New StandingInvoiceTerms(march, "Zahlbar zum 5. Werktag", New Date(2026, 3, 6)).RequireMatchingCalculatedDueDate()
        Assert.Throws(Of InvalidOperationException)(
            Sub() Call New StandingInvoiceTerms(march, "Zahlbar zum 5. Werktag", New Date(2026, 3, 5)).RequireMatchingCalculatedDueDate())
        ' The constructor rejects these arguments: a start on the 2nd with an empty payment rule.
        Assert.Throws(Of ArgumentException)(Function() New StandingInvoiceTerms(New Date(2026, 3, 2), "", New Date(2026, 3, 6)))
    End Sub

End Class
