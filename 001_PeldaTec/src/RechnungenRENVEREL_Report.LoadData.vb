' Loads invoice or quote lines from a MySQL database into a Telerik report shown in the form's
' viewer, using Report5 when Lizname is RENVEREL and Report6 when it is BDPFAKT or PELDATEC. On
' load, GetData first settles the invoice or quote number held on MainForm1, then picks a query by
' Lizname and by which contact detail rows exist. The filled DataTable becomes the report's data
' source. RenderPdfDocument turns a report into PDF bytes: for Report5 it rechecks the paper and
' document choice, returns prepared preview documents in the preview modes, and otherwise renders,
' optionally through invoiceExport. The MainForm1 print flags and number fields are state shared
' by these methods, read and rewritten during load.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.ReportViewer.WinForms
Imports Devart.Data.MySql
Imports Telerik.WinControls

Imports Telerik.WinControls.Themes
Partial Public Class RechnungenRENVEREL_Report
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Shared database helper, used here for report sources, single-field lookups, table loads and
    ''' SQL updates.
    ''' </summary>
    Private oDBClasses As New DBClasses

    ''' <summary>
    ''' Returns PDF bytes for the given report. Report5 passes through the guard checks and the
    ''' preview or export branches; any other report reaches the final call and is rendered
    ''' directly.
    ''' </summary>
    Private Function RenderPdfDocument(report As Telerik.Reporting.Report) As Byte()
        ' Report5 is built with or without letterhead according to the Blanko flags. HasLetterhead
        ' must equal "neither Blanko flag set", otherwise the preview no longer matches the paper
        ' and output is refused. Not binds looser than =, so it negates the whole comparison.
        If ReferenceEquals(report, report5) AndAlso
           MainForm1.Lizname = "RENVEREL" AndAlso
           Not report5.HasLetterhead = (Not MainForm1.RPrint_Blanko AndAlso Not MainForm1.LPrint_Blanko) Then
            Throw New InvalidOperationException("Die Papierart wurde geändert. Bitte die Vorschau erneut öffnen.")
        End If

        ' This runs before the prepared-document branches below, so the requirement also holds
        ' when a prepared preview would be returned.
        If advanceOfferPreview AndAlso ReferenceEquals(report, report5) Then
            RequireAdvanceFinalPrintContext()
        End If

        ' Each preview mode returns a copy of its already prepared document's bytes instead of
        ' rendering again. The first matching flag wins: standing, then advance, then final.
        If standingPreview AndAlso ReferenceEquals(report, report5) Then
            Return GetStandingPreviewDocument().CopyPdfBytes()
        ElseIf advancePreview AndAlso ReferenceEquals(report, report5) Then
            Return GetAdvancePreviewDocument().CopyPdfBytes()
        ElseIf finalInvoicePreview AndAlso ReferenceEquals(report, report5) Then
            Return GetFinalPreviewDocument().CopyPdfBytes()
        End If

        ' Rendering is wrapped in a delegate so the export path decides when to invoke it, while
        ' the plain path calls it at the end.
        Dim documentFactory As Func(Of Byte()) = Function() RenderPdfDocumentWithReportSource(
            New InstanceReportSource(report))

        ' During an export, Lizname and the invoice paper choice are checked again because either
        ' may have changed meanwhile. The export key is "R" plus the trimmed number, e.g. AktReNr
        ' " 240017 " gives "R240017".
        If Not invoiceExport Is Nothing AndAlso ReferenceEquals(report, report5) Then
            If MainForm1.Lizname <> "RENVEREL" OrElse Not DocumentOutputChoice.IsInvoicePaperSelected() Then
                Throw New InvalidOperationException(
                    "Belegart wurde waehrend der Ausgabe gewechselt.")
            End If

            Return invoiceExport.Export("R" & Trim(MainForm1.AktReNr), documentFactory)
        End If

        ' Reports other than Report5, and Report5 outside every preview and export mode, end here.
        Return documentFactory()
    End Function

    ''' <summary>
    ''' Renders the source to PDF with Telerik's ReportProcessor and no device info, returning the
    ''' raw document bytes.
    ''' </summary>
    Private Function RenderPdfDocumentWithReportSource(source As InstanceReportSource) As Byte()
        ' Report5 renders with its euro fallback for the PDF fonts, the other reports as they are.
        Dim invoiceReport = TryCast(source.ReportDocument, Report5)
        ' For reports other than Report5, Using receives Nothing, which VB accepts without
        ' disposing anything. For Report5 the scope closes after rendering, even when rendering
        ' throws.
        Using If(invoiceReport Is Nothing, Nothing, invoiceReport.BeginPdfEuroFallback())
            Dim result = New Telerik.Reporting.Processing.ReportProcessor().RenderReport("PDF", source, Nothing)
            ' A render that reports any error is refused rather than returning a partial PDF.
            If result.HasErrors Then Throw New InvalidOperationException("Der Beleg konnte nicht vollständig als PDF erzeugt werden.")
            Return result.DocumentBytes
        End Using
    End Function

    Public Sub New()
        InitializeComponent()
        ' Applied after InitializeComponent, which creates ReportViewer1.
        GermanLocalizations.GermanReportViewerLocalization.Apply(ReportViewer1)
    End Sub

    Private Sub RechnungenRENVEREL_Report_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Clears export state and the test flag left from an earlier use of the form, so they
        ' cannot affect this load.
        invoiceExport = Nothing
        normalInvoiceTest = False

        ' When this path sets itself up, everything below is skipped, including the cursor reset
        ' at the end.
        If TryInitializeReport5Invoice() Then Exit Sub

        Dim dataSource As New Telerik.Reporting.ObjectDataSource
        ' GetData runs before any report exists. It may prompt the user and rewrite AktReNr or
        ' AktANr, so the report names built below use the updated numbers.
        dataSource.DataSource = GetData()
        ' Hidden by default; only the BDPFAKT invoice branch shows it again.
        RadButton3.Visible = False

        ' For a Lizname other than the three handled here, no report is assigned to the viewer.
        If MainForm1.Lizname = "RENVEREL" Then
            report5 = New Report5
            report5.DataSource = dataSource
            Cursor = Cursors.WaitCursor

            ' Button1 is shown only when neither Blanko flag is set.
            If MainForm1.LPrint_Blanko = False And MainForm1.RPrint_Blanko = False Then
                Button1.Visible = True
            Else
                Button1.Visible = False
            End If

            ' The L flags give a quote name first. The R check runs after it, so with both kinds
            ' of flag set the invoice name wins. The date part is the first ten characters of
            ' Now.ToString, which is the date under a ten-character short date format such as
            ' dd.MM.yyyy.
            If (MainForm1.LPrint = True) Or (MainForm1.LPrint_Blanko = True) Then
                report5.Name = "Angebot_RENVEREL_A" & Trim(MainForm1.AktANr) & " vom " & Strings.Left(Now.ToString, 10)
            End If

            If (MainForm1.RPrint = True) Or (MainForm1.RPrint_Blanko = True) Then
                report5.Name = "Rechnung_RENVEREL_R" & Trim(MainForm1.AktReNr) & " vom " & Strings.Left(Now.ToString, 10)
            End If

            ' The viewer gets a report source built by the helper; RefreshReport then renders it.
            Me.ReportViewer1.ReportSource = oDBClasses.CreateReportSource(report5)
            ReportViewer1.RefreshReport()
            ' GetData always returns a DataTable, so the cast hands over the same filled table the
            ' report uses.
            ConfigurePlainInvoiceTestPreview(TryCast(dataSource.DataSource, DataTable))
        End If

        ' Both Lizname values share Report6 and differ only in button visibility and report name.
        If MainForm1.Lizname = "BDPFAKT" Or MainForm1.Lizname = "PELDATEC" Then
            ' RadButton3 is shown only for BDPFAKT invoices, from the R or R-Blanko flag.
            If MainForm1.Lizname = "BDPFAKT" And (MainForm1.RPrint = True Or MainForm1.RPrint_Blanko = True) Then
                RadButton3.Visible = True
            End If

            ' RadButton2 is hidden here; the RENVEREL branch leaves it as designed.
            RadButton2.Visible = False

            report6 = New Report6
            report6.DataSource = dataSource
            Cursor = Cursors.WaitCursor

            If MainForm1.LPrint_Blanko = False And MainForm1.RPrint_Blanko = False Then
                Button1.Visible = True
            Else
                Button1.Visible = False
            End If

            If ((MainForm1.LPrint = True) Or (MainForm1.LPrint_Blanko = True)) And MainForm1.Lizname = "BDPFAKT" Then
                report6.Name = "Angebot_A" & Trim(MainForm1.AktANr) & " vom " & Strings.Left(Now.ToString, 10)
            End If

            ' Under PELDATEC the L flags produce a delivery note, while under BDPFAKT they produce
            ' a quote. An invoice flag below overrides both names.
            If ((MainForm1.LPrint = True) Or (MainForm1.LPrint_Blanko = True)) And MainForm1.Lizname = "PELDATEC" Then
                report6.Name = "Lieferschein_L" & Trim(MainForm1.AktANr) & " vom " & Strings.Left(Now.ToString, 10)
            End If

            If (MainForm1.RPrint = True) Or (MainForm1.RPrint_Blanko = True) Then
                report6.Name = "Rechnung_R" & Trim(MainForm1.AktReNr) & " vom " & Strings.Left(Now.ToString, 10)
            End If

            Me.ReportViewer1.ReportSource = oDBClasses.CreateReportSource(report6)
            ReportViewer1.RefreshReport()
        End If

        ' Runs for every Lizname that gets past the early exit, after the viewer has its source.
        InitializeInvoiceReadTest()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns the document lines and contact address for the current number. Before querying, it
    ''' may create or look up that number and write it back to MainForm1.
    ''' </summary>
    Public Function GetData() As DataTable
        Dim Sqlstring As String
        ' The placeholders XXX, YYY, ZZZ and PPP in the stored connection string become server,
        ' database, port and password from LoginForm1. Start 1, count -1 and binary compare
        ' replace every occurrence, case-sensitively.
        Sqlstring = Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString2, "XXX", LoginForm1.Servername, 1, -1, CompareMethod.Binary), "YYY", LoginForm1.DBPeldaTecName, 1, -1, CompareMethod.Binary), "ZZZ", LoginForm1.Port, 1, -1, CompareMethod.Binary), "PPP", LoginForm1.PWRenverelMgtuser, 1, -1, CompareMethod.Binary)
        Dim bool1 As Boolean
        ' bool1 is True for the L flags and False otherwise; False is handled as an invoice.
        If (MainForm1.LPrint_Blanko = True Or MainForm1.LPrint = True) Then
            bool1 = True
        Else
            bool1 = False
        End If
        ' RENRneu settles the invoice number and ANRneu the quote number. Each receives both
        ' numbers, and its result replaces the MainForm1 value that later becomes the query
        ' parameter.
        If bool1 = False Then
            MainForm1.AktReNr = RENRneu(MainForm1.AktReNr, MainForm1.AktANr)
        Else
            MainForm1.AktANr = ANRneu(MainForm1.AktReNr, MainForm1.AktANr)
        End If

        Dim commandString As String
        commandString = ""

        ' RENVEREL reads invoice lines by RENR or quote lines by ANR. Both join the contact and
        ' its Sonstigedaten row and skip lines whose Artikel-Nr is '9999999'.
        If MainForm1.Lizname = "RENVEREL" Then
            If bool1 = False Then
                ' These column rules hold for every query here. Artikel-Nr '0' shows empty and
                ' '9999999' is removed from the number. A text starting with "x " gets Anzahl in
                ' front, e.g. Anzahl 3 and "x Kabel" with empty Artikeltext2 give "3 x Kabel". A
                ' non-empty Artikeltext2 is appended through LTRIM_ORACLE. With Einzelpreis 0,
                ' Anzahl, Einzelpreis, Nettobetrag and Bruttobetrag come back NULL, so text-only
                ' lines show no amounts.
                commandString = "Select Rechnungen.RENR, Rechnungen.PosNR, " & " Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, " &
                "Rechnungen.Datum, Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then " &
                "CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                "when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then " &
                "CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                "when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then " &
                "CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  " &
                "Rechnungen.Artikeltext end as Artikeltext1, " &
                "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, " &
                "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, " &
                "Rechnungen.MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE " &
                "Rechnungen.Nettobetrag END) AS Nettobetrag, " &
                "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE " &
                "Rechnungen.Bruttobetrag END) AS Bruttobetrag, " &
                "Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, " &
                "Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, " &
                "Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz," &
                "Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Sonstigedaten.`Adresse Zusatz2` " &
                "From Rechnungen INNER Join Kontaktliste On " &
                "Rechnungen.KontaktID = Kontaktliste.ID " &
                "INNER Join Sonstigedaten On " &
                "Rechnungen.KontaktID = Sonstigedaten.KontaktID " &
                "Where Rechnungen.RENR = :RENR and Rechnungen.`Artikel-Nr` <> '9999999' Order By Rechnungen.PosNR"
            Else
                ' The quote variant filters on ANR and also excludes ANR '0'. When ANRneu returned
                ' "0", the query therefore yields no rows.
                commandString = "Select Rechnungen.ANR, Rechnungen.PosNR, " & " Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, " &
                "Rechnungen.Datum, Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then " &
                "CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                "when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then " &
                "CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                "when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then " &
                "CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  " &
                "Rechnungen.Artikeltext end as Artikeltext1, " &
                "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, " &
                "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, " &
                "Rechnungen.MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE " &
                "Rechnungen.Nettobetrag END) AS Nettobetrag, " &
                "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE " &
                "Rechnungen.Bruttobetrag END) AS Bruttobetrag, " &
                "Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, " &
                "Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, " &
                "Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz," &
                "Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Sonstigedaten.`Adresse Zusatz2` " &
                "From Rechnungen INNER Join Kontaktliste On " &
                "Rechnungen.KontaktID = Kontaktliste.ID " &
                "INNER Join Sonstigedaten On " &
                "Rechnungen.KontaktID = Sonstigedaten.KontaktID " &
                "Where Rechnungen.ANR = :ANR and Rechnungen.ANR <> '0' and Rechnungen.`Artikel-Nr` <> '9999999' Order By Rechnungen.PosNR"

            End If
        End If

        ' BDPFAKT and PELDATEC always filter by RENR, also for the L flags. Unlike RENVEREL, they
        ' return MWST 0 as NULL.
        If MainForm1.Lizname = "BDPFAKT" Or MainForm1.Lizname = "PELDATEC" Then

            ' bank and sonst hold the id of the contact's Bankdaten and Sonstigedaten rows as read
            ' by feldreadMySQL. An empty result leaves that table out of the query.
            bank = oDBClasses.feldreadMySQL("Bankdaten", "KontaktID", MainForm1.KontaktNr, "id")
            sonst = oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", MainForm1.KontaktNr, "id")

            ' This base query joins neither Bankdaten nor Sonstigedaten and stays in use when both
            ' lookups are empty. Lines with Artikel-Nr '9999999' are kept and only show an empty
            ' number.
            commandString = "Select Rechnungen.RENR, Rechnungen.PosNR, " &
                "Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, " &
                "Rechnungen.Datum, Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then " &
                "CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                "when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then " &
                "CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                "when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then " &
                "CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  " &
                "Rechnungen.Artikeltext end as Artikeltext1, " &
                "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, " &
                "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, " &
                "Case When Rechnungen.MWST=0 then NULL else Rechnungen.MWST END AS MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE " &
                "Rechnungen.Nettobetrag END) AS Nettobetrag, " &
                "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE " &
                "Rechnungen.Bruttobetrag END) AS Bruttobetrag, " &
                "Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, " &
                "Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, " &
                "Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz," &
                "Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land " &
                "From Rechnungen INNER Join Kontaktliste On " &
                "Rechnungen.KontaktID = Kontaktliste.ID " &
                "Where Rechnungen.RENR = :RENR  Order By Rechnungen.PosNR"

            ' An inner join to a table without a row for the contact would drop every line, so
            ' each combination has its own query. When both rows exist, the query adds
            ' Zahlungsweise and Adresse Zusatz2.
            If bank <> "" And sonst <> "" Then
                commandString = "Select Rechnungen.RENR, Rechnungen.PosNR, Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, " &
                                "Rechnungen.Datum, Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then " &
                                "CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                                "when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then " &
                                "CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                                "when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then " &
                                "CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  " &
                                "Rechnungen.Artikeltext end as Artikeltext1, " &
                                "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, " &
                                "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, " &
                                "Case When Rechnungen.MWST=0 then NULL else Rechnungen.MWST END AS MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE " &
                                "Rechnungen.Nettobetrag END) AS Nettobetrag, " &
                                "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE " &
                                "Rechnungen.Bruttobetrag END) AS Bruttobetrag, " &
                                "Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, " &
                                "Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, " &
                                "Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz," &
                                "Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Bankdaten.Zahlungsweise, Sonstigedaten.`Adresse Zusatz2` " &
                                "From Rechnungen INNER Join Kontaktliste On " &
                                "Rechnungen.KontaktID = Kontaktliste.ID " &
                                "INNER Join Bankdaten On " &
                                "Rechnungen.KontaktID = Bankdaten.KontaktID " &
                                "INNER Join Sonstigedaten On " &
                                "Rechnungen.KontaktID = Sonstigedaten.KontaktID " &
                                "Where Rechnungen.RENR = :RENR  Order By Rechnungen.PosNR"
            End If

            ' Only Sonstigedaten exists, so only Adresse Zusatz2 is added.
            If bank = "" And sonst <> "" Then
                commandString = "Select Rechnungen.RENR, Rechnungen.PosNR, Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, " &
                                    "Rechnungen.Datum, Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then " &
                                    "CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                                    "when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then " &
                                    "CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                                    "when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then " &
                                    "CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  " &
                                    "Rechnungen.Artikeltext end as Artikeltext1, " &
                                    "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, " &
                                    "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, " &
                                    "Case When Rechnungen.MWST=0 then NULL else Rechnungen.MWST END AS MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE " &
                                    "Rechnungen.Nettobetrag END) AS Nettobetrag, " &
                                    "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE " &
                                    "Rechnungen.Bruttobetrag END) AS Bruttobetrag, " &
                                    "Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, " &
                                    "Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, " &
                                    "Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz," &
                                    "Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Sonstigedaten.`Adresse Zusatz2` " &
                                    "From Rechnungen INNER Join Kontaktliste On " &
                                    "Rechnungen.KontaktID = Kontaktliste.ID " &
                                    "INNER Join Sonstigedaten On " &
                                    "Rechnungen.KontaktID = Sonstigedaten.KontaktID " &
                                    "Where Rechnungen.RENR = :RENR Order By Rechnungen.PosNR"
            End If

            ' Only Bankdaten exists, so only Zahlungsweise is added.
            If bank <> "" And sonst = "" Then
                commandString = "Select Rechnungen.RENR, Rechnungen.PosNR, Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, " &
                                      "Rechnungen.Datum, Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then " &
                                      "CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                                      "when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then " &
                                      "CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) " &
                                      "when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then " &
                                      "CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  " &
                                      "Rechnungen.Artikeltext end as Artikeltext1, " &
                                      "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, " &
                                      "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, " &
                                      "Case When Rechnungen.MWST=0 then NULL else Rechnungen.MWST END AS MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE " &
                                      "Rechnungen.Nettobetrag END) AS Nettobetrag, " &
                                      "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE " &
                                      "Rechnungen.Bruttobetrag END) AS Bruttobetrag, " &
                                      "Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, " &
                                      "Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, " &
                                      "Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz," &
                                      "Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Bankdaten.Zahlungsweise " &
                                      "From Rechnungen INNER Join Kontaktliste On " &
                                      "Rechnungen.KontaktID = Kontaktliste.ID " &
                                      "INNER Join Bankdaten On " &
                                      "Rechnungen.KontaktID = Bankdaten.KontaktID " &
                                      "Where Rechnungen.RENR = :RENR  Order By Rechnungen.PosNR"
            End If
        End If
        Dim sqlstring2 As String
        sqlstring2 = commandString
        ' The adapter is given the SQL and the built connection string and manages the connection
        ' itself during Fill.
        Dim adapter As Object = New Devart.Data.MySql.MySqlDataAdapter(sqlstring2, Sqlstring)
        ' Devart parameters carry a leading colon. Only the RENVEREL quote query contains :ANR;
        ' every other query is bound to AktReNr.
        If sqlstring2.Contains(":ANR") Then
            adapter.SelectCommand.Parameters.AddWithValue("ANR", MainForm1.AktANr)
        Else
            adapter.SelectCommand.Parameters.AddWithValue("RENR", MainForm1.AktReNr)
        End If

        Dim data As New DataTable
        ' With no matching rows, the table keeps its columns and stays empty, and the report shows
        ' no lines.
        adapter.Fill(data)

        Return data
    End Function

    ''' <summary>
    ''' Returns the quote number belonging to an invoice, creating and storing a new one after
    ''' asking the user when none exists. Returns "0" when the user declines or a database update
    ''' fails.
    ''' </summary>
    Private Function ANRneu(ByVal AktReNr As String, ByVal AktANr As String) As String
        Dim AktANr1 As Integer
        Dim AktANr2 As String
        Dim b As DialogResult
        Const INPUT_TITLE As String = "Angebotsnummer erzeugen"
        Dim Value As String
        Dim Value1 As String
        Dim Value2 As String
        Dim commandstring1 As String
        Dim oDataAdapter As New Devart.Data.MySql.MySqlDataAdapter
        Dim oDataSet As New DataSet
        Dim oDataTable As New DataTable, oDatatable0 As New DataTable
        Dim myConnection As Devart.Data.MySql.MySqlConnection
        Dim oCommandBuilder As New Devart.Data.MySql.MySqlCommandBuilder

        ' Kontrolle, ob es bereits eine Rechnung zum Auftrag gibt
        If AktReNr <> "0" Then AktANr = Trim(oDBClasses.feldreadMySQL("Rechnungen", "RENR", AktReNr, "ANR"))

        ANRneu = AktANr

        ' Any number other than "0" is returned unchanged without asking.
        If AktANr <> "0" Then
            ' AngebotsNr vorhanden -> Abbruch
        Else
            Value = ""
            Dim Msg1 As String = "Soll aus der Rechnung ein Angebot gemacht werden?"
            ' The typed answer comes back in Value and the pressed button in b.
            b = JNInputBox.ShowDialog(INPUT_TITLE, Msg1, "", Value, True)

            Value1 = Value
            ' A cancelled dialog, an empty answer or an answer of "N" in either case keeps the
            ' number at "0". Every other answer goes on to create a new number.
            If b = DialogResult.Cancel OrElse Trim(Value1) = "" OrElse UCase(Trim(Value1)) = "N" Then
                ANRneu = "0"
            Else
                ' AngebotsNr eintragen
                Value2 = ""
                ' Row ID 1 of Verwaltung holds the running quote counter, and Rows(0) requires
                ' that row to exist.
                commandstring1 = "SELECT * from Verwaltung WHERE ID=1 "
                myConnection = Nothing
                oDBClasses.Load_TabledataMySql(commandstring1, oDataTable, myConnection, Value2)
                AktANr1 = Int(oDataTable.Rows(0).Item("ANR").ToString) 'Statt Auftragsnr ANR
                AktANr1 = AktANr1 + 1   ' neue Angebotsnummer intern erzeugen
                AktANr2 = Trim(CStr(AktANr1))   ' neue Auftragsnummer extern erzeugen
                ' The number is the last two year digits, then "00", then the counter padded to
                ' four digits. E.g. a stored counter of 41 becomes 42 and gives yy000042, where yy
                ' are the year digits. A counter of 12345 keeps only its last four digits, 2345.
                AktANr2 = Strings.Right(CStr(Year(Now)), 2) & "00"
                If AktANr1 <= 9 Then AktANr2 = AktANr2 & "000" & CStr(AktANr1)
                If AktANr1 > 9 And AktANr1 <= 99 Then AktANr2 = AktANr2 & "00" & CStr(AktANr1)
                If AktANr1 > 99 And AktANr1 <= 999 Then AktANr2 = AktANr2 & "0" & CStr(AktANr1)
                If AktANr1 > 999 Then AktANr2 = AktANr2 & Strings.Right(CStr(AktANr1), 4)
                ' The counter is written back before the invoice is updated. A non-empty return
                ' from ExecSQLSQLMySql is treated as error text, shown, and "0" is returned.
                commandstring1 = "UPDATE Verwaltung SET ANR=" & AktANr1 & " WHERE ID=1 "
                Value2 = oDBClasses.ExecSQLSQLMySql(commandstring1)
                If Value2 <> "" Then
                    ANRneu = "0"
                    RadMessageBox.Show(Value2, "Information")
                Else
                    ' Angebotsnummer in Rechnung eintragen
                    commandstring1 = "UPDATE Rechnungen SET ANR=" & Trim(AktANr2) & " WHERE RENR=" & Trim(AktReNr)
                    Value2 = oDBClasses.ExecSQLSQLMySql(commandstring1)
                    ' If this update fails, the counter stays advanced and "0" is returned.
                    If Value2 <> "" Then
                        ANRneu = "0"
                        RadMessageBox.Show(Value2, "Information")
                    Else
                        ' On success the new number is returned, and GetData stores it in
                        ' MainForm1.AktANr.
                        ANRneu = AktANr2
                    End If
                End If
            End If
        End If
    End Function
End Class
