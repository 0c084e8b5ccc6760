Imports Telerik
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Devart.Data.MySql
''' <summary>
''' Invoice report whose layout, header texts and totals are all set in the constructor. The same
''' layout also prints as an offer or a delivery note (chosen by Lizname) and as blank letterhead
''' without images.
''' </summary>
Public Class Report6
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' This one DBClasses instance serves every configuration and contact lookup below, and also
    ''' loads the positions. Each feldreadMySQL call returns a single field, so a field that is read
    ''' twice costs two separate calls.
    ''' </summary>
    Dim oDBClasses As New DBClasses
    ''' <summary>
    ''' Kept at class level and used only as the loop counter over the position rows, so after
    ''' construction it holds the row count.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' The constructor runs in a fixed order: it loads the letterhead images, clears them in blank
    ''' modes, fills the header and address texts, picks the document number, queries the positions,
    ''' adds up the totals, and finally applies the texts and visibility for each mode.
    ''' InitializeComponent must run first, because every later step writes to items that it
    ''' creates.
    ''' </summary>
    Public Sub New()
        ' strK and strL are only tested for emptiness to choose the join, strR holds the SQL text,
        ' and strK1 is cleared before it is passed as the fourth argument of Load_TabledataMySql.
        Dim strA, strO, strK, strK1, strL, strR As String
        Dim mycon As Devart.Data.MySql.MySqlConnection
        Dim adapter As New Devart.Data.MySql.MySqlDataAdapter
        Dim m_dataset As New DataSet
        ' Receives the position rows from Load_TabledataMySql; the sum loop reads Einzelpreis,
        ' Nettobetrag, Bruttobetrag and MWST from it.
        Dim mSourceTable As New DataTable
        Dim mSourceTable_ADR As New DataTable
        Dim builder As New Devart.Data.MySql.MySqlCommandBuilder
        InitializeComponent()
        ' SumNetto collects net amounts, while the other two collect the tax amount for each rate,
        ' as the loop below shows.
        Dim SumNetto7, SumNetto19, SumNetto As Double
        ' Read only together with Lizname, so these flags change nothing unless Lizname is one of
        ' the two names tested below.
        Dim LPrintblanko As Boolean
        ' True when either L flag is set. Combined with Lizname, it switches the document number
        ' prefix, the header texts and the visible columns further down.
        If MainForm1.LPrint_Blanko Or MainForm1.LPrint Then
            LPrintblanko = True
        Else
            LPrintblanko = False
        End If
        ' This Try covers only the three image loads; the text and query steps after it are
        ' outside it.
        Try
            'Open BRIEFKOPF files
            If InStr(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Briefkopf_oben'", "docpath"), ":\") = 0 Then
                ' A stored path without ":\" counts as relative and is appended directly to the
                ' application folder, so it must begin with a path separator. All three images
                ' share one Try, so the first failing file skips the rest and only shows a
                ' message; the report is still built.
                PictureBox1.Value = System.Drawing.Image.FromFile(Replace(My.Application.Info.DirectoryPath & oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Briefkopf_oben'", "docpath"), "\", "/"))
            Else
                ' A path containing ":\" is loaded exactly as stored, without the application
                ' folder in front and without the slash replacement.
                PictureBox1.Value = System.Drawing.Image.FromFile(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Briefkopf_oben'", "docpath"))
            End If
            ' Same relative-or-absolute rule as above, for the upper right image shown in
            ' PictureBox3.
            If InStr(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_oben_rechts'", "docpath"), ":\") = 0 Then
                PictureBox3.Value = System.Drawing.Image.FromFile(Replace(My.Application.Info.DirectoryPath & oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_oben_rechts'", "docpath"), "\", "/"))
            Else
                PictureBox3.Value = System.Drawing.Image.FromFile(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_oben_rechts'", "docpath"))
            End If
            If InStr(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brieffuss_unten'", "docpath"), ":\") = 0 Then
                PictureBox2.Value = System.Drawing.Image.FromFile(Replace(My.Application.Info.DirectoryPath & oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brieffuss_unten'", "docpath"), "\", "/"))
            Else
                PictureBox2.Value = System.Drawing.Image.FromFile(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brieffuss_unten'", "docpath"))
            End If

        Catch ex As Exception
            ' The message text comes from the exception alone, so it does not say which of the
            ' three files failed.
            MessageBox.Show("Fehler beim Öffnen der Briefbogendateien (Logo etc.): " & ex.Message)
        End Try

        ' The images are loaded first and only cleared here, so a missing letterhead file is still
        ' reported in blank mode. Only PictureBox2 is hidden; PictureBox1 and PictureBox3 stay
        ' visible and keep their space in the page header.
        If MainForm1.VA_RPrint_Blanko Or MainForm1.RPrint_Blanko Or MainForm1.LPrint_Blanko Then
            ' This test uses VA_RPrint_Blanko, RPrint_Blanko and LPrint_Blanko, unlike
            ' LPrintblanko above, which uses LPrint_Blanko or LPrint. With only LPrint set, the
            ' images stay while the offer or delivery-note texts still apply.
            PictureBox1.Value = Nothing
            PictureBox2.Value = Nothing
            PictureBox3.Value = Nothing
            PictureBox2.Visible = False

        End If


        ' These reads overwrite the bracketed placeholders set in InitializeComponent, such as
        ' "[Brief_absender]". The key is passed with its own single quotes, and the text itself
        ' comes from the docpath column, the same column that holds the image paths.
        TextBox11.Value = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_absender'", "docpath")
        TextBox10.Value = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_dsgvo'", "docpath")
        TextBox6.Value = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_postentext1'", "docpath")
        TextBox3.Value = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_postentext2'", "docpath")
        ' TextBox50 and TextBox9 may be overwritten later: TextBox50 in both the offer and
        ' delivery-note blocks, and TextBox9 is cleared for a delivery note.
        TextBox50.Value = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_zahlung1'", "docpath")
        TextBox9.Value = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_zahlung2'", "docpath")
        ' First and last name are joined by a space. With only a last name, the line starts with a
        ' space, and the emptiness test below catches only a result that is entirely blank.
        TextBox14.Value = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Vorname") & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Name")
        ' Without a first name or last name, the company name and its addition are used instead,
        ' joined by CR LF.
        If Trim(TextBox14.Value) = "" Then
            ' For example, Firma "Muster GmbH" with an empty Firma_Zusatz gives "Muster GmbH",
            ' then CR LF and an empty second line.
            TextBox14.Value = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma") & Chr(13) & Chr(10) & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma_Zusatz")
        End If
        ' The address lines are joined with LF only, while breaks inside a field use CR LF.
        TextBox14.Value = TextBox14.Value & Chr(10)
        ' Only used as an emptiness test; the value is replaced in both branches below.
        strA = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Adresse_Zusatz")
        ' Read from Sonstigedaten by KontaktID. The column name contains a space, the same column
        ' the joined queries select with backquotes.
        strO = oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", MainForm1.KontaktNr, "Adresse Zusatz2")
        ' The first read is only an emptiness test. The street and its addition are then read
        ' again and joined.
        If strA <> "" Then
            strA = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Adresse") & Chr(13) & Chr(10) & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Adresse_Zusatz")
        Else
            strA = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Adresse")
        End If
        If strO <> "" Then
            ' The second address addition follows the street block after a bare LF, so it sits on
            ' its own line.
            strA = strA & Chr(10) & strO
        End If
        ' VB Trim strips only spaces at the ends, so the CR LF and LF breaks inside strA stay in
        ' place.
        TextBox14.Value = TextBox14.Value & Trim(strA) & Chr(10)
        ' Only PLZ is trimmed; Ort is taken as stored. For example, PLZ " 12345" and Ort "Bonn"
        ' give "12345 Bonn".
        TextBox14.Value = TextBox14.Value & Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "PLZ")) & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Ort") & Chr(10)
        ' Land closes the block with no trailing line break.
        TextBox14.Value = TextBox14.Value & Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Land"))

        ' The default prefix is R with the invoice number. An offer (BDPFAKT) uses A with AktANr,
        ' and a delivery note (PELDATEC) uses L with the invoice number.
        TextBox2.Value = "R" & MainForm1.AktReNr
        ' For example, with LPrint set, Lizname "BDPFAKT" and AktANr 42, the number prints as
        ' "A42". With neither L flag set, Lizname has no effect and the R number stays.
        If LPrintblanko And MainForm1.Lizname = "BDPFAKT" Then
            TextBox2.Value = "A" & MainForm1.AktANr
        End If
        If LPrintblanko And MainForm1.Lizname = "PELDATEC" Then
            TextBox2.Value = "L" & MainForm1.AktReNr
        End If
        ' Cleared before it is handed to Load_TabledataMySql.
        strK1 = ""
        mycon = Nothing

        'Open Connection to MySQL Database
        mycon = New Devart.Data.MySql.MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString2, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        ' Open runs before the Try, so if it fails the exception leaves the constructor without
        ' reaching the Finally. Load_TabledataMySql receives Nothing as its third argument, not
        ' this connection.
        mycon.Open()
        ' There is no Catch, so a failing query still disposes the connection and then propagates
        ' to whoever constructs the report.
        Try
        ' These ids decide which tables are joined. The joins are INNER, so joining Bankdaten or
        ' Sonstigedaten for a contact with no row there would return no positions at all.
        strK = oDBClasses.feldreadMySQL("Bankdaten", "KontaktID", MainForm1.KontaktNr, "id")
        ' With strK, this selects one of four query variants: both ids, only Sonstigedaten, only
        ' Bankdaten, or neither (the base query).
        strL = oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", MainForm1.KontaktNr, "id")

        ' Backslashes and single quotes are doubled so the number can sit inside a quoted MySQL
        ' literal.
        Dim sReNr As String = Replace(Replace(MainForm1.AktReNr, "\", "\\"), "'", "''")
        ' An Artikel-Nr of '0' prints empty, and '9999999' is removed from the number. Text
        ' starting with "x " gets the quantity put in front, so Anzahl 3 and "x Stunden" become "3
        ' x Stunden". A unit price of 0 marks a text-only row: quantity and price become NULL and
        ' the amounts become 0.
        strR = "Select Rechnungen.RENR, Rechnungen.PosNR, Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, Rechnungen.Datum, Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  Rechnungen.Artikeltext end as Artikeltext1, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, Rechnungen.MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz,Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID Where Rechnungen.RENR = '" & sReNr & "'  Order By Rechnungen.PosNR"
        ' At most one of these three conditions holds, and the base query above stays in effect
        ' when none does. All four statements share the same column list and CASE logic and must
        ' be changed together.
        If strK <> "" And strL <> "" Then strR = "Select Rechnungen.RENR, Rechnungen.PosNR, Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, Rechnungen.Datum, Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  Rechnungen.Artikeltext end as Artikeltext1, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, Rechnungen.MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz,Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Bankdaten.Zahlungsweise, Sonstigedaten.`Adresse Zusatz2` From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID INNER Join Bankdaten On Rechnungen.KontaktID = Bankdaten.KontaktID INNER Join Sonstigedaten On Rechnungen.KontaktID = Sonstigedaten.KontaktID Where Rechnungen.RENR = '" & sReNr & "'  Order By Rechnungen.PosNR"
        ' This variant joins only Sonstigedaten and adds the `Adresse Zusatz2` column.
        If strK = "" And strL <> "" Then strR = "Select Rechnungen.RENR, Rechnungen.PosNR, Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, Rechnungen.Datum, Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  Rechnungen.Artikeltext end as Artikeltext1, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, Rechnungen.MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz,Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Sonstigedaten.`Adresse Zusatz2` From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID INNER Join Sonstigedaten On Rechnungen.KontaktID = Sonstigedaten.KontaktID Where Rechnungen.RENR = '" & sReNr & "' Order By Rechnungen.PosNR"
        ' This variant joins only Bankdaten and adds the Zahlungsweise column.
        If strK <> "" And strL = "" Then strR = "Select Rechnungen.RENR, Rechnungen.PosNR, Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, Rechnungen.Datum, Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  Rechnungen.Artikeltext end as Artikeltext1, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, Rechnungen.MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz,Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Bankdaten.Zahlungsweise From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID INNER Join Bankdaten On Rechnungen.KontaktID = Bankdaten.KontaktID Where Rechnungen.RENR = '" & sReNr & "'  Order By Rechnungen.PosNR"

        ' The filled table feeds the tax and net sums below.
        oDBClasses.Load_TabledataMySql(strR, mSourceTable, Nothing, strK1)
        Finally
            ' Runs whether the load succeeded or threw.
            mycon.Dispose()
        End Try

        SumNetto7 = 0.0
        SumNetto19 = 0.0
        SumNetto = 0.0
        ' An empty table skips the loop entirely, leaving all three sums at 0, which triggers the
        ' no-tax hiding below.
        For i = 0 To mSourceTable.Rows.Count - 1
            ' Text-only rows arrive with a NULL Einzelpreis and are left out of all sums.
            If IsDBNull(mSourceTable.Rows(i)("Einzelpreis")) = False Then
                ' Despite the names, SumNetto7 and SumNetto19 collect tax amounts (gross minus
                ' net), not net sums. For example, net 100 and gross 119 at 19% adds 19 to
                ' SumNetto19. Only an MWST text of exactly "7" or "19" goes to a tax sum, but
                ' every priced row adds to SumNetto.
                SumNetto = SumNetto + mSourceTable.Rows(i)("Nettobetrag")
                ' The amounts are combined as Object values from the DataRow. For example, net 50
                ' and gross 53.50 with MWST "7" add 3.50 to SumNetto7.
                If mSourceTable.Rows(i)("MWST").ToString = "7" Then SumNetto7 = SumNetto7 + mSourceTable.Rows(i)("Bruttobetrag") - mSourceTable.Rows(i)("Nettobetrag")
                If mSourceTable.Rows(i)("MWST").ToString = "19" Then SumNetto19 = SumNetto19 + mSourceTable.Rows(i)("Bruttobetrag") - mSourceTable.Rows(i)("Nettobetrag")
            End If
        Next
        ' With no tax, the subtotal, both tax rows and the VAT column are hidden. Setting
        ' TextBox15 to "" replaces its MWST field binding, so the column stays empty.
        If SumNetto7 = 0.0 And SumNetto19 = 0.0 Then
            ' TextBox12 is the "MwSt. %" column header in the group header.
            TextBox12.Value = ""
            TextBox15.Value = ""
            ' totalPanel is not touched here, so the total row still shows. For example, net 200
            ' with no tax prints only the total "200,00 €".
            subTotalPanel.Visible = False
            Me.TextBox8.Visible = False
            Me.TextBox7.Visible = False
            unitTaxLabelTextBox.Visible = False
            unitTaxTextBox.Visible = False
        End If
        ' The report's own Culture is also de-DE; this separate instance only supplies the
        ' NumberFormat for the ToString calls below.
        Dim germanCulture = New System.Globalization.CultureInfo("de-DE")
        Dim numberFormat = germanCulture.NumberFormat
        ' A new de-DE culture is writable, so its format can be changed. A comma is already the
        ' de-DE default; this line fixes it explicitly. For example, 1234.5 becomes "1.234,50 €".
        ' The totals are turned into text here, so the C2 format on the text boxes does not apply
        ' to them.
        numberFormat.CurrencyDecimalSeparator = ","
        Me.subTotalTextBox.Value = SumNetto.ToString("C", numberFormat)
        ' unitTaxTextBox sits beside the "+ 7% MwSt." label, and TextBox7 beside TextBox8's "+ 19%
        ' MwSt.".
        Me.unitTaxTextBox.Value = SumNetto7.ToString("C", numberFormat)
        TextBox7.Value = SumNetto19.ToString("C", numberFormat)
        ' Gross total is net plus both taxes. For example, net 150 with 19 tax at 19% and 3.50 tax
        ' at 7% gives 172.50.
        Me.totalTextBox.Value = ((SumNetto + SumNetto7 + SumNetto19).ToString("C", numberFormat))
        ' The offer text replaces the payment line loaded from the configuration.
        If LPrintblanko And MainForm1.Lizname = "BDPFAKT" Then
            ' TextBox5 is the line above the positions and TextBox29 the label before the number.
            ' Prices and totals stay visible in an offer.
            TextBox5.Value = "Wir bieten an"
            TextBox29.Value = "Angebot Nr."
            TextBox50.Value = "Unser Angebot ist freibleibend. Irrtümer, Druckfehler und Preisänderungen vorbehalten. "
            Me.totalLabelTextBox.Value = "Gesamtbetrag"
        End If
        ' A delivery note shows no prices or totals. It keeps the quantity, article number and
        ' description, and clears the second payment line.
        If LPrintblanko And MainForm1.Lizname = "PELDATEC" Then
            TextBox5.Value = "Wir liefern Ihnen"
            TextBox29.Value = "Lieferschein Nr."
            TextBox50.Value = "Die Ware bleibt bis zur vollständigen Bezahlung unser Eigentum."
            TextBox9.Value = ""
            ' Only the label text is emptied and totalTextBox hidden; totalPanel itself keeps its
            ' Visible setting.
            Me.totalLabelTextBox.Value = ""
            Me.lineTotalHeaderTextBox.Visible = False
            Me.lineTotalTextBox.Visible = False
            Me.unitPriceHeaderTextBox.Visible = False
            Me.unitPriceTextBox.Visible = False
            TextBox12.Visible = False
            TextBox15.Visible = False
            ' TextBox6 carries Brief_postentext1; TextBox3 with Brief_postentext2 stays visible.
            TextBox6.Visible = False
            Me.totalTextBox.Visible = False
        End If
        ' Each tax row is hidden on its own when its amount is zero. This also applies after the
        ' mode changes above, and when only one rate occurs.
        If SumNetto7 = 0.0 Then
            ' Nothing in the constructor sets Visible back to True, so items hidden by the earlier
            ' blocks stay hidden whatever these checks find.
            unitTaxLabelTextBox.Visible = False
            unitTaxTextBox.Visible = False
        End If
        ' For example, rows only at 7% leave SumNetto19 at 0, so the 19% label and amount hide
        ' while the 7% row stays.
        If SumNetto19 = 0.0 Then
            Me.TextBox7.Visible = False
            Me.TextBox8.Visible = False
        End If
    End Sub

    Private components As System.ComponentModel.IContainer

    'Donot modify the contents of this method with the code editor.
    Private Sub InitializeComponent()
        Dim group1 As Telerik.Reporting.Group = New Telerik.Reporting.Group()
        Dim styleRule1 As Telerik.Reporting.Drawing.StyleRule = New Telerik.Reporting.Drawing.StyleRule()
        Dim styleRule2 As Telerik.Reporting.Drawing.StyleRule = New Telerik.Reporting.Drawing.StyleRule()
        Me.groupFooterSection = New Telerik.Reporting.GroupFooterSection()
        Me.subTotalPanel = New Telerik.Reporting.Panel()
        Me.subTotalLabelTextBox = New Telerik.Reporting.TextBox()
        Me.subTotalTextBox = New Telerik.Reporting.TextBox()
        Me.unitTaxLabelTextBox = New Telerik.Reporting.TextBox()
        Me.unitTaxTextBox = New Telerik.Reporting.TextBox()
        Me.totalPanel = New Telerik.Reporting.Panel()
        Me.totalLabelTextBox = New Telerik.Reporting.TextBox()
        Me.totalTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox6 = New Telerik.Reporting.TextBox()
        Me.TextBox8 = New Telerik.Reporting.TextBox()
        Me.TextBox7 = New Telerik.Reporting.TextBox()
        Me.TextBox3 = New Telerik.Reporting.TextBox()
        Me.groupHeaderSection = New Telerik.Reporting.GroupHeaderSection()
        Me.itemsHeaderPanel = New Telerik.Reporting.Panel()
        Me.ItemNrHeaderTextBox = New Telerik.Reporting.TextBox()
        Me.descriptionHeaderTextBox = New Telerik.Reporting.TextBox()
        Me.unitPriceHeaderTextBox = New Telerik.Reporting.TextBox()
        Me.lineTotalHeaderTextBox = New Telerik.Reporting.TextBox()
        Me.qtyHeaderTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox12 = New Telerik.Reporting.TextBox()
        Me.pageHeaderSection = New Telerik.Reporting.PageHeaderSection()
        Me.TextBox29 = New Telerik.Reporting.TextBox()
        Me.TextBox11 = New Telerik.Reporting.TextBox()
        Me.TextBox14 = New Telerik.Reporting.TextBox()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.TextBox2 = New Telerik.Reporting.TextBox()
        Me.PictureBox1 = New Telerik.Reporting.PictureBox()
        Me.TextBox5 = New Telerik.Reporting.TextBox()
        Me.PictureBox3 = New Telerik.Reporting.PictureBox()
        Me.detailSection1 = New Telerik.Reporting.DetailSection()
        Me.itemNrTextBox = New Telerik.Reporting.TextBox()
        Me.itemDescriptionTextBox = New Telerik.Reporting.TextBox()
        Me.unitPriceTextBox = New Telerik.Reporting.TextBox()
        Me.lineTotalTextBox = New Telerik.Reporting.TextBox()
        Me.qtyTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox15 = New Telerik.Reporting.TextBox()
        Me.pageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.TextBox4 = New Telerik.Reporting.TextBox()
        Me.PictureBox2 = New Telerik.Reporting.PictureBox()
        Me.TextBox50 = New Telerik.Reporting.TextBox()
        Me.TextBox9 = New Telerik.Reporting.TextBox()
        Me.TextBox10 = New Telerik.Reporting.TextBox()
        Me.dataSource1 = New Telerik.Reporting.SqlDataSource()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'groupFooterSection
        '
        Me.groupFooterSection.Height = Telerik.Reporting.Drawing.Unit.Cm(4.302R)
        Me.groupFooterSection.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.subTotalPanel, Me.unitTaxLabelTextBox, Me.unitTaxTextBox, Me.totalPanel, Me.TextBox6, Me.TextBox8, Me.TextBox7, Me.TextBox3})
        Me.groupFooterSection.Name = "groupFooterSection"
        Me.groupFooterSection.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.groupFooterSection.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.groupFooterSection.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.groupFooterSection.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(1.7R)
        Me.groupFooterSection.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(1R)
        '
        'subTotalPanel
        '
        Me.subTotalPanel.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.subTotalLabelTextBox, Me.subTotalTextBox})
        Me.subTotalPanel.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.subTotalPanel.Name = "subTotalPanel"
        Me.subTotalPanel.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(18.2R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.subTotalPanel.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.subTotalPanel.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
        Me.subTotalPanel.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
        Me.subTotalPanel.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        Me.subTotalPanel.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.subTotalPanel.Style.BorderWidth.Top = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        '
        'subTotalLabelTextBox
        '
        Me.subTotalLabelTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(12.423R), Telerik.Reporting.Drawing.Unit.Cm(0.0R))
        Me.subTotalLabelTextBox.Name = "subTotalLabelTextBox"
        Me.subTotalLabelTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.077R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.subTotalLabelTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.subTotalLabelTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.subTotalLabelTextBox.Style.Font.Bold = True
        Me.subTotalLabelTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.subTotalLabelTextBox.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.subTotalLabelTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.subTotalLabelTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.subTotalLabelTextBox.Value = "Zw.-Summe"
        '
        'subTotalTextBox
        '
        Me.subTotalTextBox.Format = "{0:C2}"
        Me.subTotalTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(15.5R), Telerik.Reporting.Drawing.Unit.Cm(0.0R))
        Me.subTotalTextBox.Name = "subTotalTextBox"
        Me.subTotalTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.7R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.subTotalTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.subTotalTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.subTotalTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.subTotalTextBox.Style.Font.Bold = True
        Me.subTotalTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.subTotalTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.subTotalTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.subTotalTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.subTotalTextBox.Value = ""
        '
        'unitTaxLabelTextBox
        '
        Me.unitTaxLabelTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(12.401R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.unitTaxLabelTextBox.Name = "unitTaxLabelTextBox"
        Me.unitTaxLabelTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.099R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.unitTaxLabelTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.unitTaxLabelTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.unitTaxLabelTextBox.Style.Font.Bold = False
        Me.unitTaxLabelTextBox.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.unitTaxLabelTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.unitTaxLabelTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.unitTaxLabelTextBox.Value = "+ 7% MwSt.  "
        '
        'unitTaxTextBox
        '
        Me.unitTaxTextBox.Format = "{0:C2}"
        Me.unitTaxTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(15.5R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.unitTaxTextBox.Name = "unitTaxTextBox"
        Me.unitTaxTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.7R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.unitTaxTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.unitTaxTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.unitTaxTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.unitTaxTextBox.Style.Font.Bold = False
        Me.unitTaxTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.unitTaxTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.unitTaxTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.unitTaxTextBox.Value = ""
        '
        'totalPanel
        '
        Me.totalPanel.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.totalLabelTextBox, Me.totalTextBox})
        Me.totalPanel.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(2.1R))
        Me.totalPanel.Name = "totalPanel"
        Me.totalPanel.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(18.2R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.totalPanel.Style.BackgroundColor = System.Drawing.Color.Silver
        Me.totalPanel.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.totalPanel.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        '
        'totalLabelTextBox
        '
        Me.totalLabelTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(11.401R), Telerik.Reporting.Drawing.Unit.Cm(0.0R))
        Me.totalLabelTextBox.Name = "totalLabelTextBox"
        Me.totalLabelTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(4.099R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.totalLabelTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.totalLabelTextBox.Style.Font.Bold = True
        Me.totalLabelTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.totalLabelTextBox.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.totalLabelTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.totalLabelTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.totalLabelTextBox.Value = "Rechnungsbetrag"
        '
        'totalTextBox
        '
        Me.totalTextBox.Format = "{0:C2}"
        Me.totalTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(15.5R), Telerik.Reporting.Drawing.Unit.Cm(0.0R))
        Me.totalTextBox.Name = "totalTextBox"
        Me.totalTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.7R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.totalTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.totalTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.totalTextBox.Style.Font.Bold = True
        Me.totalTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.totalTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.totalTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.totalTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.totalTextBox.Value = ""
        '
        'TextBox6
        '
        Me.TextBox6.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(3.102R))
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(18.2R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.TextBox6.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.TextBox6.Style.Font.Bold = False
        Me.TextBox6.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.TextBox6.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox6.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox6.Value = "[Brief_postentext1]"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(12.401R), Telerik.Reporting.Drawing.Unit.Cm(1.4R))
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.099R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox8.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.TextBox8.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.TextBox8.Style.Font.Bold = False
        Me.TextBox8.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.TextBox8.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox8.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox8.Value = "+ 19% MwSt. "
        '
        'TextBox7
        '
        Me.TextBox7.Format = "{0:C2}"
        Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(15.5R), Telerik.Reporting.Drawing.Unit.Cm(1.4R))
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.7R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox7.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.TextBox7.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox7.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.TextBox7.Style.Font.Bold = False
        Me.TextBox7.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.TextBox7.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox7.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox7.Value = ""
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(3.702R))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(18.2R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.TextBox3.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.TextBox3.Style.Font.Bold = False
        Me.TextBox3.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.TextBox3.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox3.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox3.Value = "[Brief_postentext2]"
        '
        'groupHeaderSection
        '
        Me.groupHeaderSection.Height = Telerik.Reporting.Drawing.Unit.Cm(0.7R)
        Me.groupHeaderSection.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.itemsHeaderPanel})
        Me.groupHeaderSection.Name = "groupHeaderSection"
        Me.groupHeaderSection.PrintOnEveryPage = True
        Me.groupHeaderSection.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.groupHeaderSection.Style.Padding.Top = Telerik.Reporting.Drawing.Unit.Cm(0.0R)
        '
        'itemsHeaderPanel
        '
        Me.itemsHeaderPanel.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.ItemNrHeaderTextBox, Me.descriptionHeaderTextBox, Me.unitPriceHeaderTextBox, Me.lineTotalHeaderTextBox, Me.qtyHeaderTextBox, Me.TextBox12})
        Me.itemsHeaderPanel.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(0.0R))
        Me.itemsHeaderPanel.Name = "itemsHeaderPanel"
        Me.itemsHeaderPanel.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(18.2R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.itemsHeaderPanel.Style.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.itemsHeaderPanel.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.itemsHeaderPanel.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        '
        'ItemNrHeaderTextBox
        '
        Me.ItemNrHeaderTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.44R), Telerik.Reporting.Drawing.Unit.Cm(0.024R))
        Me.ItemNrHeaderTextBox.Name = "ItemNrHeaderTextBox"
        Me.ItemNrHeaderTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.06R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.ItemNrHeaderTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.ItemNrHeaderTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.ItemNrHeaderTextBox.Style.Color = System.Drawing.Color.DimGray
        Me.ItemNrHeaderTextBox.Style.Font.Bold = True
        Me.ItemNrHeaderTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.ItemNrHeaderTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.ItemNrHeaderTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.ItemNrHeaderTextBox.Value = "Artikel-Nr."
        '
        'descriptionHeaderTextBox
        '
        Me.descriptionHeaderTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(3.5R), Telerik.Reporting.Drawing.Unit.Cm(0.012R))
        Me.descriptionHeaderTextBox.Name = "descriptionHeaderTextBox"
        Me.descriptionHeaderTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(7.4R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.descriptionHeaderTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.descriptionHeaderTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.descriptionHeaderTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.descriptionHeaderTextBox.Style.Color = System.Drawing.Color.DimGray
        Me.descriptionHeaderTextBox.Style.Font.Bold = True
        Me.descriptionHeaderTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.descriptionHeaderTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.descriptionHeaderTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.descriptionHeaderTextBox.Value = "Beschreibung"
        '
        'unitPriceHeaderTextBox
        '
        Me.unitPriceHeaderTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(12.5R), Telerik.Reporting.Drawing.Unit.Cm(0.0R))
        Me.unitPriceHeaderTextBox.Name = "unitPriceHeaderTextBox"
        Me.unitPriceHeaderTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.62R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.unitPriceHeaderTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.unitPriceHeaderTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.unitPriceHeaderTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.unitPriceHeaderTextBox.Style.Color = System.Drawing.Color.DimGray
        Me.unitPriceHeaderTextBox.Style.Font.Bold = True
        Me.unitPriceHeaderTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.unitPriceHeaderTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.unitPriceHeaderTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.unitPriceHeaderTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.unitPriceHeaderTextBox.Value = "Einzelpreis"
        '
        'lineTotalHeaderTextBox
        '
        Me.lineTotalHeaderTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(15.2R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.lineTotalHeaderTextBox.Name = "lineTotalHeaderTextBox"
        Me.lineTotalHeaderTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.lineTotalHeaderTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.lineTotalHeaderTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.lineTotalHeaderTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.lineTotalHeaderTextBox.Style.Color = System.Drawing.Color.DimGray
        Me.lineTotalHeaderTextBox.Style.Font.Bold = True
        Me.lineTotalHeaderTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.lineTotalHeaderTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.lineTotalHeaderTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.lineTotalHeaderTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.lineTotalHeaderTextBox.Value = "Gesamt"
        '
        'qtyHeaderTextBox
        '
        Me.qtyHeaderTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0.001R), Telerik.Reporting.Drawing.Unit.Cm(0.0R))
        Me.qtyHeaderTextBox.Name = "qtyHeaderTextBox"
        Me.qtyHeaderTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.439R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.qtyHeaderTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.qtyHeaderTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.qtyHeaderTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.qtyHeaderTextBox.Style.Color = System.Drawing.Color.DimGray
        Me.qtyHeaderTextBox.Style.Font.Bold = True
        Me.qtyHeaderTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.qtyHeaderTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.qtyHeaderTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.qtyHeaderTextBox.Value = "Anzahl"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(10.9R), Telerik.Reporting.Drawing.Unit.Cm(0.024R))
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.6R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.TextBox12.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.TextBox12.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox12.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.TextBox12.Style.Color = System.Drawing.Color.DimGray
        Me.TextBox12.Style.Font.Bold = True
        Me.TextBox12.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.TextBox12.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.TextBox12.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox12.Value = "MwSt. %"
        '
        'pageHeaderSection
        '
        Me.pageHeaderSection.Height = Telerik.Reporting.Drawing.Unit.Inch(4.094R)
        Me.pageHeaderSection.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox29, Me.TextBox11, Me.TextBox14, Me.TextBox1, Me.TextBox2, Me.PictureBox1, Me.TextBox5, Me.PictureBox3})
        Me.pageHeaderSection.Name = "pageHeaderSection"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(8.599R))
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.2R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox29.Style.Font.Bold = True
        Me.TextBox29.Style.Font.Italic = False
        Me.TextBox29.Style.Font.Name = "Arial"
        Me.TextBox29.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.TextBox29.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox29.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox29.StyleName = "PageInfo"
        Me.TextBox29.Value = "Rechnung Nr.:"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(3.9R))
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(7.94R), Telerik.Reporting.Drawing.Unit.Cm(0.283R))
        Me.TextBox11.Style.Color = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.TextBox11.Style.Font.Bold = True
        Me.TextBox11.Style.Font.Italic = False
        Me.TextBox11.Style.Font.Name = "Arial"
        Me.TextBox11.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.TextBox11.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox11.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox11.StyleName = "PageInfo"
        Me.TextBox11.Value = "[Brief_absender]"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(4.3R))
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(8.3R), Telerik.Reporting.Drawing.Unit.Cm(3.705R))
        Me.TextBox14.Style.Font.Italic = False
        Me.TextBox14.Style.Font.Name = "Arial"
        Me.TextBox14.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.TextBox14.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox14.StyleName = "PageInfo"
        Me.TextBox14.Value = " "
        '
        'TextBox1
        '
        Me.TextBox1.Format = "{0:d}"
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(16.4R), Telerik.Reporting.Drawing.Unit.Cm(8.599R))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.5R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox1.Style.Font.Name = "Arial"
        Me.TextBox1.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.2R)
        Me.TextBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox1.Value = "=Fields.[Datum]"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(4.9R), Telerik.Reporting.Drawing.Unit.Cm(8.599R))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.6R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox2.Style.Font.Bold = True
        Me.TextBox2.Style.Font.Name = "Arial"
        Me.TextBox2.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.2R)
        Me.TextBox2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox2.Value = " "
        '
        'PictureBox1
        '
        Me.PictureBox1.Docking = Telerik.Reporting.DockingStyle.Top
        Me.PictureBox1.ImageAlignment = Telerik.Reporting.Drawing.ImageAlignment.Default
        Me.PictureBox1.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.PictureBox1.MimeType = ""
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(21R), Telerik.Reporting.Drawing.Unit.Cm(3.9R))
        Me.PictureBox1.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.Stretch
        Me.PictureBox1.Style.BackgroundImage.MimeType = ""
        Me.PictureBox1.Style.BackgroundImage.Repeat = Telerik.Reporting.Drawing.BackgroundRepeat.Repeat
        Me.PictureBox1.Value = ""
        '
        'TextBox5
        '
        Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.6R), Telerik.Reporting.Drawing.Unit.Cm(9.5R))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(8.3R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox5.Style.Font.Name = "Arial"
        Me.TextBox5.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.2R)
        Me.TextBox5.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox5.Value = "Wir berechnen für"
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(14.0R), Telerik.Reporting.Drawing.Unit.Cm(3.9R))
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(7.0R), Telerik.Reporting.Drawing.Unit.Cm(4.5R))
        Me.PictureBox3.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.Stretch
        '
        'detailSection1
        '
        Me.detailSection1.Height = Telerik.Reporting.Drawing.Unit.Inch(0.236R)
        Me.detailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.itemNrTextBox, Me.itemDescriptionTextBox, Me.unitPriceTextBox, Me.lineTotalTextBox, Me.qtyTextBox, Me.TextBox15})
        Me.detailSection1.Name = "detailSection1"
        Me.detailSection1.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.detailSection1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.detailSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
        Me.detailSection1.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.detailSection1.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        Me.detailSection1.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(1.7R)
        Me.detailSection1.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(1R)
        '
        'itemNrTextBox
        '
        Me.itemNrTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.439R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.itemNrTextBox.Name = "itemNrTextBox"
        Me.itemNrTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.061R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.itemNrTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.itemNrTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.itemNrTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.itemNrTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.itemNrTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.itemNrTextBox.Value = "=Fields.[Artikel-Nr]"
        '
        'itemDescriptionTextBox
        '
        Me.itemDescriptionTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(3.5R), Telerik.Reporting.Drawing.Unit.Cm(0.012R))
        Me.itemDescriptionTextBox.Multiline = True
        Me.itemDescriptionTextBox.Name = "itemDescriptionTextBox"
        Me.itemDescriptionTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(7.4R), Telerik.Reporting.Drawing.Unit.Cm(0.588R))
        Me.itemDescriptionTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.itemDescriptionTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.itemDescriptionTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.itemDescriptionTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.itemDescriptionTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.itemDescriptionTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.itemDescriptionTextBox.Value = "=Fields.[Artikeltext1]"
        '
        'unitPriceTextBox
        '
        Me.unitPriceTextBox.Format = "{0:C2}"
        Me.unitPriceTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(12.5R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.unitPriceTextBox.Name = "unitPriceTextBox"
        Me.unitPriceTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.62R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.unitPriceTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.unitPriceTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.unitPriceTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.unitPriceTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.unitPriceTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.unitPriceTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.unitPriceTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.unitPriceTextBox.Value = "=Fields.[Einzelpreis]"
        '
        'lineTotalTextBox
        '
        Me.lineTotalTextBox.Format = "{0:C2}"
        Me.lineTotalTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(15.5R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.lineTotalTextBox.Name = "lineTotalTextBox"
        Me.lineTotalTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.7R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.lineTotalTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.lineTotalTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.lineTotalTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.lineTotalTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.lineTotalTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.lineTotalTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.lineTotalTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.lineTotalTextBox.Value = "=(Fields.[Anzahl] * Fields.[Einzelpreis])"
        '
        'qtyTextBox
        '
        Me.qtyTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0.012R))
        Me.qtyTextBox.Name = "qtyTextBox"
        Me.qtyTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.439R), Telerik.Reporting.Drawing.Unit.Cm(0.588R))
        Me.qtyTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.qtyTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.qtyTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.qtyTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.qtyTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.qtyTextBox.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.qtyTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.qtyTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.qtyTextBox.Value = "=Fields.[Anzahl]"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(10.9R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.6R), Telerik.Reporting.Drawing.Unit.Cm(0.588R))
        Me.TextBox15.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.TextBox15.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox15.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.0R)
        Me.TextBox15.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.TextBox15.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.TextBox15.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox15.Value = "=Fields.[MWST]"
        '
        'pageFooterSection1
        '
        Me.pageFooterSection1.Height = Telerik.Reporting.Drawing.Unit.Inch(1.89R)
        Me.pageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox4, Me.PictureBox2, Me.TextBox50, Me.TextBox9, Me.TextBox10})
        Me.pageFooterSection1.Name = "pageFooterSection1"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(16.4R), Telerik.Reporting.Drawing.Unit.Cm(0.3R))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.5R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.TextBox4.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.2R)
        Me.TextBox4.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox4.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox4.Value = "Seite {[PageNumber]} von {[PageCount]}"
        '
        'PictureBox2
        '
        Me.PictureBox2.Docking = Telerik.Reporting.DockingStyle.Bottom
        Me.PictureBox2.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(1.95R))
        Me.PictureBox2.MimeType = ""
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(21R), Telerik.Reporting.Drawing.Unit.Cm(2.85R))
        Me.PictureBox2.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.Stretch
        Me.PictureBox2.Style.BackgroundImage.MimeType = ""
        Me.PictureBox2.Style.BackgroundImage.Repeat = Telerik.Reporting.Drawing.BackgroundRepeat.Repeat
        Me.PictureBox2.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0R)
        Me.PictureBox2.Value = ""
        '
        'TextBox50
        '
        Me.TextBox50.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(0.3R))
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(13R), Telerik.Reporting.Drawing.Unit.Cm(0.25R))
        Me.TextBox50.Style.Color = System.Drawing.Color.Black
        Me.TextBox50.Style.Font.Italic = False
        Me.TextBox50.Style.Font.Name = "Arial"
        Me.TextBox50.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.TextBox50.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox50.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox50.StyleName = "PageInfo"
        Me.TextBox50.Value = "[Brief_zahlung1]"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(13R), Telerik.Reporting.Drawing.Unit.Cm(0.3R))
        Me.TextBox9.Style.Color = System.Drawing.Color.Black
        Me.TextBox9.Style.Font.Italic = False
        Me.TextBox9.Style.Font.Name = "Arial"
        Me.TextBox9.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.TextBox9.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox9.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox9.StyleName = "PageInfo"
        Me.TextBox9.Value = "[Brief_zahlung2]"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.701R), Telerik.Reporting.Drawing.Unit.Cm(1.2R))
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(15.499R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.TextBox10.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.TextBox10.Style.Font.Bold = False
        Me.TextBox10.Style.Font.Italic = True
        Me.TextBox10.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.TextBox10.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox10.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox10.Value = "[Brief_dsgvo]"
        '
        'dataSource1
        '
        Me.dataSource1.ConnectionString = "PeldaTec.My.MySettings.PELDATECConnectionString2"
        Me.dataSource1.Name = "dataSource1"
        '
        'Report2
        '
        Me.Culture = New System.Globalization.CultureInfo("de-DE")
        group1.GroupFooter = Me.groupFooterSection
        group1.GroupHeader = Me.groupHeaderSection
        group1.Name = "group"
        Me.Groups.AddRange(New Telerik.Reporting.Group() {group1})
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.groupHeaderSection, Me.groupFooterSection, Me.pageHeaderSection, Me.detailSection1, Me.pageFooterSection1})
        Me.Name = "Report2"
        Me.PageSettings.ContinuousPaper = False
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins = New Telerik.Reporting.Drawing.MarginsU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        styleRule1.Selectors.AddRange(New Telerik.Reporting.Drawing.ISelector() {New Telerik.Reporting.Drawing.TypeSelector(GetType(Telerik.Reporting.TextItemBase)), New Telerik.Reporting.Drawing.TypeSelector(GetType(Telerik.Reporting.HtmlTextBox))})
        styleRule1.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        styleRule1.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        styleRule2.Selectors.AddRange(New Telerik.Reporting.Drawing.ISelector() {New Telerik.Reporting.Drawing.TypeSelector(GetType(Telerik.Reporting.TextItemBase)), New Telerik.Reporting.Drawing.TypeSelector(GetType(Telerik.Reporting.HtmlTextBox))})
        styleRule2.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        styleRule2.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.StyleSheet.AddRange(New Telerik.Reporting.Drawing.StyleRule() {styleRule1, styleRule2})
        Me.UnitOfMeasure = Telerik.Reporting.Drawing.UnitType.Cm
        Me.Width = Telerik.Reporting.Drawing.Unit.Cm(21R)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' These designer fields are created in InitializeComponent and are then written by name in the
    ''' constructor, so renaming an item means updating both places.
    ''' </summary>
    Friend WithEvents pageHeaderSection As Telerik.Reporting.PageHeaderSection
    Friend WithEvents detailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents itemNrTextBox As Telerik.Reporting.TextBox
    Friend WithEvents itemDescriptionTextBox As Telerik.Reporting.TextBox
    Friend WithEvents qtyTextBox As Telerik.Reporting.TextBox
    Friend WithEvents unitPriceTextBox As Telerik.Reporting.TextBox
    Friend WithEvents lineTotalTextBox As Telerik.Reporting.TextBox
    Friend WithEvents pageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents groupHeaderSection As Telerik.Reporting.GroupHeaderSection
    Friend WithEvents itemsHeaderPanel As Telerik.Reporting.Panel
    Friend WithEvents ItemNrHeaderTextBox As Telerik.Reporting.TextBox
    Friend WithEvents descriptionHeaderTextBox As Telerik.Reporting.TextBox
    Friend WithEvents qtyHeaderTextBox As Telerik.Reporting.TextBox
    Friend WithEvents unitPriceHeaderTextBox As Telerik.Reporting.TextBox
    Friend WithEvents lineTotalHeaderTextBox As Telerik.Reporting.TextBox
    Friend WithEvents groupFooterSection As Telerik.Reporting.GroupFooterSection
    Friend WithEvents totalPanel As Telerik.Reporting.Panel
    Friend WithEvents totalLabelTextBox As Telerik.Reporting.TextBox
    Friend WithEvents totalTextBox As Telerik.Reporting.TextBox
    ''' <summary>
    ''' TextBox29 holds the number label ("Rechnung Nr.:" by default) and TextBox2 holds the number
    ''' itself, set from the R, A or L prefix logic.
    ''' </summary>
    Friend WithEvents TextBox29 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox14 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Bound to the Datum field with the short date format, so it shows the position date, not the
    ''' printing date.
    ''' </summary>
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents PictureBox1 As Telerik.Reporting.PictureBox
    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    Friend WithEvents PictureBox2 As Telerik.Reporting.PictureBox
    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' TextBox50 and TextBox9 are the two payment lines in the page footer, loaded from
    ''' Brief_zahlung1 and Brief_zahlung2.
    ''' </summary>
    Friend WithEvents TextBox50 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox9 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' TextBox12, the header, and TextBox15, the detail cell bound to MWST, make up the VAT column
    ''' that the no-tax and delivery-note blocks blank or hide.
    ''' </summary>
    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox15 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Holds the "Zw.-Summe" label and the net subtotal at the top of the group footer; it is
    ''' hidden as a whole when there is no tax.
    ''' </summary>
    Friend WithEvents subTotalPanel As Telerik.Reporting.Panel
    Friend WithEvents subTotalLabelTextBox As Telerik.Reporting.TextBox
    Friend WithEvents subTotalTextBox As Telerik.Reporting.TextBox
    Friend WithEvents unitTaxLabelTextBox As Telerik.Reporting.TextBox
    Friend WithEvents unitTaxTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents dataSource1 As Telerik.Reporting.SqlDataSource
    ''' <summary>
    ''' The upper right image, loaded from the Brief_oben_rechts entry and cleared in blank modes
    ''' but never hidden.
    ''' </summary>
    Friend WithEvents PictureBox3 As Telerik.Reporting.PictureBox
End Class
