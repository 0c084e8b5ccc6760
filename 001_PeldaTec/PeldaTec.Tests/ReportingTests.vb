Imports System.Globalization
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports UglyToad.PdfPig

' The invoice report as the RENVEREL invoice window feeds it (invoice rows -> mapper -> Report5),
' rendered to PDF the way the windows save and mail it, and read back with PdfPig.
Public Class ReportingTests

    ''' <summary>
    ''' Culture that Money uses to format amounts the way the German PDF prints them, e.g. 476
    ''' becomes "476,00 €".
    ''' </summary>
    Private Shared ReadOnly German As CultureInfo = CultureInfo.GetCultureInfo("de-DE")

    ''' <summary>
    ''' Builds the tables the mapper and report read for one invoice number: a text-only header row,
    ''' then one item row per position, all for contact 42. It also builds a one-row contact list
    ''' and a Sonstigedaten table that has its column but no rows.
    ''' </summary>
    Private Shared Function InvoiceData(number As Long, positions As Integer) As PeldaTec.RenverelInvoiceData
        Dim rows As New DataTable("Rechnungen")
        rows.Columns.Add("id", GetType(String))
        rows.Columns.Add("RENR", GetType(Long))
        rows.Columns.Add("PosNR", GetType(Integer))
        rows.Columns.Add("Datum", GetType(Date))
        rows.Columns.Add("KontaktID", GetType(Long))
        rows.Columns.Add("Artikel-Nr", GetType(String))
        rows.Columns.Add("Artikeltext", GetType(String))
        rows.Columns.Add("Artikeltext2", GetType(String))
        For Each column In {"Anzahl", "Einzelpreis", "Nettobetrag", "Bruttobetrag", "MWST"}
            rows.Columns.Add(column, GetType(Decimal))
        Next
        rows.Columns.Add("Einheit", GetType(String))
        Dim issued = New Date(2025, 3, 14)
        ' Header row: position 10 with quantity 1 and zero prices, so it adds text to the PDF but
        ' nothing to the totals.
        rows.Rows.Add("1", number, 10, issued, 42L, "", "Leistungen laut Auftrag", "", 1D, 0D, 0D, 0D, 19D, "Stk")
        For i = 1 To positions
            ' Position i has quantity i Mod 3 + 1 and price 50 * i. For i = 1 and 2 that is 2 x 50
            ' = 100 and 3 x 100 = 300, so net is 400, tax at 19 % is 76 and gross is 476.
            Dim quantity = CDec(i Mod 3 + 1)
            Dim price = 50D * i
            ' The ids continue from the header's "1" as "2", "3", … and PosNR runs 20, 30, …, so
            ' the positions stay in order after the header.
            rows.Rows.Add((i + 1).ToString(CultureInfo.InvariantCulture), number, 10 + 10 * i, issued, 42L, "A" & i,
                "Wartung Server " & i, "", quantity, price, quantity * price, quantity * price * 1.19D, 19D, "Stk")
        Next
        Dim buyers As New DataTable("Kontaktliste")
        For Each column In {"ID", "Firma", "Firma_Zusatz", "Vorname", "Name", "Adresse", "Adresse_Zusatz", "PLZ", "Ort", "Land"}
            buyers.Columns.Add(column, GetType(String))
        Next
        ' The ID "42" matches the KontaktID given to every invoice row above.
        buyers.Rows.Add("42", "Beispiel GmbH", "", "", "", "Hauptstr. 5", "", "12345", "Musterstadt", "DE")
        Dim addresses As New DataTable("Sonstigedaten")
        addresses.Columns.Add("Adresse Zusatz2", GetType(String))
        Return New PeldaTec.RenverelInvoiceData With {
            .InvoiceNumber = number, .Rows = rows, .Buyers = buyers, .AdditionalAddresses = addresses}
    End Function

    Private Shared Function Mapping(number As Long) As PeldaTec.RenverelInvoiceMappingOptions
        Return New PeldaTec.RenverelInvoiceMappingOptions With {
            .InvoiceNumber = number,
            .BusinessMappingConfirmed = True,
            .Seller = New PeldaTec.InvoiceParty With {
                .Name = "Muster GbR", .Street = "Musterweg 1", .PostalCode = "12345", .City = "Musterstadt", .Country = "DE"},
            .SellerTaxId = "DE123456789",
            .PaymentTerms = "Zahlbar innerhalb von 14 Tagen",
            .PaymentDays = 14}
    End Function

    ''' <summary>
    ''' Maps the data to an InvoiceSnapshot and returns that snapshot through invoice, so tests can
    ''' compare it with the printed numbers. It then renders Report5 to PDF bytes, and the rendering
    ''' finishes inside the Using, before the report is disposed.
    ''' </summary>
    Private Shared Function RenderInvoice(number As Long, positions As Integer, ByRef invoice As PeldaTec.InvoiceSnapshot) As RenderingResult
        Dim data = InvoiceData(number, positions)
        invoice = New PeldaTec.RenverelInvoiceMapper().Create(data, Mapping(number))
        Using report As New PeldaTec.Report5(invoice, data)
            Return New ReportProcessor().RenderReport("PDF", New InstanceReportSource With {.ReportDocument = report}, Nothing)
        End Using
    End Function

    ''' <summary>
    ''' Produces one string per page by joining PdfPig's words with single spaces and turning
    ''' non-breaking spaces into plain ones. Phrases and Money strings can then be found with
    ''' Contains.
    ''' </summary>
    Private Shared Function PageTexts(pdf As Byte()) As List(Of String)
        Using document = PdfDocument.Open(pdf)
            Return document.GetPages().Select(
                Function(page) String.Join(" ", page.GetWords().Select(Function(word) word.Text)).Replace(ChrW(&HA0), " "c)).ToList()
        End Using
    End Function

    ''' <summary>
    ''' Makes the same non-breaking-space replacement as PageTexts, so the formatted amount and the
    ''' extracted text use the same spaces.
    ''' </summary>
    Private Shared Function Money(amount As Decimal) As String
        Return amount.ToString("C2", German).Replace(ChrW(&HA0), " "c)
    End Function

    <Fact>
    Public Sub Invoice_pdf_holds_number_positions_and_total()
        Dim invoice As PeldaTec.InvoiceSnapshot = Nothing
        Dim result = RenderInvoice(4711, 2, invoice)

        ' The render errors become the failure message, so a failed render says why.
        Assert.False(result.HasErrors, String.Join("; ", result.Errors.Select(Function(e) e.Message)))
        Dim pages = PageTexts(result.DocumentBytes)
        ' Two positions must fit on one page; the long-invoice test covers the case of several
        ' pages.
        Assert.Equal(1, pages.Count)
        Dim text = pages(0)
        Assert.Contains("R4711", text)
        Assert.Contains("Beispiel GmbH", text)
        Assert.Contains("Leistungen laut Auftrag", text)
        ' Position 2: 3 x 100,00 EUR = 300,00 EUR; totals 400,00 net, 76,00 tax, 476,00 gross.
        Assert.Contains("Wartung Server 2", text)
        Assert.Contains(Money(100D), text)
        Assert.Contains(Money(300D), text)
        ' The snapshot's gross must also equal the 400 + 76 worked out from the rows, not only the
        ' printed text.
        Assert.Equal(476D, invoice.Gross)
        Assert.Contains(Money(400D), text)
        Assert.Contains(Money(76D), text)
        Assert.Contains(Money(476D), text)
        Assert.Contains("Seite 1 von 1", text)
    End Sub

    <Fact>
    Public Sub Long_invoice_breaks_into_numbered_pages_with_every_position()
        Dim invoice As PeldaTec.InvoiceSnapshot = Nothing
        Dim result = RenderInvoice(4712, 40, invoice)

        Assert.False(result.HasErrors, String.Join("; ", result.Errors.Select(Function(e) e.Message)))
        Dim pages = PageTexts(result.DocumentBytes)
        Assert.True(pages.Count > 1, "expected several pages, got " & pages.Count)
        For i = 0 To pages.Count - 1
            ' Every page carries its own "Seite n von N" footer and the table heading
            ' "Beschreibung", so the heading repeats after each page break.
            Assert.Contains("Seite " & (i + 1) & " von " & pages.Count, pages(i))
            Assert.Contains("Beschreibung", pages(i))
        Next
        Dim all = String.Join(" ", pages)
        For i = 1 To 40
            ' A space is appended after each number and after the joined text. Without it,
            ' "Wartung Server 1" would already be found inside "Wartung Server 10".
            Assert.Contains("Wartung Server " & i & " ", all & " ")
        Next
        ' The gross total is printed on the last page only and must not appear on the first.
        Assert.Contains(Money(invoice.Gross), pages(pages.Count - 1))
        Assert.DoesNotContain(Money(invoice.Gross), pages(0))
    End Sub

End Class
