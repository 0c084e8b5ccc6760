Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Devart.Data.MySql
Public Class Report5
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' Money boxes created at runtime by AddFinalTotalRow. They are not among the designer fields,
    ''' so BeginPdfEuroFallback reads this list to swap them as well as the fixed total boxes.
    ''' </summary>
    Private ReadOnly additionalPdfMoneyFields As New List(Of TextBox)
    ''' <summary>
    ''' Database helper used by the parameterless constructor and by ANRneu and RENRneu to read
    ''' contact fields, load the position rows and update the number counters.
    ''' </summary>
    Private oDBClasses As New DBClasses
    ''' <summary>
    ''' Loop counter for the totals loop in the parameterless constructor, which uses this field
    ''' rather than a local.
    ''' </summary>
    Private i As Integer

    ''' <summary>
    ''' Designer data source for the parameterless constructor, which sets its SelectCommand. Every
    ''' snapshot-based path replaces the report DataSource with an ObjectDataSource in
    ''' InitializeSnapshotReport, so this source is then no longer bound.
    ''' </summary>
    Friend WithEvents dataSource1 As Telerik.Reporting.SqlDataSource
    Friend WithEvents pageHeaderSection As Telerik.Reporting.PageHeaderSection
    Friend WithEvents detailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents itemDescriptionTextBox As Telerik.Reporting.TextBox
    Friend WithEvents qtyTextBox As Telerik.Reporting.TextBox
    Friend WithEvents unitPriceTextBox As Telerik.Reporting.TextBox
    Friend WithEvents lineTotalTextBox As Telerik.Reporting.TextBox
    Friend WithEvents pageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents groupHeaderSection As Telerik.Reporting.GroupHeaderSection
    Friend WithEvents itemsHeaderPanel As Telerik.Reporting.Panel
    Friend WithEvents descriptionHeaderTextBox As Telerik.Reporting.TextBox
    Friend WithEvents qtyHeaderTextBox As Telerik.Reporting.TextBox
    Friend WithEvents unitPriceHeaderTextBox As Telerik.Reporting.TextBox
    Friend WithEvents lineTotalHeaderTextBox As Telerik.Reporting.TextBox
    Friend WithEvents groupFooterSection As Telerik.Reporting.GroupFooterSection
    Friend WithEvents subTotalPanel As Telerik.Reporting.Panel
    Friend WithEvents subTotalLabelTextBox As Telerik.Reporting.TextBox
    Friend WithEvents subTotalTextBox As Telerik.Reporting.TextBox
    Friend WithEvents totalPanel As Telerik.Reporting.Panel
    Friend WithEvents totalLabelTextBox As Telerik.Reporting.TextBox
    Friend WithEvents totalTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox29 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox14 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents PictureBox1 As Telerik.Reporting.PictureBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox13 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox50 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox9 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
    Friend WithEvents PictureBox2 As Telerik.Reporting.PictureBox
    Friend WithEvents PictureBox3 As Telerik.Reporting.PictureBox
    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox17 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox16 As Telerik.Reporting.TextBox
    Friend WithEvents PictureBox4 As Telerik.Reporting.PictureBox

    ''' <summary>
    ''' Builds a standing (monthly) invoice or a standing-invoice offer from stored data, then
    ''' rearranges the totals panel to hold a validity line, the payment terms and a closing line.
    ''' It throws before any report is created unless all inputs are consistent.
    ''' </summary>
    Friend Shared Function CreateStandingInvoiceTest(
            ByVal snapshot As InvoiceSnapshot,
            ByVal data As RenverelInvoiceData,
            ByVal context As StoredDocumentContext) As Report5
        ' The number must match the mode. Numbered mode needs "R" plus a positive InvoiceNumber,
        ' so InvoiceNumber 5 needs Number "R5". Unnumbered mode needs "DAUER-ENTWURF-A" plus the
        ' offer number and an InvoiceNumber of exactly 0. Any null input, missing terms or a kind
        ' other than Standing fails the same check.
        If snapshot Is Nothing OrElse data Is Nothing OrElse context Is Nothing OrElse
           context.StandingTerms Is Nothing OrElse
           context.Kind <> StoredDocumentKind.Standing OrElse
           snapshot.Number <> If(context.IsNumbered,
                "R" & data.InvoiceNumber.ToString(Globalization.CultureInfo.InvariantCulture),
                "DAUER-ENTWURF-A" & context.OfferNumber.ToString(
                    Globalization.CultureInfo.InvariantCulture)) OrElse
           If(context.IsNumbered, data.InvoiceNumber <= 0, data.InvoiceNumber <> 0) Then
            Throw New InvalidOperationException(
                "Gespeicherte Dauerrechnungsdaten erforderlich.")
        End If
        ' The storage key check for this contact and offer runs before the report is built. If it
        ' throws, no report is created.
        DocumentKindStorage.RequireKey(
            context.ContactId, context.OfferNumber)
        ' Offer reference text, e.g. offer 12 gives "A12". The unnumbered name, TextBox2 and
        ' TextBox12 all use it.
        Dim accepted = "A" & context.OfferNumber.ToString(
            Globalization.CultureInfo.InvariantCulture)
        ' The display copy receives "R0" when unnumbered. The caller's snapshot keeps its number,
        ' which the numbered report name and TextBox2 use.
        Dim displaySnapshot = snapshot.DeepCopy()
        displaySnapshot.Number = If(context.IsNumbered, snapshot.Number, "R0")
        ' Goes through the public constructor, so every line must carry a 19 percent tax rate or
        ' construction throws.
        Dim result As New Report5(displaySnapshot, data)
        ' Numbered example: Number "R5" gives "Dauerrechnung_R5_vom_" followed by the issue date
        ' as dd.MM.yyyy. Unnumbered reports are named after the offer reference instead.
        result.Name =
            If(context.IsNumbered,
               "Dauerrechnung_" & snapshot.Number,
               "Dauerrechnungsangebot_" & accepted) &
            "_vom_" & snapshot.IssueDate.ToString(
                "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        ' The layout below first sizes for the longer unnumbered caption and then narrows it for
        ' the numbered case.
        result.TextBox29.Value =
            If(context.IsNumbered, "Dauerrechnung Nr.", "Dauerrechnungsangebot")
        result.TextBox29.Size = New SizeU(Unit.Cm(5.5), Unit.Cm(0.6))
        result.TextBox2.Location = New PointU(Unit.Cm(7.3), Unit.Cm(8.3))
        result.TextBox2.Size = New SizeU(Unit.Cm(11.7), Unit.Cm(0.6))
        result.TextBox2.Style.Padding.Left = Unit.Cm(0)
        result.TextBox2.Value =
            If(context.IsNumbered, snapshot.Number, "zu Angebot " & accepted)
        result.TextBox5.Value =
            If(context.IsNumbered,
               "Wir berechnen für",
               "Wir bieten an")
        ' In numbered mode the label shrinks from 5.5 to 3.7 cm and the number moves from 7.3 to
        ' 5.4 cm, so it sits directly after the shorter caption.
        If context.IsNumbered Then
            result.TextBox29.Size = New SizeU(Unit.Cm(3.7), Unit.Cm(0.6))
            result.TextBox2.Location = New PointU(Unit.Cm(5.4), Unit.Cm(8.3))
        End If
        ' Replaces the footer's service-date line that InitializeSnapshotReport may have set.
        ' Standing reports show the first billing period here instead.
        result.TextBox50.Value =
            "Erster Abrechnungszeitraum: " &
            context.StandingTerms.FirstPeriodStart.ToString("dd.MM.yyyy") & " bis " &
            context.StandingTerms.FirstPeriodEnd.ToString("dd.MM.yyyy")
        ' The payment terms move into the totals panel below, so the footer line is emptied and
        ' hidden. InvoicePrintContent then records this box as "0:".
        result.TextBox9.Value = ""
        result.TextBox9.Visible = False
        ' The wider label spans 8 to 15.5 cm and ends exactly where totalTextBox starts, which
        ' leaves room for the longer monthly caption.
        result.totalLabelTextBox.Location = New PointU(Unit.Cm(8), Unit.Cm(0))
        result.totalLabelTextBox.Size = New SizeU(Unit.Cm(7.5), Unit.Cm(0.7))
        result.totalLabelTextBox.Value = "Monatlicher Rechnungsbetrag"
        ' Positions of the added boxes are relative to totalPanel. The total row occupies 0 to 0.7
        ' cm, this line starts at 1.1 cm and the terms start at 2.1 cm.
        Dim validity As New TextBox() With {.Name = "StandingValidity"}
        validity.Value =
            "Monatliche Dauerrechnung ab " &
            context.StandingTerms.FirstPeriodStart.ToString("dd.MM.yyyy") &
            "; unbefristet bis zur Änderung oder Beendigung."
        validity.Location = New PointU(Unit.Cm(0), Unit.Cm(1.1))
        validity.Size = New SizeU(Unit.Cm(18), Unit.Cm(0.9))
        validity.CanGrow = True
        validity.Style.Font.Name = "CachetBookHESA"
        validity.Style.Font.Size = Unit.Point(10)
        ' CanGrow lets long text extend the panel downward instead of being clipped.
        result.totalPanel.Items.Add(validity)
        ' The snapshot's payment terms, not TextBox9, carry the terms for standing reports.
        Dim terms As New TextBox() With {
            .Name = "StandingPaymentTerms", .Value = snapshot.PaymentTerms
        }
        terms.Location = New PointU(Unit.Cm(0), Unit.Cm(2.1))
        terms.Size = New SizeU(Unit.Cm(18), Unit.Cm(1.6))
        terms.CanGrow = True
        terms.Style.Font.Name = "CachetBookHESA"
        terms.Style.Font.Size = Unit.Point(10)
        result.totalPanel.Items.Add(terms)
        result.TextBox12.Value =
            If(context.IsNumbered,
               "Dauerrechnung zu Angebot " & accepted & ".",
               "Angebot für eine monatliche Dauerrechnung.")
        ' TextBox12 moves below the terms: the terms end at 2.1 + 1.6 = 3.7 cm, and this box spans
        ' 3.9 to 4.8 cm.
        result.TextBox12.Location = New PointU(Unit.Cm(0), Unit.Cm(3.9))
        result.TextBox12.Size = New SizeU(Unit.Cm(18), Unit.Cm(0.9))
        ' A panel height of 4.9 cm covers the lowest item, which ends at 4.8 cm.
        result.totalPanel.Size = New SizeU(
            result.totalPanel.Size.Width, Unit.Cm(4.9))
        ' The panel starts at 1.401 cm in the footer, so 1.401 + 4.9 = 6.301 cm. The designer
        ' value of 3.501 follows the same rule with a panel height of 2.0.
        result.groupFooterSection.Height =
            Unit.Cm(6.301)
        Return result
    End Function

    ''' <summary>
    ''' Builds a text image of everything printed: the bound rows as DataSet XML, followed by
    ''' selected header, footer and total values. It only works for reports whose DataSource is an
    ''' ObjectDataSource over a DataTable, i.e. after InitializeSnapshotReport. The parameterless
    ''' constructor's SQL source makes it throw.
    ''' </summary>
    Friend Function InvoicePrintContent() As String
        Dim dataSource = TryCast(Me.DataSource, ObjectDataSource)
        Dim table = If(dataSource Is Nothing, Nothing,
            TryCast(dataSource.DataSource, DataTable))
        If table Is Nothing Then
            Throw New InvalidOperationException("Druckdaten fehlen.")
        End If
        ' The copy is renamed so the XML element name is fixed, without renaming the table the
        ' report is bound to.
        Dim tableCopy = table.Copy()
        tableCopy.TableName = "Druckzeilen"
        Dim set1 As New DataSet()
        set1.Tables.Add(tableCopy)
        Dim parts As New List(Of String) From {set1.GetXml()}
        ' The order of this array fixes the order of the output, so reordering or adding boxes
        ' changes the resulting string.
        For Each box In {TextBox1, TextBox2, TextBox3, TextBox9, TextBox12,
                TextBox14, TextBox16, TextBox50, subTotalTextBox, TextBox7, totalTextBox}
            Dim value = Convert.ToString(box.Value, Globalization.CultureInfo.InvariantCulture)
            ' Each value is prefixed with its length, e.g. "R5" becomes "2:R5". Boundaries
            ' therefore stay unambiguous even when a value contains line breaks. A Nothing value
            ' becomes "0:".
            parts.Add(value.Length.ToString(Globalization.CultureInfo.InvariantCulture) &
                ":" & value)
        Next
        ' Parts are separated by the environment's newline, so the result differs between
        ' platforms with different newline conventions.
        Return String.Join(Environment.NewLine, parts)
    End Function

    ''' <summary>
    ''' Reflects only PictureBox1.Value. The advance test constructor hides the images via Visible,
    ''' which leaves this property True.
    ''' </summary>
    Friend ReadOnly Property HasLetterhead As Boolean
        Get
            Return PictureBox1.Value IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' Only removes the header and footer images. Passing True leaves the current images as they
    ''' are and cannot bring back images that were already cleared.
    ''' </summary>
    Friend Sub ApplyInvoicePaper(ByVal useLetterhead As Boolean)
        If Not useLetterhead Then
            PictureBox1.Value = Nothing
            PictureBox2.Value = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Builds a final invoice, or a test preview of one, from the preparation data. It adds
    ''' deduction and remaining-amount rows plus one reference line per advance payment, and grows
    ''' the totals panel to fit them.
    ''' </summary>
    Friend Shared Function CreateFinalInvoiceTest(
            ByVal data As FinalInvoiceSelectionData,
            ByVal selected As IList(Of Long)) As Report5
        Dim preparation = data.Prepare(selected)
        ' Two copies serve two purposes. snapshot takes the prepared number and date for the
        ' header. displaySnapshot feeds the table rows and shows "R0" while unnumbered.
        Dim snapshot = data.FullSnapshot.DeepCopy()
        Dim displaySnapshot = snapshot.DeepCopy()
        If Not preparation.IsNumbered Then
            displaySnapshot.Number = "R0"
        End If
        ' The table is built before snapshot.Number is overwritten, and from the display copy, so
        ' the row data never carries the prepared number in test mode.
        Dim table = RenverelReport5DataSource.Create(displaySnapshot, data.Full)
        snapshot.Number = preparation.Number
        snapshot.IssueDate = preparation.IssueDate
        ' Uses the advance constructor in unnumbered mode. It fills test texts and an advance
        ' name, and every one of these is overwritten below. The offer number must be positive or
        ' the constructor throws.
        Dim result As New Report5(snapshot, table,
            Convert.ToInt64(preparation.OfferNumber), False)
        ' Example: prepared number "R7" gives "Schlussrechnung_R7_vom_" plus the issue date.
        ' Unnumbered previews are named after the offer instead.
        result.Name =
            If(preparation.IsNumbered,
            "Schlussrechnung_" &
                preparation.Number & "_vom_" & preparation.IssueDate.ToString(
                    "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture),
            "TEST_Schlussrechnung_A" & preparation.OfferNumber.ToString(
                Globalization.CultureInfo.InvariantCulture))
        result.TextBox29.Value =
            If(preparation.IsNumbered,
            "Schlussrechnung Nr.", "Schlussrechnung (TEST)")
        result.TextBox2.Value =
            If(preparation.IsNumbered,
            preparation.Number,
            "zu A" & preparation.OfferNumber.ToString(
                Globalization.CultureInfo.InvariantCulture))
        ' Numbered layout: a 3.7 cm caption, with the number placed right after it at 5.4 cm and
        ' widened to reach the right edge. Unnumbered reports keep the constructor's test layout.
        If preparation.IsNumbered Then
            result.TextBox29.Size = New SizeU(Unit.Cm(3.7), Unit.Cm(0.6))
            result.TextBox2.Location = New PointU(Unit.Cm(5.4), Unit.Cm(8.3))
            result.TextBox2.Size = New SizeU(Unit.Cm(13.6), Unit.Cm(0.6))
            result.TextBox2.Style.Padding.Left = Unit.Cm(0)
            ' A billing period needs both ends. Otherwise the service date is used, falling back
            ' to the issue date when the service date is Nothing.
            result.TextBox50.Value =
                If(snapshot.BillingPeriodStart IsNot Nothing AndAlso
                       snapshot.BillingPeriodEnd IsNot Nothing,
                   "Leistungszeitraum: " & snapshot.BillingPeriodStart.Value.ToString(
                       "dd.MM.yyyy") & " bis " & snapshot.BillingPeriodEnd.Value.ToString(
                           "dd.MM.yyyy"),
                   "Leistungs-/Lieferdatum: " & If(
                       snapshot.ServiceDate, snapshot.IssueDate).ToString("dd.MM.yyyy"))
        Else
            result.TextBox50.Value =
                "Leistungsdatum im technischen Test noch nicht festgelegt."
        End If
        result.TextBox9.Value =
            If(preparation.IsNumbered,
               snapshot.PaymentTerms,
               "TEST - keine Zahlungsaufforderung. Keine Rechnungsnummer vergeben.")
        result.totalLabelTextBox.Value = "Gesamtbetrag"
        ' Prepaid advances are negated so they print as a deduction; prepaid 500 shows as "-500,00
        ' €". The rows sit at 0.7 and 1.4 cm, below the total row at 0 cm.
        result.AddFinalTotalRow(
            "Bezahlt", "abzgl. bezahlte Anzahlungen",
            -preparation.TotalPrepaidAmount, 0.7)
        result.AddFinalTotalRow(
            "Rest", "Restbetrag (noch zu zahlen)",
            preparation.DuePayableAmount, 1.4)
        ' Counts the text rows stacked from 2.2 cm downward in 1.1 cm steps. Each step also grows
        ' TextBox12's position, the panel height and the footer height.
        Dim additionalLines = 0
        If preparation.IsNumbered Then
            Dim reference As New TextBox() With {.Name = "FinalOfferReference"}
            reference.Value =
                "Auftrags-/Angebotsbezug: A" & preparation.OfferNumber.ToString(
                    Globalization.CultureInfo.InvariantCulture)
            reference.Location = New PointU(Unit.Cm(0), Unit.Cm(2.2))
            reference.Size = New SizeU(Unit.Cm(18), Unit.Cm(1.1))
            reference.CanGrow = True
            reference.Style.Font.Name = "CachetBookHESA"
            reference.Style.Font.Size = Unit.Point(10)
            result.totalPanel.Items.Add(reference)
            additionalLines = 1
        End If
        ' Example with a numbered invoice and two advances: the offer reference sits at 2.2 cm and
        ' the advances at 3.3 and 4.4 cm, leaving additionalLines at 3.
        For Each advance In preparation.Advances
            Dim advanceBox As New TextBox() With {
                .Name = "FinalAdvanceReference" & additionalLines.ToString()}
            advanceBox.Value = advance.ReferenceNote
            advanceBox.Location = New PointU(
                Unit.Cm(0), Unit.Cm(2.2 + additionalLines * 1.1))
            advanceBox.Size = New SizeU(Unit.Cm(18), Unit.Cm(1.1))
            advanceBox.CanGrow = True
            advanceBox.Style.Font.Name = "CachetBookHESA"
            advanceBox.Style.Font.Size = Unit.Point(10)
            result.totalPanel.Items.Add(advanceBox)
            additionalLines += 1
        Next
        result.TextBox12.Value =
            If(preparation.IsNumbered,
               "Wir danken für Ihren Auftrag!",
               "TESTDATENBANK - Schlussrechnungs-Test. Nicht buchen, bezahlen " &
               "oder versenden.")
        ' With additionalLines = 3, TextBox12 sits at 2.4 + 3.3 = 5.7 cm. The panel becomes 3.3 +
        ' 3.3 = 6.6 cm high and the footer 4.701 + 3.3 = 8.001 cm, which is the panel top 1.401
        ' plus the panel height.
        result.TextBox12.Location = New PointU(
            Unit.Cm(0), Unit.Cm(2.4 + additionalLines * 1.1))
        result.TextBox12.Size = New SizeU(Unit.Cm(18), Unit.Cm(0.8))
        result.totalPanel.Size = New SizeU(
            result.totalPanel.Size.Width,
            Unit.Cm(3.3 + additionalLines * 1.1))
        result.groupFooterSection.Height =
            Unit.Cm(4.701 + additionalLines * 1.1)
        Return result
    End Function

    ''' <summary>
    ''' Adds one label/amount pair to totalPanel at the given vertical offset in cm. The label spans
    ''' 8 to 15.5 cm and the amount sits in the same column as totalTextBox.
    ''' </summary>
    Private Sub AddFinalTotalRow(
            ByVal rowName As String, ByVal caption As String,
            ByVal amount As Decimal, ByVal top As Double)
        Dim label As New TextBox() With {.Name = "Final" & rowName & "Label"}
        label.Value = caption
        label.Location = New PointU(Unit.Cm(8), Unit.Cm(top))
        label.Size = New SizeU(Unit.Cm(7.5), Unit.Cm(0.7))
        label.Style.Font.Name = "CachetMediumHESA"
        label.Style.Font.Size = Unit.Point(10)
        label.Style.TextAlign = HorizontalAlign.Right
        label.Style.Padding.Right = Unit.Cm(0.3)
        label.Style.VerticalAlign = VerticalAlign.Middle
        Dim value As New TextBox() With {.Name = "Final" & rowName & "Amount"}
        ' The value is already a de-DE currency string, e.g. -500 becomes "-500,00 €". It is a
        ' literal rather than an expression, so PdfEuroScope escapes it and swaps in the euro sign
        ' without reformatting.
        value.Format = "{0:C2}"
        value.Value = amount.ToString("C2",
            Globalization.CultureInfo.GetCultureInfo("de-DE"))
        value.Location = New PointU(Unit.Cm(15.5), Unit.Cm(top))
        value.Size = New SizeU(Unit.Cm(2.621), Unit.Cm(0.7))
        value.Style.Font.Name = "CachetBookHESA"
        value.Style.Font.Size = Unit.Point(10)
        value.Style.TextAlign = HorizontalAlign.Right
        value.Style.VerticalAlign = VerticalAlign.Middle
        ' Adding the box to the panel gives it a Parent. PdfEuroScope.Replace needs that parent,
        ' so the box must be added to the panel before BeginPdfEuroFallback runs.
        totalPanel.Items.Add(label)
        totalPanel.Items.Add(value)
        additionalPdfMoneyFields.Add(value)
    End Sub

    ''' <summary>
    ''' Builds an unnumbered advance-payment offer from stored offer rows. All rows must belong to
    ''' the given offer and contact; working copies with every RENR reset to 0 feed the mapper.
    ''' </summary>
    Friend Shared Function CreateGeneralAdvanceOffer(
            ByVal source As RenverelInvoiceData, ByVal defaults As RenverelInvoiceMappingOptions,
            ByVal context As StoredDocumentContext, Optional ByVal useLetterhead As Boolean = True) As Report5
        If source Is Nothing OrElse source.Rows Is Nothing OrElse
           source.Rows.Rows.Count = 0 OrElse context Is Nothing OrElse
           context.Kind <> StoredDocumentKind.Advance Then
            Throw New InvalidOperationException("Anzahlungsangebot und gespeicherte Belegart erforderlich.")
        End If
        ' A row fails when its ANR or KontaktID differs from the context, or when it has a RENR
        ' that differs from source.InvoiceNumber. A row with offer 12, contact 7 and a null RENR
        ' passes for context offer 12 and contact 7.
        If source.Rows.AsEnumerable().Any(Function(row)
               Return (Convert.ToDecimal(row("ANR")) <> context.OfferNumber OrElse
                   Convert.ToInt32(row("KontaktID")) <> context.ContactId) OrElse
                   (Not row.IsNull("RENR") AndAlso
                   Convert.ToInt64(row("RENR")) <> source.InvoiceNumber)
           End Function) Then
            Throw New InvalidOperationException("Angebotsdaten und Belegart stimmen nicht überein.")
        End If
        ' Works on copies so that zeroing RENR below leaves the caller's tables unchanged.
        Dim offerData As New RenverelInvoiceData() With {
            .InvoiceNumber = 0,
            .Rows = source.Rows.Copy(),
            .Buyers = source.Buyers.Copy(),
            .AdditionalAddresses = source.AdditionalAddresses.Copy()}
        ' Every row is marked as not yet invoiced before mapping.
        For Each row As DataRow In offerData.Rows.Rows
            row("RENR") = 0L
        Next
        Dim snapshot = New RenverelInvoiceMapper().CreateUnnumberedAdvanceTest(
            offerData, defaults)
        ' As in the other unnumbered paths, the rows come from a copy numbered "R0". The TextBox2
        ' value taken from snapshot is replaced by the offer reference below.
        Dim displaySnapshot = snapshot.DeepCopy()
        displaySnapshot.Number = "R0"
        Dim table = RenverelReport5DataSource.Create(displaySnapshot, offerData)
        Dim acceptedNumber = "A" & context.OfferNumber.ToString(
            Globalization.CultureInfo.InvariantCulture)
        ' The unnumbered advance constructor fills test texts. The assignments that follow
        ' overwrite name, caption, number, closing line, footer lines and total label with offer
        ' wording.
        Dim result As New Report5(snapshot, table,
            Convert.ToInt64(context.OfferNumber), False)
        result.Name = "Anzahlungsangebot_" & acceptedNumber
        result.TextBox29.Value = "Anzahlungsangebot Nr."
        result.TextBox29.Size = New SizeU(Unit.Cm(4), Unit.Cm(0.6))
        result.TextBox2.Value = acceptedNumber
        result.TextBox2.Location = New PointU(Unit.Cm(5.7), Unit.Cm(8.3))
        result.TextBox2.Style.Padding.Left = Unit.Cm(0)
        result.TextBox12.Value = "Wir danken für Ihre Anfrage!"
        result.TextBox5.Value = "Wir bieten an"
        result.totalLabelTextBox.Value = "Gesamtbetrag"
        result.TextBox50.Value =
            "Unser Angebot ist freibleibend. Irrtümer, Druckfehler und " &
            "Preisänderungen vorbehalten."
        result.TextBox9.Value = "Angebot - keine Zahlungsaufforderung."
        ' Same effect as ApplyInvoicePaper(False), applied before the report is returned.
        If Not useLetterhead Then
            result.PictureBox1.Value = Nothing
            result.PictureBox2.Value = Nothing
        End If
        Return result
    End Function

    ''' <summary>
    ''' Builds a numbered advance invoice. A text-only first row is inserted above the generated
    ''' rows, referencing the single offer the data belongs to.
    ''' </summary>
    Friend Shared Function CreateNumberedAdvanceTest(
            ByVal snapshot As InvoiceSnapshot, ByVal data As RenverelInvoiceData) As Report5
        FacturXInvoiceWriter.RequireOfferAdvanceSnapshot(snapshot, True)
        Dim table = RenverelReport5DataSource.Create(snapshot, data)
        ' Only date, position and text are set on this row. The other columns keep their column
        ' defaults, so it prints as a text line.
        Dim paymentRow = table.NewRow()
        paymentRow("Datum") = snapshot.IssueDate
        paymentRow("PosNR") = 1
        ' All data rows must share one offer number, which must be positive and fit into Long for
        ' the conversion below. Rows with offers 12 and 12 give {12} and pass. Offers 12 and 13,
        ' or no rows at all, throw.
        Dim offers = data.Rows.AsEnumerable().Select(
            Function(row) Convert.ToDecimal(row("ANR"))).Distinct().ToArray()
        If offers.Length <> 1 OrElse offers(0) <= 0 OrElse
           offers(0) > Long.MaxValue Then
            Throw New InvalidOperationException(
                "Angebotsbezug der Anzahlung ist nicht eindeutig.")
        End If
        paymentRow("Artikeltext1") =
            "Anzahlungsrechnung zu Angebot A" & offers(0).ToString(
                Globalization.CultureInfo.InvariantCulture) & "."
        ' Inserting at index 0 makes this row the first in table order, ahead of the rows from
        ' RenverelReport5DataSource.
        table.Rows.InsertAt(paymentRow, 0)
        Return New Report5(snapshot.DeepCopy(), table, Convert.ToInt64(offers(0)), True)
    End Function

    ''' <summary>
    ''' Builds an unnumbered advance preview. Rows come from an "R0" copy, and the report uses the
    ''' fixed offer number that the unnumbered constructor texts also print.
    ''' </summary>
    Friend Shared Function CreateOfferAdvanceTest(
            ByVal snapshot As InvoiceSnapshot, ByVal data As RenverelInvoiceData) As Report5
        FacturXInvoiceWriter.RequireOfferAdvanceSnapshot(snapshot, False)
        Dim displaySnapshot = snapshot.DeepCopy()
        displaySnapshot.Number = "R0"
        Dim table = RenverelReport5DataSource.Create(displaySnapshot, data)
        Return New Report5(snapshot.DeepCopy(), table, 26000969L, False)
    End Function

    ''' <summary>
    ''' Shared constructor for advance-style reports, which the final-invoice and advance-offer
    ''' factories also reuse before overwriting its texts. The offer number is used only for the
    ''' positivity check here.
    ''' </summary>
    Private Sub New(
            ByVal snapshot As InvoiceSnapshot, ByVal table As DataTable,
            ByVal advanceOfferNumber As Long,
            Optional ByVal numbered As Boolean = False)
        If advanceOfferNumber <= 0 Then
            Throw New InvalidOperationException("Angebotsbezug fehlt.")
        End If
        ' Must run first: it calls InitializeComponent, which creates the boxes assigned below,
        ' and it binds the table.
        InitializeSnapshotReport(snapshot, table)
        ' Overrides the name set in InitializeSnapshotReport. Numbered example:
        ' "Anzahlungsrechnung_R9_vom_" plus the issue date.
        Name = If(numbered,
            "Anzahlungsrechnung_" & snapshot.Number & "_vom_" &
                snapshot.IssueDate.ToString(
                    "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture),
            "TEST_Anzahlung_A26000969")
        TextBox29.Value =
            If(numbered, "Anzahlungsrechnung Nr.", "Anzahlungsrechnung (TEST)")
        ' Unnumbered layout is set first. The numbered branch narrows the caption to 4 cm and
        ' moves the number to 5.7 cm right after it.
        TextBox29.Size = New SizeU(Unit.Cm(6), Unit.Cm(0.6))
        TextBox2.Location = New PointU(Unit.Cm(8), Unit.Cm(8.3))
        TextBox2.Size = New SizeU(Unit.Cm(11), Unit.Cm(0.6))
        If numbered Then
            TextBox29.Size = New SizeU(Unit.Cm(4), Unit.Cm(0.6))
            TextBox2.Location = New PointU(Unit.Cm(5.7), Unit.Cm(8.3))
            TextBox2.Size = New SizeU(Unit.Cm(13.3), Unit.Cm(0.6))
            TextBox2.Style.Padding.Left = Unit.Cm(0)
        End If
        TextBox2.Value =
            If(numbered, snapshot.Number, "zu Angebot A26000969")
        ' Numbered reports keep whatever closing text InitializeSnapshotReport left in TextBox12.
        If Not numbered Then
            TextBox12.Value =
                "TEST - keine Rechnungsnummer vergeben; nicht buchen, bezahlen " &
                "oder versenden."
        End If
        ' Only a numbered report whose notes lack the installation sentence gets the generic
        ' advance text. All other cases, including every unnumbered one, print the fixed
        ' installation line.
        TextBox50.Value =
            If(numbered AndAlso
               Not snapshot.Notes.Contains(
                   "Noch nicht erbrachte Leistung; voraussichtliche " &
                   "Serverinstallation im Dezember 2026."),
               "Anzahlung auf eine noch nicht erbrachte Leistung.",
               "Voraussichtliche Serverinstallation: Dezember 2026.")
        TextBox9.Value =
            If(numbered, snapshot.PaymentTerms, "TEST - noch keine Zahlungsaufforderung.")
    End Sub

    ''' <summary>
    ''' Public entry for the purely invented advance test. The preparation must pass the approval
    ''' check before anything is built.
    ''' </summary>
    Public Shared Function CreateAdvanceTest(
            ByVal preparation As AdvanceInvoicePreparation) As Report5
        AdvanceInvoiceXmlTest.RequireApproved(preparation)
        Return New Report5(preparation)
    End Function

    ''' <summary>
    ''' Builds both snapshot and table from the preparation and a sample snapshot. It produces one
    ''' priced line plus three text rows, and fixed test texts throughout the header and footer.
    ''' </summary>
    Private Sub New(ByVal preparation As AdvanceInvoicePreparation)
        ' Number, dates and lines of the sample are overwritten, so only the seller, buyer and
        ' bank data of the sample reach the page.
        Dim snapshot = InvoiceSnapshot.CreateSample()
        snapshot.Number = preparation.Number
        snapshot.IssueDate = preparation.IssueDate
        snapshot.ServiceDate = Nothing
        snapshot.BillingPeriodStart = Nothing
        snapshot.BillingPeriodEnd = Nothing
        ' Exactly one line remains: quantity 1 at the net amount and the preparation's tax rate.
        snapshot.Lines.Clear()
        snapshot.Lines.Add(New InvoiceLine() With {
            .Name = "Anzahlung auf geplante Servereinrichtung (TEST)",
            .Quantity = 1D,
            .UnitPrice = preparation.Net,
            .TaxRate = preparation.TaxRate})
        ' The columns match the fields the report binds: Artikeltext1, Anzahl and Einzelpreis in
        ' the detail row, and Nettobetrag via InitializeSnapshotReport.
        Dim table As New DataTable()
        table.Columns.Add("Datum", GetType(Date))
        table.Columns.Add("PosNR", GetType(Integer))
        table.Columns.Add("Artikeltext1", GetType(String))
        For Each column In {"Anzahl", "Einzelpreis", "Nettobetrag", "MWST"}
            table.Columns.Add(column, GetType(Decimal))
        Next
        ' DBNull amounts leave quantity, price and total empty, so rows 1 to 3 print as text only.
        table.Rows.Add(preparation.IssueDate, 1,
            "Auftragsbezug: " & preparation.OrderReference,
            DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value)
        table.Rows.Add(preparation.IssueDate, 2,
            "Anzahlung auf eine noch nicht erbrachte Leistung. " &
            "Leistungstermin noch nicht festgelegt.",
            DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value)
        table.Rows.Add(preparation.IssueDate, 3,
            "Vorgesehener Leistungsort: Anschrift des Testkunden.",
            DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value)
        ' Position 100 follows the text rows. The name and description are joined by a newline,
        ' which the multiline description box prints on two lines.
        table.Rows.Add(preparation.IssueDate, 100,
            snapshot.Lines(0).Name & Environment.NewLine & preparation.Description,
            1D, preparation.Net, preparation.Net, preparation.TaxRate)
        ' Runs only after the snapshot and table are complete, because it reads the number, totals
        ' and buyer from the snapshot.
        InitializeSnapshotReport(snapshot, table)
        Name = "TEST_Anzahlungsrechnung_" & preparation.Number
        TextBox29.Value = "Anzahlungsrechnung Nr."
        TextBox29.Size = New SizeU(Unit.Cm(5.2), Unit.Cm(0.6))
        TextBox2.Location = New PointU(Unit.Cm(7.0), Unit.Cm(8.3))
        TextBox2.Size = New SizeU(Unit.Cm(12.0), Unit.Cm(0.6))
        TextBox16.Value = "TESTKUNDE"
        TextBox11.Value = snapshot.Seller.Name & ", " & snapshot.Seller.Street & ", " &
            snapshot.Seller.PostalCode & " " & snapshot.Seller.City
        ' Single throws unless the sample has exactly one bank account.
        Dim bank = snapshot.BankAccounts.Single()
        TextBox3.Value = String.Join(Environment.NewLine,
            snapshot.Seller.Name,
            snapshot.Seller.Street,
            snapshot.Seller.PostalCode & " " & snapshot.Seller.City,
            snapshot.Seller.Phone,
            snapshot.Seller.Email,
            "Steuernummer: " & snapshot.SellerTaxId,
            "",
            "TEST-Bankverbindung",
            bank.AccountName,
            "IBAN: " & bank.Iban,
            "BIC: " & bank.Bic)
        TextBox12.Value =
            "FREI ERFUNDENER TESTFALL - nicht buchen, bezahlen " &
            "oder versenden."
        TextBox13.Value = "Anzahlung angefordert; noch kein Zahlungseingang."
        TextBox50.Value = "Leistungstermin noch nicht festgelegt."
        TextBox9.Value =
            "TEST - nicht bezahlen. Rechnerisches Zahlungsziel: 28.11.2026."
        TextBox10.Value = "Ausschliesslich Testdaten; kein echter Kundenbeleg."
        ' The images are hidden rather than cleared, so HasLetterhead still returns True for this
        ' report.
        PictureBox1.Visible = False
        PictureBox2.Visible = False
        PictureBox3.Visible = False
        PictureBox4.Visible = False
    End Sub

    ''' <summary>
    ''' Default snapshot path. Lines with any rate other than 19 are rejected, matching the
    ''' designer's fixed "+ 19% MwSt." label. OrElse keeps Lines from being read when snapshot is
    ''' Nothing.
    ''' </summary>
    Public Sub New(
            ByVal snapshot As InvoiceSnapshot,
            ByVal data As RenverelInvoiceData)
        If snapshot Is Nothing OrElse
           snapshot.Lines.Any(Function(line) line.TaxRate <> 19D) Then
            Throw New InvalidOperationException(
                "Dieser Report5-Test unterstuetzt zunaechst Rechnungen mit 19 Prozent.")
        End If
        Dim table = RenverelReport5DataSource.Create(snapshot, data)
        InitializeSnapshotReport(snapshot, table)
    End Sub

    ''' <summary>
    ''' Common setup for every snapshot-based report: creates the designer items, binds the given
    ''' table, and fills number, customer, dates, address and totals from the snapshot. Correction
    ''' snapshots also get correction captions and formats.
    ''' </summary>
    Private Sub InitializeSnapshotReport(
            ByVal snapshot As InvoiceSnapshot, ByVal table As DataTable)
        InitializeComponent()
        ' Replaces the designer SQL source, so detail rows come only from the passed table.
        Dim objectSource As New Telerik.Reporting.ObjectDataSource()
        objectSource.DataSource = table
        DataSource = objectSource
        Culture = Globalization.CultureInfo.GetCultureInfo("de-DE")
        ' Uses today's date, not the issue date. Most factories overwrite this name afterwards;
        ' the public constructor keeps it.
        Name = "Rechnung_RENVEREL_" & snapshot.Number & " vom " & DateTime.Today.ToString(
                "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        TextBox2.Value = snapshot.Number
        TextBox16.Value = snapshot.Buyer.Id
        ' Replaces the designer binding to the Datum field with the fixed issue date text.
        TextBox1.Value = snapshot.IssueDate.ToString("dd.MM.yyyy", Culture)
        ' A full billing period wins over a service date. With neither, the footer keeps the
        ' designer's default sentence.
        If snapshot.BillingPeriodStart IsNot Nothing AndAlso
           snapshot.BillingPeriodEnd IsNot Nothing Then
            TextBox50.Value =
                "Leistungszeitraum: " & snapshot.BillingPeriodStart.Value.ToString(
                    "dd.MM.yyyy", Culture) & " bis " & snapshot.BillingPeriodEnd.Value.ToString(
                    "dd.MM.yyyy", Culture)
        ElseIf snapshot.ServiceDate IsNot Nothing Then
            TextBox50.Value =
                "Leistungs-/Lieferdatum: " & snapshot.ServiceDate.Value.ToString(
                    "dd.MM.yyyy", Culture)
        End If
        ' Blank parts are skipped. A buyer without an additional address line therefore gets three
        ' lines: name, street, and postal code with city.
        TextBox14.Value = String.Join(Environment.NewLine, {
        snapshot.Buyer.Name, snapshot.Buyer.AdditionalAddress,
        snapshot.Buyer.Street, snapshot.Buyer.PostalCode & " " & snapshot.Buyer.City
    }.Where(Function(part) Not String.IsNullOrWhiteSpace(part)))
        ' Totals come from the snapshot, not from summing the table rows.
        subTotalTextBox.Value = snapshot.Net.ToString("C2", Culture)
        TextBox7.Value = snapshot.Tax.ToString("C2", Culture)
        totalTextBox.Value = snapshot.Gross.ToString("C2", Culture)
        ' Shows the stored net per row instead of the designer expression quantity × price. Text
        ' rows with null amounts stay empty, and each row matches the snapshot's net.
        lineTotalTextBox.Value = "=Fields.[Nettobetrag]"
        ' Correction tests print unit prices as preformatted strings, so prices with more than two
        ' decimals stay visible. 12.5 is unchanged by rounding and prints as "12,50 €"; 1.2345
        ' differs from its rounding and prints as "1,2345 €".
        If snapshot.IsGeneralPartialCorrectionTest OrElse
           snapshot.IsGeneralFullCorrectionTest Then
            ' The column is added to the table already bound to the report, so the new field is
            ' available to the expression below.
            table.Columns.Add("EinzelpreisAnzeige", GetType(String))
            For Each row As DataRow In table.Rows
                If row.IsNull("Einzelpreis") Then
                    row("EinzelpreisAnzeige") = ""
                    Continue For
                End If
                Dim unitPrice = Convert.ToDecimal(
                    row("Einzelpreis"), Globalization.CultureInfo.InvariantCulture)
                row("EinzelpreisAnzeige") = unitPrice.ToString(
                    If(Decimal.Round(unitPrice, 2) = unitPrice, "C2", "C4"), Culture)
            Next
            ' The "{0}" format keeps the finished string as it is. PdfEuroScope then wraps it with
            ' Format("{0}", …), which also leaves it unchanged.
            unitPriceTextBox.Value = "=Fields.[EinzelpreisAnzeige]"
            unitPriceTextBox.Format = "{0}"
        End If
        ' Any one of these four checks switches the report to correction captions and closing
        ' texts.
        If RenverelCorrectionTestCase.MatchesCorrection(snapshot) OrElse
           RenverelNumberedPartialCorrectionTest.MatchesSnapshot(snapshot) OrElse
           snapshot.IsGeneralPartialCorrectionTest OrElse
           snapshot.IsGeneralFullCorrectionTest Then
            TextBox29.Value = "Korrekturrechnung Nr."
            TextBox29.Size = New SizeU(Unit.Cm(4.6), Unit.Cm(0.6))
            TextBox2.Location = New PointU(Unit.Cm(6.4), Unit.Cm(8.3))
            TextBox2.Size = New SizeU(Unit.Cm(11.5), Unit.Cm(0.6))
            TextBox12.Value = "Wir danken für Ihren Auftrag!"
            TextBox9.Value = "Keine erneute Zahlungsaufforderung."
            ' Up to four decimals with trailing zeros dropped: 1.5 prints "1,5" and 2 prints "2".
            qtyTextBox.Format = "{0:0.####}"
        End If
    End Sub

    ''' <summary>
    ''' Builds the fixed partial-correction test: it creates the correction for one source position
    ''' and verifies the result against expected values. It checks that the original rows agree with
    ''' the snapshot, then assembles a table holding a note, the original header texts and the
    ''' single credit line.
    ''' </summary>
    Public Shared Function CreatePartialCorrectionTest(
            ByVal original As InvoiceSnapshot,
            ByVal originalData As RenverelInvoiceData,
            ByVal correctionDate As Date) As Report5
        Dim originalTable = RenverelReport5DataSource.Create(original, originalData)
        Dim correction = InvoicePartialCorrectionPreparation.Create(
            original,
            {New PartialCorrectionSelection() _
                    With {.SourcePosition = 40000, .CreditNetAmount = 60D}},
            "TEST-TEIL-R26090828",
            correctionDate)
        ' Single throws unless the preparation produced exactly one line.
        Dim line = correction.Lines.Single()
        If line.SourcePosition <> 40000 OrElse line.Quantity <> 1D OrElse
           line.UnitPrice <> -60D OrElse line.UnitCode <> "C62" OrElse
           correction.Gross <> -71.4D Then
            Throw New InvalidOperationException(
                "Nur der bestaetigte Teilkorrektur-PDF-Test ist erlaubt.")
        End If
        ' Every explanatory row of the original data must appear in the snapshot notes. Every
        ' priced row's text must equal the snapshot line name at the same position.
        For Each row As DataRow In originalData.Rows.Rows
            Dim action = RenverelInvoiceRules.Classify(row)
            Dim body = RenverelInvoiceRules.Body(row)
            If action = "explanatory_text" AndAlso body <> "" AndAlso
               Not original.Notes.Contains(body) Then
                Throw New InvalidOperationException(
                    "PDF-Erlaeuterung fehlt im XML-Snapshot.")
            End If
            If action = "priced_line" Then
                Dim sourcePosition = Convert.ToInt32(
                    row("PosNR"), Globalization.CultureInfo.InvariantCulture)
                ' Single also throws when no snapshot line, or more than one, has this position.
                If original.Lines.Single(Function(item)
                                               Return item.SourcePosition = sourcePosition
                                           End Function).Name <> body Then
                    Throw New InvalidOperationException(
                        "Originaler Positionstext weicht vom Snapshot ab.")
                End If
            End If
        Next
        ' Clone copies the columns only, so the new table starts empty.
        Dim table = originalTable.Clone()
        ' Takes the PosNR of the first row in table order. A first PosNR of 10 gives 5, 1 gives 0,
        ' and 0 gives -1.
        Dim number = Convert.ToInt32(
            originalTable.Rows(0)("PosNR"), Globalization.CultureInfo.InvariantCulture)
        Dim explanationNumber = If(number > 1, number \ 2, number - 1)
        table.Rows.Add(
            correction.IssueDate, explanationNumber, correction.Notes(0),
            DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value)
        ' The smallest source position among the original lines, used as the boundary for the text
        ' rows copied below.
        Dim firstCorrectionPosition = original.Lines.Min(
            Function(item) item.SourcePosition)
        ' Sorted by PosNR. Only text rows (null Anzahl) before the first priced position are
        ' carried over, each dated with the correction date.
        For Each row As DataRow In originalTable.Select("", "PosNR ASC")
            If row.IsNull("Anzahl") AndAlso
               Convert.ToInt32(row("PosNR"), Globalization.CultureInfo.InvariantCulture) _
                   < firstCorrectionPosition Then
                table.Rows.Add(
                    correction.IssueDate, row("PosNR"), row("Artikeltext1"),
                    DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value)
            End If
        Next
        ' The line text gets the original line's description appended when one exists, matching
        ' the two-line layout of the other paths.
        Dim lineText = line.Name
        Dim sourceDescription = original.Lines.Single(
            Function(item) item.SourcePosition = 40000).Description
        If Not String.IsNullOrWhiteSpace(sourceDescription) Then
            lineText &= Environment.NewLine & sourceDescription
        End If
        ' The credit line is added last, after the note and the header texts.
        table.Rows.Add(
            correction.IssueDate, line.SourcePosition, lineText,
            line.Quantity, line.UnitPrice, line.Net, line.TaxRate)
        Dim result As New Report5(correction, table, True)
        Return result
    End Function

    ''' <summary>
    ''' Constructor for correction reports. The Boolean third parameter selects this overload over
    ''' the one taking an offer number, and False is rejected.
    ''' </summary>
    Private Sub New(
            ByVal snapshot As InvoiceSnapshot,
            ByVal table As DataTable, ByVal cancellationTest As Boolean)
        If Not cancellationTest Then
            Throw New InvalidOperationException(
                "Debug-Korrekturtest erforderlich.")
        End If
        ' InitializeSnapshotReport may already have applied correction captions. The test texts
        ' below then replace its closing and payment lines.
        InitializeSnapshotReport(snapshot, table)
        Name = "TEST_Korrekturrechnung_" & snapshot.Number
        TextBox29.Value = "Korrekturrechnung Nr."
        TextBox29.Size = New SizeU(Unit.Cm(4.6), Unit.Cm(0.6))
        TextBox2.Location = New PointU(Unit.Cm(6.4), Unit.Cm(8.3))
        TextBox2.Size = New SizeU(Unit.Cm(11.5), Unit.Cm(0.6))
        TextBox12.Value = "TEST - nicht buchen oder versenden."
        TextBox9.Value = "TEST - keine Zahlungsaufforderung."
        qtyTextBox.Format = "{0:0.####}"
    End Sub

    ''' <summary>
    ''' Accepts only one fully specified full-correction snapshot. Its number, original reference,
    ''' line count, totals and the sign of every line are all checked. Each line needs a positive
    ''' quantity, a negative unit price and 19 percent tax.
    ''' </summary>
    Public Shared Function CreateFullCancellationTest(
            ByVal snapshot As InvoiceSnapshot) As Report5
        If snapshot Is Nothing OrElse snapshot.Number <> "TEST-STORNO-R26110873" OrElse
           snapshot.OriginalInvoiceNumber <> "R26110873" OrElse
           snapshot.OriginalInvoiceDate Is Nothing OrElse
           snapshot.OriginalInvoiceDate.Value <> New Date(2026, 11, 1) OrElse
           snapshot.Lines.Count <> 5 OrElse snapshot.Net <> -549.58D OrElse
           snapshot.Tax <> -104.42D OrElse snapshot.Gross <> -654D OrElse
           snapshot.Lines.Any(Function(line)
                                  Return Not (line.Quantity > 0D AndAlso line.UnitPrice < 0D) OrElse
                                      line.TaxRate <> 19D
                              End Function) Then
            Throw New InvalidOperationException(
                "Nur der gepruefte Vollkorrektur-Test zu R26110873 ist freigegeben.")
        End If
        Dim displaySnapshot = snapshot.DeepCopy()
        Dim table As New DataTable()
        table.Columns.Add("Datum", GetType(Date))
        table.Columns.Add("PosNR", GetType(Integer))
        table.Columns.Add("Artikeltext1", GetType(String))
        For Each column In {"Anzahl", "Einzelpreis", "Nettobetrag", "MWST"}
            table.Columns.Add(column, GetType(Decimal))
        Next
        ' Row 1 is a fixed heading, row 2 the first note if there is one, and the lines follow at
        ' positions 100, 200, …; five lines use 100 to 500.
        table.Rows.Add(displaySnapshot.IssueDate, 1,
            "TEST - Vollstaendige Korrektur zu R26110873 vom 01.11.2026.",
            DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value)
        If displaySnapshot.Notes.Count > 0 Then
            table.Rows.Add(displaySnapshot.IssueDate, 2,
                displaySnapshot.Notes(0), DBNull.Value, DBNull.Value,
                DBNull.Value, DBNull.Value)
        End If
        Dim position = 100
        For Each line In displaySnapshot.Lines
            Dim lineText = line.Name
            If Not String.IsNullOrWhiteSpace(line.Description) Then
                lineText &= Environment.NewLine & line.Description
            End If
            table.Rows.Add(displaySnapshot.IssueDate, position, lineText,
                line.Quantity, line.UnitPrice, line.Net, line.TaxRate)
            position += 100
        Next
        ' The same copy feeds both the header data and the rows.
        Dim result As New Report5(displaySnapshot, table, True)
        Return result
    End Function

    ''' <summary>
    ''' Temporarily swaps every money box for an HtmlTextBox that draws the euro sign in a separate
    ''' font span, and returns the scope that undoes the swap. The caller must dispose it after
    ''' rendering so the report gets its original boxes back.
    ''' </summary>
    Public Function BeginPdfEuroFallback() As IDisposable
        Dim scope As New PdfEuroScope()
        Try
            For Each textBox In {unitPriceTextBox, lineTotalTextBox, subTotalTextBox,
                    TextBox7, totalTextBox}
                scope.Replace(textBox)
            Next
            ' Includes the rows that AddFinalTotalRow created for final invoices.
            For Each textBox In additionalPdfMoneyFields
                scope.Replace(textBox)
            Next
            Return scope
        Catch
            scope.Dispose()
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Records each replaced box with its parent and index, so Dispose can put the report back as
    ''' it was.
    ''' </summary>
    Private NotInheritable Class PdfEuroScope
        Implements IDisposable

        Private NotInheritable Class Change
            Public Original As TextBox
            Public Replacement As HtmlTextBox
            Public Parent As ReportItemBase
            Public Index As Integer
        End Class

        Private ReadOnly changes As New List(Of Change)()

        ''' <summary>
        ''' Copies layout, padding and borders from the original onto an HTML box of the same name.
        ''' The font is always set to CachetBookHESA without bold, even for boxes designed with
        ''' CachetMediumHESA.
        ''' </summary>
        Public Sub Replace(ByVal original As TextBox)
            If original.Parent Is Nothing Then
                Throw New InvalidOperationException(
                    "Report5-Geldfeld ist nicht in der Vorlage enthalten.")
            End If
            Dim replacement As New HtmlTextBox() _
                With {.Name = original.Name}
            replacement.Location = original.Location
            replacement.Size = original.Size
            replacement.CanGrow = original.CanGrow
            replacement.CanShrink = original.CanShrink
            replacement.Style.Font.Name = "CachetBookHESA"
            replacement.Style.Font.Size = original.Style.Font.Size
            replacement.Style.Font.Bold = False
            replacement.Style.Color = original.Style.Color
            replacement.Style.TextAlign = original.Style.TextAlign
            replacement.Style.VerticalAlign = original.Style.VerticalAlign
            replacement.Style.Padding.Left = original.Style.Padding.Left
            replacement.Style.Padding.Right = original.Style.Padding.Right
            replacement.Style.Padding.Top = original.Style.Padding.Top
            replacement.Style.Padding.Bottom = original.Style.Padding.Bottom
            replacement.Style.BorderStyle.Default = original.Style.BorderStyle.Default
            replacement.Style.BorderStyle.Top = original.Style.BorderStyle.Top
            replacement.Style.BorderStyle.Bottom = original.Style.BorderStyle.Bottom
            replacement.Style.BorderStyle.Left = original.Style.BorderStyle.Left
            replacement.Style.BorderStyle.Right = original.Style.BorderStyle.Right
            replacement.Style.BorderWidth.Default = original.Style.BorderWidth.Default
            replacement.Style.BorderWidth.Top = original.Style.BorderWidth.Top
            replacement.Style.BorderWidth.Bottom = original.Style.BorderWidth.Bottom
            replacement.Style.BorderWidth.Left = original.Style.BorderWidth.Left
            replacement.Style.BorderWidth.Right = original.Style.BorderWidth.Right
            replacement.Style.BorderColor.Default = original.Style.BorderColor.Default
            replacement.Style.BorderColor.Top = original.Style.BorderColor.Top
            replacement.Style.BorderColor.Bottom = original.Style.BorderColor.Bottom
            replacement.Style.BorderColor.Left = original.Style.BorderColor.Left
            replacement.Style.BorderColor.Right = original.Style.BorderColor.Right
            Dim euro = ChrW(&H20AC).ToString()
            ' The euro span is one point smaller than the box font, with a minimum of 1: a 10 pt
            ' box gives "9".
            Dim htmlSize = Math.Max(1, original.Style.Font.Size.Value - 1) _
                .ToString("0.###", Globalization.CultureInfo.InvariantCulture)
            Dim html = "<span style='font-family: Arial; " &
                "font-size: " & htmlSize & "pt'>" & euro & "</span>"
            Dim textValue = If(original.Value Is Nothing, "",
                Convert.ToString(original.Value,
                Globalization.CultureInfo.InvariantCulture))
            ' A missing format falls back to two-decimal currency.
            Dim formatText = If(String.IsNullOrWhiteSpace(original.Format), "{0:C2}",
                original.Format)
            ' Expression values are wrapped so that null stays empty and the formatted result gets
            ' its euro sign replaced by the span. "=Fields.[Nettobetrag]" becomes
            ' IIf((Fields.[Nettobetrag]) Is Null, "", Replace(Format("{0:C2}",
            ' Fields.[Nettobetrag]), "€", span)).
            If textValue.StartsWith("=", StringComparison.Ordinal) Then
                Dim expression = textValue.Substring(1)
                replacement.Value =
                    "= IIf((" & expression & ") Is Null, """", " & _
                    "Replace(Format(""" & formatText & """, " & expression &
                    "), """ & euro & """, """ & html & """))"
            Else
                ' Literal text is escaped first and the span is inserted afterwards. Reversing the
                ' order would escape the span's own tags.
                replacement.Value =
                    System.Security.SecurityElement.Escape(textValue).Replace(euro, html)
            End If
            Dim entry As New Change()
            entry.Original = original
            entry.Replacement = replacement
            entry.Parent = original.Parent
            ' The index is taken before removal. The replacement is appended at the end of Items,
            ' so the index is only used when restoring.
            entry.Index = original.Parent.Items.IndexOf(original)
            changes.Add(entry)
            entry.Parent.Items.Remove(original)
            entry.Parent.Items.Add(replacement)
        End Sub

        ''' <summary>
        ''' Undoes the swaps in reverse order, so the Items collection matches the state in which
        ''' each Index was recorded. Clearing the list makes a second Dispose do nothing.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            For position = changes.Count - 1 To 0 Step -1
                Dim entry = changes(position)
                entry.Parent.Items.Remove(entry.Replacement)
                ' Reinserts the original only if it is not already back in the collection, which
                ' avoids adding it twice.
                If Not entry.Parent.Items.Contains(entry.Original) Then
                    entry.Parent.Items.Insert(entry.Index, entry.Original)
                End If
                entry.Replacement.Dispose()
            Next
            changes.Clear()
        End Sub
    End Class

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Report5))
        Dim Group1 As Telerik.Reporting.Group = New Telerik.Reporting.Group()
        Dim StyleRule1 As StyleRule = New StyleRule()
        Dim StyleRule2 As StyleRule = New StyleRule()
        Me.groupFooterSection = New Telerik.Reporting.GroupFooterSection()
        Me.subTotalPanel = New Telerik.Reporting.Panel()
        Me.subTotalLabelTextBox = New Telerik.Reporting.TextBox()
        Me.subTotalTextBox = New Telerik.Reporting.TextBox()
        Me.totalPanel = New Telerik.Reporting.Panel()
        Me.totalLabelTextBox = New Telerik.Reporting.TextBox()
        Me.totalTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox12 = New Telerik.Reporting.TextBox()
        Me.TextBox8 = New Telerik.Reporting.TextBox()
        Me.TextBox7 = New Telerik.Reporting.TextBox()
        Me.groupHeaderSection = New Telerik.Reporting.GroupHeaderSection()
        Me.itemsHeaderPanel = New Telerik.Reporting.Panel()
        Me.descriptionHeaderTextBox = New Telerik.Reporting.TextBox()
        Me.unitPriceHeaderTextBox = New Telerik.Reporting.TextBox()
        Me.lineTotalHeaderTextBox = New Telerik.Reporting.TextBox()
        Me.qtyHeaderTextBox = New Telerik.Reporting.TextBox()
        Me.dataSource1 = New Telerik.Reporting.SqlDataSource()
        Me.pageHeaderSection = New Telerik.Reporting.PageHeaderSection()
        Me.TextBox29 = New Telerik.Reporting.TextBox()
        Me.TextBox11 = New Telerik.Reporting.TextBox()
        Me.TextBox14 = New Telerik.Reporting.TextBox()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.TextBox2 = New Telerik.Reporting.TextBox()
        Me.PictureBox1 = New Telerik.Reporting.PictureBox()
        Me.TextBox3 = New Telerik.Reporting.TextBox()
        Me.TextBox5 = New Telerik.Reporting.TextBox()
        Me.TextBox6 = New Telerik.Reporting.TextBox()
        Me.TextBox17 = New Telerik.Reporting.TextBox()
        Me.TextBox16 = New Telerik.Reporting.TextBox()
        Me.detailSection1 = New Telerik.Reporting.DetailSection()
        Me.itemDescriptionTextBox = New Telerik.Reporting.TextBox()
        Me.unitPriceTextBox = New Telerik.Reporting.TextBox()
        Me.lineTotalTextBox = New Telerik.Reporting.TextBox()
        Me.qtyTextBox = New Telerik.Reporting.TextBox()
        Me.pageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.TextBox4 = New Telerik.Reporting.TextBox()
        Me.TextBox13 = New Telerik.Reporting.TextBox()
        Me.TextBox50 = New Telerik.Reporting.TextBox()
        Me.TextBox9 = New Telerik.Reporting.TextBox()
        Me.TextBox10 = New Telerik.Reporting.TextBox()
        Me.PictureBox2 = New Telerik.Reporting.PictureBox()
        Me.PictureBox3 = New Telerik.Reporting.PictureBox()
        Me.PictureBox4 = New Telerik.Reporting.PictureBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'groupFooterSection
        '
        Me.groupFooterSection.Height = Unit.Cm(3.501R)
        Me.groupFooterSection.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.subTotalPanel, Me.totalPanel, Me.TextBox8, Me.TextBox7})
        Me.groupFooterSection.Name = "groupFooterSection"
        Me.groupFooterSection.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.groupFooterSection.Style.BorderStyle.Default = BorderType.Solid
        Me.groupFooterSection.Style.BorderWidth.Default = Unit.Point(0R)
        Me.groupFooterSection.Style.Padding.Left = Unit.Cm(1.7R)
        Me.groupFooterSection.Style.Padding.Right = Unit.Cm(1.0R)
        '
        'subTotalPanel
        '
        Me.subTotalPanel.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.subTotalLabelTextBox, Me.subTotalTextBox})
        Me.subTotalPanel.Location = New PointU(Unit.Cm(0R), Unit.Cm(0R))
        Me.subTotalPanel.Name = "subTotalPanel"
        Me.subTotalPanel.Size = New SizeU(Unit.Cm(18.1R), Unit.Cm(0.7R))
        Me.subTotalPanel.Style.BorderColor.Default = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.subTotalPanel.Style.BorderStyle.Bottom = BorderType.None
        Me.subTotalPanel.Style.BorderStyle.Right = BorderType.None
        Me.subTotalPanel.Style.BorderStyle.Top = BorderType.Solid
        Me.subTotalPanel.Style.BorderWidth.Default = Unit.Point(0R)
        Me.subTotalPanel.Style.BorderWidth.Top = Unit.Point(0.5R)
        Me.subTotalPanel.Style.Font.Name = "CachetBook"
        '
        'subTotalLabelTextBox
        '
        Me.subTotalLabelTextBox.Location = New PointU(Unit.Cm(12.423R), Unit.Cm(0R))
        Me.subTotalLabelTextBox.Name = "subTotalLabelTextBox"
        Me.subTotalLabelTextBox.Size = New SizeU(Unit.Cm(3.077R), Unit.Cm(0.7R))
        Me.subTotalLabelTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.subTotalLabelTextBox.Style.BorderWidth.Default = Unit.Point(0R)
        Me.subTotalLabelTextBox.Style.Color = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.subTotalLabelTextBox.Style.Font.Bold = False
        Me.subTotalLabelTextBox.Style.Font.Name = "CachetMediumHESA"
        Me.subTotalLabelTextBox.Style.Font.Size = Unit.Point(10.0R)
        Me.subTotalLabelTextBox.Style.Padding.Right = Unit.Cm(0.3R)
        Me.subTotalLabelTextBox.Style.TextAlign = HorizontalAlign.Right
        Me.subTotalLabelTextBox.Style.VerticalAlign = VerticalAlign.Middle
        Me.subTotalLabelTextBox.Value = "Zw.-Summe"
        '
        'subTotalTextBox
        '
        Me.subTotalTextBox.Format = "{0:C2}"
        Me.subTotalTextBox.Location = New PointU(Unit.Cm(15.5R), Unit.Cm(0R))
        Me.subTotalTextBox.Name = "subTotalTextBox"
        Me.subTotalTextBox.Size = New SizeU(Unit.Cm(2.599R), Unit.Cm(0.7R))
        Me.subTotalTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.subTotalTextBox.Style.BorderStyle.Left = BorderType.Solid
        Me.subTotalTextBox.Style.BorderWidth.Default = Unit.Point(0R)
        Me.subTotalTextBox.Style.Color = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.subTotalTextBox.Style.Font.Bold = False
        Me.subTotalTextBox.Style.Font.Name = "CachetMediumHESA"
        Me.subTotalTextBox.Style.Font.Size = Unit.Point(10.0R)
        Me.subTotalTextBox.Style.LineColor = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.subTotalTextBox.Style.Padding.Left = Unit.Cm(0.3R)
        Me.subTotalTextBox.Style.TextAlign = HorizontalAlign.Right
        Me.subTotalTextBox.Style.VerticalAlign = VerticalAlign.Middle
        Me.subTotalTextBox.Value = ""
        '
        'totalPanel
        '
        Me.totalPanel.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.totalLabelTextBox, Me.totalTextBox, Me.TextBox12})
        Me.totalPanel.Location = New PointU(Unit.Cm(0R), Unit.Cm(1.401R))
        Me.totalPanel.Name = "totalPanel"
        Me.totalPanel.Size = New SizeU(Unit.Cm(18.121R), Unit.Cm(2.0R))
        Me.totalPanel.Style.BackgroundColor = System.Drawing.Color.Transparent
        Me.totalPanel.Style.BorderStyle.Default = BorderType.Solid
        Me.totalPanel.Style.BorderWidth.Default = Unit.Point(0R)
        '
        'totalLabelTextBox
        '
        Me.totalLabelTextBox.Location = New PointU(Unit.Cm(11.9R), Unit.Cm(0R))
        Me.totalLabelTextBox.Name = "totalLabelTextBox"
        Me.totalLabelTextBox.Size = New SizeU(Unit.Cm(3.6R), Unit.Cm(0.7R))
        Me.totalLabelTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.totalLabelTextBox.Style.Color = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.totalLabelTextBox.Style.Font.Bold = False
        Me.totalLabelTextBox.Style.Font.Name = "CachetMediumHESA"
        Me.totalLabelTextBox.Style.Font.Size = Unit.Point(10.0R)
        Me.totalLabelTextBox.Style.Padding.Right = Unit.Cm(0.3R)
        Me.totalLabelTextBox.Style.TextAlign = HorizontalAlign.Right
        Me.totalLabelTextBox.Style.VerticalAlign = VerticalAlign.Middle
        Me.totalLabelTextBox.Value = "Rechnungsbetrag"
        '
        'totalTextBox
        '
        Me.totalTextBox.Format = "{0:C2}"
        Me.totalTextBox.Location = New PointU(Unit.Cm(15.5R), Unit.Cm(0R))
        Me.totalTextBox.Name = "totalTextBox"
        Me.totalTextBox.Size = New SizeU(Unit.Cm(2.621R), Unit.Cm(0.7R))
        Me.totalTextBox.Style.BorderColor.Default = System.Drawing.Color.Transparent
        Me.totalTextBox.Style.BorderStyle.Left = BorderType.Solid
        Me.totalTextBox.Style.Color = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.totalTextBox.Style.Font.Bold = False
        Me.totalTextBox.Style.Font.Name = "CachetMediumHESA"
        Me.totalTextBox.Style.Font.Size = Unit.Point(10.0R)
        Me.totalTextBox.Style.LineColor = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.totalTextBox.Style.Padding.Left = Unit.Cm(0.3R)
        Me.totalTextBox.Style.TextAlign = HorizontalAlign.Right
        Me.totalTextBox.Style.VerticalAlign = VerticalAlign.Middle
        Me.totalTextBox.Value = ""
        '
        'TextBox12
        '
        Me.TextBox12.Location = New PointU(Unit.Cm(0R), Unit.Cm(1.4R))
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New SizeU(Unit.Cm(8.3R), Unit.Cm(0.6R))
        Me.TextBox12.Style.Font.Name = "CachetBookHESA"
        Me.TextBox12.Style.Font.Size = Unit.Point(10.0R)
        Me.TextBox12.Style.Padding.Left = Unit.Cm(0.1R)
        Me.TextBox12.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox12.Value = "Wir danken für Ihren Auftrag!"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New PointU(Unit.Cm(12.1R), Unit.Cm(0.701R))
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New SizeU(Unit.Cm(3.4R), Unit.Cm(0.7R))
        Me.TextBox8.Style.BorderColor.Default = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.TextBox8.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox8.Style.BorderWidth.Bottom = Unit.Point(0.5R)
        Me.TextBox8.Style.BorderWidth.Default = Unit.Point(0R)
        Me.TextBox8.Style.Font.Bold = False
        Me.TextBox8.Style.Font.Name = "CachetBookHESA"
        Me.TextBox8.Style.Font.Size = Unit.Point(10.0R)
        Me.TextBox8.Style.LineWidth = Unit.Point(0.5R)
        Me.TextBox8.Style.Padding.Right = Unit.Cm(0.3R)
        Me.TextBox8.Style.TextAlign = HorizontalAlign.Right
        Me.TextBox8.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox8.Value = "+ 19% MwSt. "
        '
        'TextBox7
        '
        Me.TextBox7.Format = "{0:C2}"
        Me.TextBox7.Location = New PointU(Unit.Cm(15.5R), Unit.Cm(0.701R))
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New SizeU(Unit.Cm(2.621R), Unit.Cm(0.7R))
        Me.TextBox7.Style.BorderColor.Default = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.TextBox7.Style.BorderColor.Left = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.TextBox7.Style.BorderColor.Right = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.TextBox7.Style.BorderColor.Top = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.TextBox7.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox7.Style.BorderStyle.Left = BorderType.None
        Me.TextBox7.Style.BorderWidth.Bottom = Unit.Point(0.5R)
        Me.TextBox7.Style.BorderWidth.Default = Unit.Point(0R)
        Me.TextBox7.Style.Font.Bold = False
        Me.TextBox7.Style.Font.Name = "CachetBookHESA"
        Me.TextBox7.Style.Font.Size = Unit.Point(10.0R)
        Me.TextBox7.Style.LineWidth = Unit.Point(0.5R)
        Me.TextBox7.Style.Padding.Left = Unit.Cm(0.3R)
        Me.TextBox7.Style.TextAlign = HorizontalAlign.Right
        Me.TextBox7.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox7.Value = ""
        '
        'groupHeaderSection
        '
        Me.groupHeaderSection.Height = Unit.Cm(0.801R)
        Me.groupHeaderSection.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.itemsHeaderPanel})
        Me.groupHeaderSection.Name = "groupHeaderSection"
        Me.groupHeaderSection.PrintOnEveryPage = True
        Me.groupHeaderSection.Style.BorderWidth.Default = Unit.Point(0R)
        Me.groupHeaderSection.Style.Padding.Top = Unit.Cm(0R)
        '
        'itemsHeaderPanel
        '
        Me.itemsHeaderPanel.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.descriptionHeaderTextBox, Me.unitPriceHeaderTextBox, Me.lineTotalHeaderTextBox, Me.qtyHeaderTextBox})
        Me.itemsHeaderPanel.Location = New PointU(Unit.Cm(1.7R), Unit.Cm(0R))
        Me.itemsHeaderPanel.Name = "itemsHeaderPanel"
        Me.itemsHeaderPanel.Size = New SizeU(Unit.Cm(18.121R), Unit.Cm(0.701R))
        Me.itemsHeaderPanel.Style.BackgroundColor = System.Drawing.Color.Transparent
        Me.itemsHeaderPanel.Style.BorderColor.Bottom = System.Drawing.Color.Black
        Me.itemsHeaderPanel.Style.BorderColor.Default = System.Drawing.Color.Transparent
        Me.itemsHeaderPanel.Style.BorderStyle.Default = BorderType.Solid
        Me.itemsHeaderPanel.Style.BorderWidth.Bottom = Unit.Point(0.5R)
        Me.itemsHeaderPanel.Style.Color = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.itemsHeaderPanel.Style.Font.Name = "CachetBook"
        Me.itemsHeaderPanel.Style.Font.Underline = False
        Me.itemsHeaderPanel.Style.LineColor = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.itemsHeaderPanel.Style.LineWidth = Unit.Point(0.5R)
        '
        'descriptionHeaderTextBox
        '
        Me.descriptionHeaderTextBox.Location = New PointU(Unit.Cm(1.699R), Unit.Cm(0.012R))
        Me.descriptionHeaderTextBox.Name = "descriptionHeaderTextBox"
        Me.descriptionHeaderTextBox.Size = New SizeU(Unit.Cm(10.701R), Unit.Cm(0.6R))
        Me.descriptionHeaderTextBox.Style.BorderColor.Default = System.Drawing.Color.Transparent
        Me.descriptionHeaderTextBox.Style.BorderStyle.Left = BorderType.Solid
        Me.descriptionHeaderTextBox.Style.BorderWidth.Default = Unit.Point(0R)
        Me.descriptionHeaderTextBox.Style.Color = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.descriptionHeaderTextBox.Style.Font.Bold = False
        Me.descriptionHeaderTextBox.Style.Font.Name = "CachetMediumHESA"
        Me.descriptionHeaderTextBox.Style.Font.Size = Unit.Point(10.0R)
        Me.descriptionHeaderTextBox.Style.Padding.Left = Unit.Cm(0.3R)
        Me.descriptionHeaderTextBox.Style.VerticalAlign = VerticalAlign.Middle
        Me.descriptionHeaderTextBox.Value = "Beschreibung"
        '
        'unitPriceHeaderTextBox
        '
        Me.unitPriceHeaderTextBox.Location = New PointU(Unit.Cm(12.9R), Unit.Cm(0R))
        Me.unitPriceHeaderTextBox.Name = "unitPriceHeaderTextBox"
        Me.unitPriceHeaderTextBox.Size = New SizeU(Unit.Cm(2.32R), Unit.Cm(0.6R))
        Me.unitPriceHeaderTextBox.Style.BorderColor.Default = System.Drawing.Color.Transparent
        Me.unitPriceHeaderTextBox.Style.BorderStyle.Left = BorderType.Solid
        Me.unitPriceHeaderTextBox.Style.BorderWidth.Default = Unit.Point(0R)
        Me.unitPriceHeaderTextBox.Style.Color = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.unitPriceHeaderTextBox.Style.Font.Bold = False
        Me.unitPriceHeaderTextBox.Style.Font.Name = "CachetMediumHESA"
        Me.unitPriceHeaderTextBox.Style.Font.Size = Unit.Point(10.0R)
        Me.unitPriceHeaderTextBox.Style.Padding.Left = Unit.Cm(0.3R)
        Me.unitPriceHeaderTextBox.Style.TextAlign = HorizontalAlign.Right
        Me.unitPriceHeaderTextBox.Style.VerticalAlign = VerticalAlign.Middle
        Me.unitPriceHeaderTextBox.Value = "Einzelpreis"
        '
        'lineTotalHeaderTextBox
        '
        Me.lineTotalHeaderTextBox.Location = New PointU(Unit.Cm(15.5R), Unit.Cm(0R))
        Me.lineTotalHeaderTextBox.Name = "lineTotalHeaderTextBox"
        Me.lineTotalHeaderTextBox.Size = New SizeU(Unit.Cm(2.621R), Unit.Cm(0.6R))
        Me.lineTotalHeaderTextBox.Style.BorderColor.Default = System.Drawing.Color.Transparent
        Me.lineTotalHeaderTextBox.Style.BorderStyle.Left = BorderType.Solid
        Me.lineTotalHeaderTextBox.Style.BorderWidth.Default = Unit.Point(0R)
        Me.lineTotalHeaderTextBox.Style.Color = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.lineTotalHeaderTextBox.Style.Font.Bold = False
        Me.lineTotalHeaderTextBox.Style.Font.Name = "CachetMediumHESA"
        Me.lineTotalHeaderTextBox.Style.Font.Size = Unit.Point(10.0R)
        Me.lineTotalHeaderTextBox.Style.LineColor = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.lineTotalHeaderTextBox.Style.Padding.Left = Unit.Cm(0.3R)
        Me.lineTotalHeaderTextBox.Style.TextAlign = HorizontalAlign.Right
        Me.lineTotalHeaderTextBox.Style.VerticalAlign = VerticalAlign.Middle
        Me.lineTotalHeaderTextBox.Value = "Gesamt"
        '
        'qtyHeaderTextBox
        '
        Me.qtyHeaderTextBox.Location = New PointU(Unit.Cm(0R), Unit.Cm(0.024R))
        Me.qtyHeaderTextBox.Name = "qtyHeaderTextBox"
        Me.qtyHeaderTextBox.Size = New SizeU(Unit.Cm(1.699R), Unit.Cm(0.6R))
        Me.qtyHeaderTextBox.Style.BorderColor.Default = System.Drawing.Color.Transparent
        Me.qtyHeaderTextBox.Style.BorderStyle.Left = BorderType.Solid
        Me.qtyHeaderTextBox.Style.BorderWidth.Default = Unit.Point(0R)
        Me.qtyHeaderTextBox.Style.Color = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.qtyHeaderTextBox.Style.Font.Bold = False
        Me.qtyHeaderTextBox.Style.Font.Name = "CachetMediumHESA"
        Me.qtyHeaderTextBox.Style.Font.Size = Unit.Point(10.0R)
        Me.qtyHeaderTextBox.Style.Padding.Left = Unit.Cm(0.1R)
        Me.qtyHeaderTextBox.Style.VerticalAlign = VerticalAlign.Middle
        Me.qtyHeaderTextBox.Value = "Anzahl"
        '
        'dataSource1
        '
        Me.dataSource1.ConnectionString = "PeldaTec.My.MySettings.PELDATECConnectionString2"
        Me.dataSource1.Name = "dataSource1"
        '
        'pageHeaderSection
        '
        Me.pageHeaderSection.Height = Unit.Inch(4.094R)
        Me.pageHeaderSection.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox29, Me.TextBox11, Me.TextBox14, Me.TextBox1, Me.TextBox2, Me.PictureBox1, Me.TextBox3, Me.TextBox5, Me.TextBox6, Me.TextBox17, Me.TextBox16})
        Me.pageHeaderSection.Name = "pageHeaderSection"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New PointU(Unit.Cm(1.7R), Unit.Cm(8.3R))
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New SizeU(Unit.Cm(2.5R), Unit.Cm(0.6R))
        Me.TextBox29.Style.Color = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.TextBox29.Style.Font.Bold = False
        Me.TextBox29.Style.Font.Italic = False
        Me.TextBox29.Style.Font.Name = "CachetMediumHESA"
        Me.TextBox29.Style.Font.Size = Unit.Point(10.0R)
        Me.TextBox29.Style.LineColor = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.TextBox29.Style.TextAlign = HorizontalAlign.Left
        Me.TextBox29.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox29.StyleName = "PageInfo"
        Me.TextBox29.Value = "Rechnung Nr."
        '
        'TextBox11
        '
        Me.TextBox11.Location = New PointU(Unit.Cm(1.7R), Unit.Cm(3.3R))
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New SizeU(Unit.Cm(7.3R), Unit.Cm(0.78R))
        Me.TextBox11.Style.BorderStyle.Default = BorderType.Solid
        Me.TextBox11.Style.BorderStyle.Left = BorderType.None
        Me.TextBox11.Style.BorderStyle.Right = BorderType.None
        Me.TextBox11.Style.BorderStyle.Top = BorderType.None
        Me.TextBox11.Style.BorderWidth.Default = Unit.Point(0.5R)
        Me.TextBox11.Style.Color = System.Drawing.Color.FromArgb(28, 28, 28)
        Me.TextBox11.Style.Font.Bold = False
        Me.TextBox11.Style.Font.Italic = False
        Me.TextBox11.Style.Font.Name = "CachetBookHESA"
        Me.TextBox11.Style.Font.Size = Unit.Point(8.0R)
        Me.TextBox11.Style.LineWidth = Unit.Point(1.0R)
        Me.TextBox11.Style.TextAlign = HorizontalAlign.Left
        Me.TextBox11.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox11.StyleName = "PageInfo"
        Me.TextBox11.Value = "Muster GbR, " & vbCrLf & "Musterweg 1, 12345 Musterstadt" & vbCrLf
        '
        'TextBox14
        '
        Me.TextBox14.Location = New PointU(Unit.Cm(1.7R), Unit.Cm(4.4R))
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New SizeU(Unit.Cm(8.3R), Unit.Cm(3.2R))
        Me.TextBox14.Style.Font.Italic = False
        Me.TextBox14.Style.Font.Name = "CachetBookHESA"
        Me.TextBox14.Style.Font.Size = Unit.Point(10.0R)
        Me.TextBox14.Style.TextAlign = HorizontalAlign.Left
        Me.TextBox14.StyleName = "PageInfo"
        Me.TextBox14.Value = ""
        '
        'TextBox1
        '
        Me.TextBox1.Format = "{0:d}"
        Me.TextBox1.Location = New PointU(Unit.Cm(13.92R), Unit.Cm(8.9R))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New SizeU(Unit.Cm(3.28R), Unit.Cm(0.4R))
        Me.TextBox1.Style.Font.Name = "CachetBookHESA"
        Me.TextBox1.Style.Font.Size = Unit.Point(10.0R)
        Me.TextBox1.Style.Padding.Left = Unit.Cm(0.2R)
        Me.TextBox1.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox1.Value = "=Fields.[Datum]"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New PointU(Unit.Cm(4.2R), Unit.Cm(8.3R))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New SizeU(Unit.Cm(5.8R), Unit.Cm(0.6R))
        Me.TextBox2.Style.Color = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.TextBox2.Style.Font.Bold = False
        Me.TextBox2.Style.Font.Name = "CachetMediumHESA"
        Me.TextBox2.Style.Font.Size = Unit.Point(10.0R)
        Me.TextBox2.Style.LineColor = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.TextBox2.Style.Padding.Left = Unit.Cm(0.2R)
        Me.TextBox2.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox2.Value = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New PointU(Unit.Cm(6.3R), Unit.Cm(0.2R))
        Me.PictureBox1.MimeType = ""
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New SizeU(Unit.Cm(13.498R), Unit.Cm(2.3R))
        Me.PictureBox1.Sizing = ImageSizeMode.ScaleProportional
        Me.PictureBox1.Style.BackgroundImage.MimeType = ""
        Me.PictureBox1.Style.BackgroundImage.Repeat = BackgroundRepeat.Repeat
        Me.PictureBox1.Value = resources.GetObject("PictureBox1.Value")
        '
        'TextBox3
        '
        Me.TextBox3.Location = New PointU(Unit.Cm(14.1R), Unit.Cm(2.5R))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New SizeU(Unit.Cm(5.6R), Unit.Cm(6.4R))
        Me.TextBox3.Style.Font.Bold = False
        Me.TextBox3.Style.Font.Italic = False
        Me.TextBox3.Style.Font.Name = "CachetBookHESA"
        Me.TextBox3.Style.Font.Size = Unit.Point(8.0R)
        Me.TextBox3.Style.TextAlign = HorizontalAlign.Left
        Me.TextBox3.StyleName = "PageInfo"
        Me.TextBox3.Value = resources.GetString("TextBox3.Value")
        '
        'TextBox5
        '
        Me.TextBox5.Location = New PointU(Unit.Cm(1.6R), Unit.Cm(9.6R))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New SizeU(Unit.Cm(8.4R), Unit.Cm(0.7R))
        Me.TextBox5.Style.Font.Name = "CachetBookHESA"
        Me.TextBox5.Style.Font.Size = Unit.Point(10.0R)
        Me.TextBox5.Style.Padding.Left = Unit.Cm(0.2R)
        Me.TextBox5.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox5.Value = "Wir berechnen für"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New PointU(Unit.Cm(0.2R), Unit.Cm(8.3R))
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New SizeU(Unit.Cm(0.3R), Unit.Cm(0.7R))
        Me.TextBox6.Style.BorderColor.Default = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.TextBox6.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox6.Style.BorderWidth.Bottom = Unit.Point(0.5R)
        Me.TextBox6.Style.Color = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.TextBox6.Style.Font.Bold = False
        Me.TextBox6.Style.Font.Italic = False
        Me.TextBox6.Style.Font.Name = "CachetMediumHESA"
        Me.TextBox6.Style.Font.Size = Unit.Point(11.0R)
        Me.TextBox6.Style.LineColor = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.TextBox6.Style.TextAlign = HorizontalAlign.Left
        Me.TextBox6.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox6.StyleName = "PageInfo"
        Me.TextBox6.Value = "  "
        '
        'TextBox17
        '
        Me.TextBox17.Location = New PointU(Unit.Cm(1.7R), Unit.Cm(8.9R))
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New SizeU(Unit.Cm(2.5R), Unit.Cm(0.4R))
        Me.TextBox17.Style.Color = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.TextBox17.Style.Font.Bold = False
        Me.TextBox17.Style.Font.Italic = False
        Me.TextBox17.Style.Font.Name = "CachetBookHESA"
        Me.TextBox17.Style.Font.Size = Unit.Point(10.0R)
        Me.TextBox17.Style.LineColor = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.TextBox17.Style.TextAlign = HorizontalAlign.Left
        Me.TextBox17.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox17.StyleName = "PageInfo"
        Me.TextBox17.Value = "Kundennummer"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New PointU(Unit.Cm(4.2R), Unit.Cm(8.9R))
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New SizeU(Unit.Cm(5.8R), Unit.Cm(0.4R))
        Me.TextBox16.Style.Color = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.TextBox16.Style.Font.Bold = False
        Me.TextBox16.Style.Font.Name = "CachetBookHESA"
        Me.TextBox16.Style.Font.Size = Unit.Point(10.0R)
        Me.TextBox16.Style.LineColor = System.Drawing.Color.FromArgb(31, 31, 31)
        Me.TextBox16.Style.Padding.Left = Unit.Cm(0.2R)
        Me.TextBox16.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox16.Value = ""
        '
        'detailSection1
        '
        Me.detailSection1.Height = Unit.Inch(0.236R)
        Me.detailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.itemDescriptionTextBox, Me.unitPriceTextBox, Me.lineTotalTextBox, Me.qtyTextBox})
        Me.detailSection1.Name = "detailSection1"
        Me.detailSection1.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.detailSection1.Style.BorderStyle.Default = BorderType.Solid
        Me.detailSection1.Style.BorderStyle.Top = BorderType.None
        Me.detailSection1.Style.BorderWidth.Default = Unit.Point(0R)
        Me.detailSection1.Style.Font.Name = "CachetBook"
        Me.detailSection1.Style.Font.Size = Unit.Point(11.0R)
        Me.detailSection1.Style.Padding.Left = Unit.Cm(1.7R)
        Me.detailSection1.Style.Padding.Right = Unit.Cm(1.0R)
        '
        'itemDescriptionTextBox
        '
        Me.itemDescriptionTextBox.Location = New PointU(Unit.Cm(1.699R), Unit.Cm(0.012R))
        Me.itemDescriptionTextBox.Multiline = True
        Me.itemDescriptionTextBox.Name = "itemDescriptionTextBox"
        Me.itemDescriptionTextBox.Size = New SizeU(Unit.Cm(10.701R), Unit.Cm(0.588R))
        Me.itemDescriptionTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.itemDescriptionTextBox.Style.BorderStyle.Left = BorderType.Solid
        Me.itemDescriptionTextBox.Style.BorderWidth.Default = Unit.Point(0R)
        Me.itemDescriptionTextBox.Style.Font.Name = "CachetBookHESA"
        Me.itemDescriptionTextBox.Style.Font.Size = Unit.Point(10.0R)
        Me.itemDescriptionTextBox.Style.Padding.Left = Unit.Cm(0.3R)
        Me.itemDescriptionTextBox.Style.VerticalAlign = VerticalAlign.Middle
        Me.itemDescriptionTextBox.Value = "=Fields.[Artikeltext1]"
        '
        'unitPriceTextBox
        '
        Me.unitPriceTextBox.Format = "{0:C2}"
        Me.unitPriceTextBox.Location = New PointU(Unit.Cm(12.6R), Unit.Cm(0R))
        Me.unitPriceTextBox.Name = "unitPriceTextBox"
        Me.unitPriceTextBox.Size = New SizeU(Unit.Cm(2.62R), Unit.Cm(0.6R))
        Me.unitPriceTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.unitPriceTextBox.Style.BorderStyle.Left = BorderType.Solid
        Me.unitPriceTextBox.Style.BorderWidth.Default = Unit.Point(0R)
        Me.unitPriceTextBox.Style.Font.Name = "CachetBookHESA"
        Me.unitPriceTextBox.Style.Font.Size = Unit.Point(10.0R)
        Me.unitPriceTextBox.Style.Padding.Left = Unit.Cm(0.3R)
        Me.unitPriceTextBox.Style.TextAlign = HorizontalAlign.Right
        Me.unitPriceTextBox.Style.VerticalAlign = VerticalAlign.Middle
        Me.unitPriceTextBox.Value = "=Fields.[Einzelpreis]"
        '
        'lineTotalTextBox
        '
        Me.lineTotalTextBox.Format = "{0:C2}"
        Me.lineTotalTextBox.Location = New PointU(Unit.Cm(15.5R), Unit.Cm(0R))
        Me.lineTotalTextBox.Name = "lineTotalTextBox"
        Me.lineTotalTextBox.Size = New SizeU(Unit.Cm(2.62R), Unit.Cm(0.6R))
        Me.lineTotalTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.lineTotalTextBox.Style.BorderStyle.Left = BorderType.Solid
        Me.lineTotalTextBox.Style.BorderWidth.Default = Unit.Point(0R)
        Me.lineTotalTextBox.Style.Font.Name = "CachetBookHESA"
        Me.lineTotalTextBox.Style.Font.Size = Unit.Point(10.0R)
        Me.lineTotalTextBox.Style.Padding.Left = Unit.Cm(0.3R)
        Me.lineTotalTextBox.Style.TextAlign = HorizontalAlign.Right
        Me.lineTotalTextBox.Style.VerticalAlign = VerticalAlign.Middle
        Me.lineTotalTextBox.Value = "=(Fields.[Anzahl] * Fields.[Einzelpreis])"
        '
        'qtyTextBox
        '
        Me.qtyTextBox.Location = New PointU(Unit.Cm(0R), Unit.Cm(0.012R))
        Me.qtyTextBox.Name = "qtyTextBox"
        Me.qtyTextBox.Size = New SizeU(Unit.Cm(1.699R), Unit.Cm(0.588R))
        Me.qtyTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.qtyTextBox.Style.BorderStyle.Left = BorderType.Solid
        Me.qtyTextBox.Style.BorderWidth.Default = Unit.Point(0R)
        Me.qtyTextBox.Style.Font.Name = "CachetBookHESA"
        Me.qtyTextBox.Style.Font.Size = Unit.Point(10.0R)
        Me.qtyTextBox.Style.Padding.Left = Unit.Cm(0.3R)
        Me.qtyTextBox.Style.Padding.Right = Unit.Cm(0.3R)
        Me.qtyTextBox.Style.TextAlign = HorizontalAlign.Right
        Me.qtyTextBox.Style.VerticalAlign = VerticalAlign.Middle
        Me.qtyTextBox.Value = "=Fields.[Anzahl]"
        '
        'pageFooterSection1
        '
        Me.pageFooterSection1.Height = Unit.Inch(1.22R)
        Me.pageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox4, Me.TextBox13, Me.TextBox50, Me.TextBox9, Me.TextBox10, Me.PictureBox2, Me.PictureBox3, Me.PictureBox4})
        Me.pageFooterSection1.Name = "pageFooterSection1"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New PointU(Unit.Cm(15.998R), Unit.Cm(0.2R))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New SizeU(Unit.Cm(3.8R), Unit.Cm(0.6R))
        Me.TextBox4.Style.Font.Name = "CachetBookHESA"
        Me.TextBox4.Style.Font.Size = Unit.Point(10.0R)
        Me.TextBox4.Style.Padding.Left = Unit.Cm(0.2R)
        Me.TextBox4.Style.TextAlign = HorizontalAlign.Right
        Me.TextBox4.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox4.Value = "Seite {[PageNumber]} von {[PageCount]}"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New PointU(Unit.Cm(1.7R), Unit.Cm(0R))
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New SizeU(Unit.Cm(11.7R), Unit.Cm(0.4R))
        Me.TextBox13.Style.Color = System.Drawing.Color.Black
        Me.TextBox13.Style.Font.Italic = False
        Me.TextBox13.Style.Font.Name = "CachetBookHESA"
        Me.TextBox13.Style.Font.Size = Unit.Point(8.0R)
        Me.TextBox13.Style.TextAlign = HorizontalAlign.Left
        Me.TextBox13.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox13.StyleName = "PageInfo"
        Me.TextBox13.Value = "Es gelten unsere Allgemeinen Geschäftsbedingungen."
        '
        'TextBox50
        '
        Me.TextBox50.Location = New PointU(Unit.Cm(1.7R), Unit.Cm(0.4R))
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New SizeU(Unit.Cm(13.4R), Unit.Cm(0.4R))
        Me.TextBox50.Style.Color = System.Drawing.Color.Black
        Me.TextBox50.Style.Font.Italic = False
        Me.TextBox50.Style.Font.Name = "CachetBookHESA"
        Me.TextBox50.Style.Font.Size = Unit.Point(8.0R)
        Me.TextBox50.Style.TextAlign = HorizontalAlign.Left
        Me.TextBox50.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox50.StyleName = "PageInfo"
        Me.TextBox50.Value = "Das Leistungs-/Lieferdatum entspricht dem Rechnungsdatum, sofern nichts anderes vermerkt ist."
        '
        'TextBox9
        '
        Me.TextBox9.Location = New PointU(Unit.Cm(1.7R), Unit.Cm(0.8R))
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New SizeU(Unit.Cm(11.0R), Unit.Cm(0.4R))
        Me.TextBox9.Style.Color = System.Drawing.Color.Black
        Me.TextBox9.Style.Font.Italic = False
        Me.TextBox9.Style.Font.Name = "CachetBookHESA"
        Me.TextBox9.Style.Font.Size = Unit.Point(8.0R)
        Me.TextBox9.Style.TextAlign = HorizontalAlign.Left
        Me.TextBox9.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox9.StyleName = "PageInfo"
        Me.TextBox9.Value = "Zahlungsbedingungen: 8 Tage netto"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New PointU(Unit.Cm(1.7R), Unit.Cm(1.3R))
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New SizeU(Unit.Cm(11.0R), Unit.Cm(0.6R))
        Me.TextBox10.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.TextBox10.Style.Font.Bold = False
        Me.TextBox10.Style.Font.Italic = False
        Me.TextBox10.Style.Font.Name = "CachetBookHESA"
        Me.TextBox10.Style.Font.Size = Unit.Point(8.0R)
        Me.TextBox10.Style.Padding.Right = Unit.Cm(0.3R)
        Me.TextBox10.Style.TextAlign = HorizontalAlign.Left
        Me.TextBox10.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox10.Value = "Information zum Datenschutz finden Sie unter: software.example/datenschutz"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New PointU(Unit.Cm(0R), Unit.Cm(2.2R))
        Me.PictureBox2.MimeType = ""
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New SizeU(Unit.Cm(21.0R), Unit.Cm(0.9R))
        Me.PictureBox2.Sizing = ImageSizeMode.AutoSize
        Me.PictureBox2.Style.BackgroundImage.MimeType = ""
        Me.PictureBox2.Style.BackgroundImage.Repeat = BackgroundRepeat.Repeat
        Me.PictureBox2.Value = resources.GetObject("PictureBox2.Value")
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New PointU(Unit.Cm(16.92R), Unit.Cm(0.8R))
        Me.PictureBox3.MimeType = ""
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New SizeU(Unit.Cm(3.38R), Unit.Cm(1.4R))
        Me.PictureBox3.Sizing = ImageSizeMode.ScaleProportional
        Me.PictureBox3.Style.BackgroundImage.MimeType = ""
        Me.PictureBox3.Style.BackgroundImage.Repeat = BackgroundRepeat.Repeat
        Me.PictureBox3.Value = resources.GetObject("PictureBox3.Value")
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New PointU(Unit.Cm(13.5R), Unit.Cm(1.17R))
        Me.PictureBox4.MimeType = ""
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New SizeU(Unit.Cm(3.303R), Unit.Cm(0.801R))
        Me.PictureBox4.Sizing = ImageSizeMode.ScaleProportional
        Me.PictureBox4.Style.BackgroundImage.MimeType = ""
        Me.PictureBox4.Style.BackgroundImage.Repeat = BackgroundRepeat.Repeat
        Me.PictureBox4.Value = resources.GetObject("PictureBox4.Value")
        '
        'Report5
        '
        Me.Culture = New System.Globalization.CultureInfo("de-DE")
        Me.DataSource = Me.dataSource1
        Group1.GroupFooter = Me.groupFooterSection
        Group1.GroupHeader = Me.groupHeaderSection
        Group1.Name = "group"
        Me.Groups.AddRange(New Telerik.Reporting.Group() {Group1})
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.groupHeaderSection, Me.groupFooterSection, Me.pageHeaderSection, Me.detailSection1, Me.pageFooterSection1})
        Me.Name = "Report5"
        Me.PageSettings.ContinuousPaper = False
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins = New MarginsU(Unit.Cm(0R), Unit.Cm(0R), Unit.Cm(0R), Unit.Cm(0R))
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Style.Font.Bold = False
        Me.Style.Font.Name = "CachetMediumHESA"
        StyleRule1.Selectors.AddRange(New ISelector() {New TypeSelector(GetType(Telerik.Reporting.TextItemBase)), New TypeSelector(GetType(Telerik.Reporting.HtmlTextBox))})
        StyleRule1.Style.Padding.Left = Unit.Point(2.0R)
        StyleRule1.Style.Padding.Right = Unit.Point(2.0R)
        StyleRule2.Selectors.AddRange(New ISelector() {New TypeSelector(GetType(Telerik.Reporting.TextItemBase)), New TypeSelector(GetType(Telerik.Reporting.HtmlTextBox))})
        StyleRule2.Style.Padding.Left = Unit.Point(2.0R)
        StyleRule2.Style.Padding.Right = Unit.Point(2.0R)
        Me.StyleSheet.AddRange(New StyleRule() {StyleRule1, StyleRule2})
        Me.UnitOfMeasure = UnitType.Cm
        Me.Width = Unit.Cm(21.0R)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    ''' <summary>
    ''' Database-driven path based on the shared MainForm1 state. It may assign a new invoice or
    ''' offer number, reads the address, sets the SQL query and computes the totals itself.
    ''' blattschrei selects offer mode.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Dim myMySqlDataAdapter As New MySqlDataAdapter
        Dim DSSummen As New DataSet
        Dim TZeiten As New DataTable
        Dim Tsaldo As New DataTable
        Dim MySqlBuilder As New MySqlCommandBuilder
        ' Either blank-paper flag removes the header and footer images.
        If MainForm1.RPrint_Blanko = True Or MainForm1.LPrint_Blanko = True Then
            PictureBox1.Value = Nothing
            PictureBox2.Value = Nothing
        End If
        Dim blattschrei As Boolean

        ' Offer mode is used for either offer flag. All other calls print an invoice.
        If MainForm1.LPrint_Blanko = True Or MainForm1.LPrint = True Then
            blattschrei = True
        Else
            blattschrei = False
        End If
        'hier die Reviosionsrechnungsnummer erzeugen
        If blattschrei = False Then
            ' RENRneu may create and store a new invoice number when the current one is "0". The
            ' result replaces MainForm1.AktReNr. The customer number is 10000 plus the contact id:
            ' contact 42 gives "10042".
            MainForm1.AktReNr = RENRneu(MainForm1.AktReNr, MainForm1.AktANr)
            TextBox2.Value = "R" & Trim(MainForm1.AktReNr)
            TextBox16.Value = Trim(10000 + CInt(MainForm1.KontaktNr))
        Else
            ' ANRneu may create and store a new offer number, which replaces MainForm1.AktANr.
            MainForm1.AktANr = ANRneu(MainForm1.AktReNr, MainForm1.AktANr)
            TextBox2.Value = "A" & Trim(MainForm1.AktANr)
            TextBox16.Value = Trim(10000 + CInt(MainForm1.KontaktNr))
        End If
        'Adresse  einlesen
        TextBox14.Value = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Vorname") & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Name")
        ' When first and last name are both blank, the company name and its addition are used on
        ' two lines.
        If Trim(TextBox14.Value) = "" Then
            TextBox14.Value = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma") & Chr(13) & Chr(10) & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma_Zusatz")
        End If
        ' Line feed ending the name block, so the street starts on a new line.
        TextBox14.Value = TextBox14.Value & Chr(10)
        Dim Adresse As String
        Dim Adresse2 As String
        Adresse = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Adresse_Zusatz")
        Adresse2 = oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", MainForm1.KontaktNr, "Adresse Zusatz2")
        ' With an address addition, street and addition are printed on two lines. An entry from
        ' Sonstigedaten is appended as a further line.
        If Adresse <> "" Then
            Adresse = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Adresse") & Chr(13) & Chr(10) & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Adresse_Zusatz")
        Else
            Adresse = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Adresse")
        End If
        If Adresse2 <> "" Then
            Adresse = Adresse & Chr(10) & Adresse2
        End If
        ' The address block ends with postal code and city, then the country.
        TextBox14.Value = TextBox14.Value & Trim(Adresse) & Chr(10)
        TextBox14.Value = TextBox14.Value & Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "PLZ")) & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Ort") & Chr(10)
        TextBox14.Value = TextBox14.Value & Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Land"))

        'Daten lesen
        Dim querystring As String
        ' Zero-priced rows come back with null quantity and price and zero amounts, so they print
        ' as text lines. Texts starting with "x " get the quantity prefixed, and rows with
        ' Artikel-Nr 9999999 are left out.
        If blattschrei = False Then
            querystring = "Select Rechnungen.RENR, Rechnungen.PosNR,  Case When Rechnungen.`Artikel-Nr` = '0' " & _
            "then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, Rechnungen.Datum," & _
            "Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2))" & _
            " when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2))" & _
            " when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  Rechnungen.Artikeltext end as Artikeltext1, " & _
            "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, " & _
            "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, " & _
            "Rechnungen.MWST," & _
             "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, " & _
             "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, " & _
            "Rechnungen.KontaktID,Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz," & _
           "Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Sonstigedaten.`Adresse Zusatz2` " & _
            "From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID INNER Join Sonstigedaten On Rechnungen.KontaktID = Sonstigedaten.KontaktID Where Rechnungen.RENR = '" & MainForm1.AktReNr & "' and Rechnungen.`Artikel-Nr` <> '9999999' Order By Rechnungen.PosNR"
        Else
            ' Same selection keyed by offer number. It also excludes rows whose ANR is '0'.
            querystring = "Select Rechnungen.ANR, Rechnungen.PosNR,  Case When Rechnungen.`Artikel-Nr` = '0' " & _
            "then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, " & _
            "Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2))" & _
            " when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2))" & _
            " when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  Rechnungen.Artikeltext end as Artikeltext1, " & _
            "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, " & _
            "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, " & _
             "Rechnungen.MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, " & _
             "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, " & _
             "Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz," & _
           "Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Sonstigedaten.`Adresse Zusatz2` " & _
            "From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID INNER Join Sonstigedaten On Rechnungen.KontaktID = Sonstigedaten.KontaktID Where Rechnungen.ANR = '" & MainForm1.AktANr & "' and Rechnungen.ANR <> '0' and Rechnungen.`Artikel-Nr` <> '9999999' Order By Rechnungen.PosNR"
        End If
        ' The report renders its rows from dataSource1 with this query. The totals below come from
        ' the separate TZeiten load.
        dataSource1.SelectCommand = querystring
        Dim Eintrag As String
        Eintrag = ""
        Dim connection As MySqlConnection = Nothing
        connection = New Devart.Data.MySql.MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        Try
            connection.Open()
            oDBClasses.Load_TabledataMySql(querystring, TZeiten, Nothing, Eintrag)
        Finally
            connection.Dispose()
        End Try

        Dim SummeNetto As Double
        Dim SummenMwSt As Double
        Dim SummenMwst7 As Double
        Dim Formatierung As System.Globalization.NumberFormatInfo
        SummenMwst7 = 0
        SummenMwSt = 0
        SummeNetto = 0
        ' Only priced rows count. Tax per rate is gross minus net: net 100 and gross 119 at rate
        ' 19 add 19 to SummenMwSt. Rows at other rates add net but no tax line.
        For i = 0 To TZeiten.Rows.Count - 1
            If Not IsDBNull(TZeiten.Rows(i)("Einzelpreis")) Then
                SummeNetto += TZeiten.Rows(i)("Nettobetrag")
                If TZeiten.Rows(i)("MWST").ToString = "7" Then
                    SummenMwst7 = SummenMwst7 + TZeiten.Rows(i)("Bruttobetrag") - TZeiten.Rows(i)("Nettobetrag")
                End If
                If TZeiten.Rows(i)("MWST").ToString = "19" Then
                    SummenMwSt = SummenMwSt + TZeiten.Rows(i)("Bruttobetrag") - TZeiten.Rows(i)("Nettobetrag")
                End If
            End If
        Next
        Formatierung = New System.Globalization.CultureInfo("de-DE").NumberFormat
        Formatierung.CurrencyDecimalSeparator = ","
        subTotalTextBox.Value = SummeNetto.ToString("C", Formatierung)
        TextBox7.Value = SummenMwSt.ToString("C", Formatierung)
        ' When 7 percent tax exists, label and amount boxes each get two lines, the 7 percent line
        ' first and the 19 percent line second.
        If SummenMwst7 <> 0 Then
            TextBox8.Value = "+ 7% MwSt. " & vbCrLf & "+ 19% MwSt. "
            TextBox7.Value = SummenMwst7.ToString("C", Formatierung) & vbCrLf & SummenMwSt.ToString("C", Formatierung)
        End If
        ' The grand total is the net sum plus both tax sums.
        totalTextBox.Value = (SummeNetto + SummenMwst7 + SummenMwSt).ToString("C", Formatierung)
        ' The flag hides the whole totals footer.
        If MainForm1.groupfooter = True Then
            Me.groupFooterSection.Visible = False
        End If
        ' Offer wording replaces the invoice captions and footer texts.
        If blattschrei = True Then
            TextBox5.Value = "Wir bieten an"
            TextBox29.Value = "Angebot Nr."
            TextBox50.Value = "Unser Angebot ist freibleibend. Irrtümer, Druckfehler und Preisänderungen vorbehalten. "
            totalLabelTextBox.Value = "Gesamtbetrag"
            TextBox12.Value = "Wir danken für Ihre Anfrage!"
        End If
    End Sub
    ''' <summary>
    ''' Returns the existing offer number unless it is "0". In that case, after a confirming answer,
    ''' it reads and increments the counter in Verwaltung row 1 and builds two-digit year + "00" + a
    ''' four-digit counter. It stores both the counter and the number on all rows of the invoice.
    ''' "N", an empty answer or any database error returns "0".
    ''' </summary>
    Private Function ANRneu(AktReNr As String, AktANr As String) As String
        Dim NewReNr As Integer
        Dim AktRNrJahr As String
        Dim sql As String
        Dim antwort As String
        Dim RNrCheck As DialogResult
        Dim myMySqlDataAdapter As New MySqlDataAdapter
        Dim DSSummen As New DataSet
        Dim TZeiten As New DataTable
        Dim TRechn As New DataTable
        Dim MySqlBuilder As New MySqlCommandBuilder
        Dim DB_Error As String
        Dim Eintrag As String
        ANRneu = AktANr

        If AktANr = "0" Then
            antwort = ""
            RNrCheck = JNInputBox.ShowDialog("Angebotsnummer erzeugen", "Soll aus der Rechnung ein Angebot gemacht werden?", "", antwort, True)
            Select Case antwort
                Case "N", ""
                    ANRneu = "0"
                    Exit Function
            End Select

            Eintrag = ""
            sql = "SELECT * from Verwaltung WHERE ID=1 "
            oDBClasses.Load_TabledataMySql(sql, TZeiten, Nothing, Eintrag)

            ' Counter 41 becomes 42, giving the year digits + "00" + "0042". Counters above 9999
            ' keep only their last four digits: 12345 gives "2345".
            NewReNr = Int(TZeiten.Rows(0)("ANR").ToString)
            NewReNr = NewReNr + 1
            AktRNrJahr = Trim(NewReNr)
            AktRNrJahr = Right(Year(Now), 2) & "00"
            If NewReNr <= 9 Then
                AktRNrJahr = AktRNrJahr & "000" & NewReNr
            End If
            If NewReNr > 9 And NewReNr <= 99 Then
                AktRNrJahr = AktRNrJahr & "00" & NewReNr
            End If
            If NewReNr > 99 And NewReNr <= 999 Then
                AktRNrJahr = AktRNrJahr & "0" & NewReNr
            End If
            If NewReNr > 999 Then
                AktRNrJahr = AktRNrJahr & Right(NewReNr, 4)
            End If
            ' The counter is written before the rows. A failure in the second update leaves the
            ' counter already advanced.
            sql = "UPDATE Verwaltung SET ANR=" & NewReNr & " WHERE ID=1 "
            DB_Error = oDBClasses.ExecSQLSQLMySql(sql)
            If DB_Error <> "" Then
                ANRneu = "0"
                MsgBox(DB_Error, MsgBoxStyle.OkOnly, "Information")
                Exit Function
            End If
            'Neue Angebotsnummer nun speichern
            sql = "UPDATE Rechnungen SET ANR=" & Trim(AktRNrJahr) & " WHERE RENR=" & Trim(AktReNr)
            DB_Error = oDBClasses.ExecSQLSQLMySql(sql)
            If DB_Error <> "" Then
                ANRneu = "0"
                MsgBox(DB_Error, MsgBoxStyle.OkOnly, "Information")
                Exit Function
            End If

            ANRneu = AktRNrJahr
        Else
            Exit Function

        End If


    End Function
    ''' <summary>
    ''' Same scheme for invoice numbers, using the RNR counter and two-digit year + two-digit month
    ''' + a four-digit counter. Only "N" aborts; an empty answer proceeds. All rows of the offer get
    ''' the new number and today's date.
    ''' </summary>
    Private Function RENRneu(AktReNr As String, AktANr As String) As String
        Dim NewReNr As Integer
        Dim AktRNrJahr As String
        Dim sql As String
        Dim antwort As String
        Dim ANrCheck As DialogResult
        Dim myMySqlDataAdapter As New MySqlDataAdapter
        Dim DSSummen As New DataSet
        Dim TZeiten As New DataTable
        Dim TRechn As New DataTable
        Dim MySqlBuilder As New MySqlCommandBuilder
        Dim DB_Error As String
        Dim Eintrag As String
        RENRneu = AktReNr

        If AktReNr = "0" Then
            antwort = ""
            ANrCheck = JNInputBox.ShowDialog("Rechnungsnummer erzeugen", "Soll aus dem Angebot eine Rechnung mit Datum '" & Left(Now, 10) & "' gemacht werden?", "", antwort, True)
            Eintrag = ""
            Select Case antwort
                Case "N"
                    RENRneu = "0"
                    Exit Function
            End Select
            sql = "SELECT * from Verwaltung WHERE ID=1 "
            oDBClasses.Load_TabledataMySql(sql, TZeiten, Nothing, Eintrag)

            NewReNr = Int(TZeiten.Rows(0)("RNR").ToString)
            NewReNr = NewReNr + 1
            AktRNrJahr = Trim(NewReNr)
            ' Months below 10 get a leading zero, so the prefix always has four digits. Month 3
            ' with counter 8 gives the year digits + "03" + "0008".
            If Month(Now) < 10 Then
                AktRNrJahr = Right(Year(Now), 2) & "0" & Month(Now)
            Else
                AktRNrJahr = Right(Year(Now), 2) & Month(Now)
            End If

            If NewReNr <= 9 Then
                AktRNrJahr = AktRNrJahr & "000" & NewReNr
            End If
            If NewReNr > 9 And NewReNr <= 99 Then
                AktRNrJahr = AktRNrJahr & "00" & NewReNr
            End If
            If NewReNr > 99 And NewReNr <= 999 Then
                AktRNrJahr = AktRNrJahr & "0" & NewReNr
            End If
            If NewReNr > 999 Then
                AktRNrJahr = AktRNrJahr & Right(NewReNr, 4)
            End If
            ' As with offers, the counter is stored first, so a failing row update still consumes
            ' a number.
            sql = "UPDATE Verwaltung SET RNR=" & NewReNr & " WHERE ID=1 "
            DB_Error = oDBClasses.ExecSQLSQLMySql(sql)
            If DB_Error <> "" Then
                RENRneu = "0"
                MsgBox(DB_Error, MsgBoxStyle.OkOnly, "Information")
                Exit Function
            End If
            'Neue Rechnungsnummer nun speichern
            sql = "UPDATE Rechnungen SET RENR=" & Trim(AktRNrJahr) & ", Datum='" & oDBClasses.Datum_english(Left(Now, 10)) & "' WHERE ANR=" & Trim(AktANr)
            DB_Error = oDBClasses.ExecSQLSQLMySql(sql)
            If DB_Error <> "" Then
                RENRneu = "0"
                MsgBox(DB_Error, MsgBoxStyle.OkOnly, "Information")
                Exit Function
            End If

            RENRneu = AktRNrJahr
        Else
            Exit Function

        End If


    End Function
End Class
