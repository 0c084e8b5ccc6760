' Builds a Telerik report page for one document number (`MainForm1.AktReNr`) in its constructor,
' with the price and tax columns hidden and the heading texts set to "Lieferschein Nr." and "Wir
' liefern Ihnen". It loads the letterhead images and the fixed letter texts from `Konfiguration`
' through `feldreadMySQL`. It composes the recipient address from `Kontaktliste` and
' `Sonstigedaten` for `MainForm1.KontaktNr`. It then picks one of four SELECT statements and loads
' the matching `Rechnungen` rows into `dt2` through `Load_TabledataMySql`. Tax sums for the 7 and
' 19 rates are then computed from `dt2`. These sums only decide which tax and total boxes stay
' visible.
Imports System.ComponentModel
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Globalization

Public Class Report6a

    ''' <summary>
    ''' Shared database helper that every lookup and the row load go through.
    ''' </summary>
    Dim oDBClasses As New DBClasses()
    ''' <summary>
    ''' Class-level loop counter, reused by the row loop in the constructor.
    ''' </summary>
    Dim i As Integer

    Public Sub New()
        Dim mailadresse, zahlungsweise, kontaktid_bank, kontaktid_sons, firma_zusatz, sqlstring, filter, adresse_zusatz, adresse_zusatz2 As String

        Dim dataAdapter As New Devart.Data.MySql.MySqlDataAdapter()
        Dim ds As New DataSet()
        Dim dt As New DataTable()
        Dim dt2 As New DataTable()
        Dim CSQL As Devart.Data.MySql.MySqlConnection
        Dim selectCommand As String
        Dim result As String


        Dim commandBuilder As New Devart.Data.MySql.MySqlCommandBuilder()
        'This call is required by the designer.
        InitializeComponent()

        Dim total, total2, total3, NetAmount, NetAmount19, NetAmount7 As Double
        Dim nurBriefkopf As Boolean

        ' Any of these three print modes marks the output as letterhead-only.
        If MainForm1.LPrint_Blanko = True Or MainForm1.LPrint = True Or MainForm1.LSDruck = True Then
            ' nur Briefkopf
            nurBriefkopf = True
        End If

        Try
            ' A path without ":\" is taken as relative. For example, "\bilder\kopf.png" becomes
            ' the application directory followed by "/bilder/kopf.png", with every backslash
            ' turned into a slash. A path with a drive letter is used unchanged. The same config
            ' value is read twice, once for the test and once for the load.
            If InStr(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Briefkopf_oben'", "docpath"), ":\") = 0 Then
                PictureBox1.Value = Image.FromFile(Replace(My.Application.Info.DirectoryPath & oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Briefkopf_oben'", "docpath"), "\", "/"))
            Else
                PictureBox1.Value = Image.FromFile(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Briefkopf_oben'", "docpath"))
            End If

            If InStr(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_oben_rechts'", "docpath"), ":\") = 0 Then
                PictureBox3.Value = Image.FromFile(Replace(My.Application.Info.DirectoryPath & oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_oben_rechts'", "docpath"), "\", "/"))
            Else
                PictureBox3.Value = Image.FromFile(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_oben_rechts'", "docpath"))
            End If

            If InStr(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brieffuss_unten'", "docpath"), ":\") = 0 Then
                PictureBox2.Value = Image.FromFile(Replace(My.Application.Info.DirectoryPath & oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brieffuss_unten'", "docpath"), "\", "/"))
            Else
                PictureBox2.Value = Image.FromFile(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brieffuss_unten'", "docpath"))
            End If
        Catch ex As Exception
            ' A missing or unreadable image file only shows a message. The constructor goes on, so
            ' the report still renders without the logos.
            MessageBox.Show("Fehler beim  öffnen der Briefbogendateien (Logo etc.): " & ex.Message)
        End Try




        ' In blank print modes the images loaded above are discarded again. The footer box is also
        ' hidden so it takes no space.
        If MainForm1.VA_RPrint_Blanko = True Or MainForm1.RPrint_Blanko = True Or MainForm1.LPrint_Blanko = True Then
            PictureBox1.Value = Nothing
            PictureBox2.Value = Nothing
            PictureBox3.Value = Nothing
            PictureBox2.Visible = False
        End If


        ' Each text box gets the `docpath` value of the named `Konfiguration` row. `TextBox50` and
        ' `TextBox9` are overwritten again further down.
        TextBox11.Value = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_absender'", "docpath")

        TextBox10.Value = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_dsgvo'", "docpath")

        TextBox6.Value = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_postentext1'", "docpath")
        TextBox3.Value = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_postentext2'", "docpath")
        TextBox50.Value = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_zahlung1'", "docpath")
        TextBox9.Value = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Brief_zahlung2'", "docpath")

        ' When both name parts are empty, this leaves a single space. The Trim check below catches
        ' that case.
        TextBox14.Value = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Vorname") & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Name")

        If Trim(TextBox14.Value) = "" Then
            ' Company and company suffix are joined with CR+LF. The lines added after this one use
            ' only LF.
            TextBox14.Value = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma") & Chr(13) & Chr(10) & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma_Zusatz")
        End If

        TextBox14.Value = TextBox14.Value & Chr(10)
        adresse_zusatz = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Adresse_Zusatz")
        adresse_zusatz2 = oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", MainForm1.KontaktNr, "Adresse Zusatz2")
        '  Adresszusatz kann auch in erster oder zweiter Zeile der Adress stehen
        If adresse_zusatz <> "" Then
            adresse_zusatz = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Adresse") & Chr(13) & Chr(10) & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Adresse_Zusatz")
        Else
            adresse_zusatz = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Adresse")
        End If
        ' A non-empty `Adresse Zusatz2` from `Sonstigedaten` is added as one more line under the
        ' street block.
        If adresse_zusatz2 <> "" Then
            adresse_zusatz = adresse_zusatz & Chr(10) & adresse_zusatz2
        Else
            ' Ende nur für die Post das Adress zusatz2 aufgenommen wird
            ' aktuell die Gewerksbezeichnung
        End If

        ' Trim removes leading and trailing blanks from the whole street block, including any
        ' trailing line break left by an empty suffix.
        TextBox14.Value = TextBox14.Value & Trim(adresse_zusatz) & Chr(10)

        TextBox14.Value = TextBox14.Value & Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "PLZ")) & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Ort") & Chr(10)
        TextBox14.Value = TextBox14.Value & Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Land"))

        ' The displayed number is the current document number with an "L" prefix.
        TextBox2.Value = "L" & MainForm1.AktReNr
        filter = ""

        CSQL = Nothing

        ' The XXX, YYY, ZZZ and PPP placeholders in the stored connection string are replaced with
        ' the server, database, port and password from the login form. This connection is opened
        ' before the table loader runs and closed after it.
        CSQL = New Devart.Data.MySql.MySqlConnection(Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString2, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        CSQL.Open()

        kontaktid_bank = oDBClasses.feldreadMySQL("Bankdaten", "KontaktID", MainForm1.KontaktNr, "id")
        kontaktid_sons = oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", MainForm1.KontaktNr, "id")
        ' Rechnungsnummer für den SQL-Text maskieren
        Dim reNrSql As String = Replace(Replace(CStr(MainForm1.AktReNr), "\", "\\"), "'", "''")
        ' das ist die richtig Zeile  MwSt. im Kopf der Spalte 
        selectCommand = ("Select Rechnungen.RENR, Rechnungen.PosNR, Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, Rechnungen.Datum, Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  Rechnungen.Artikeltext end as Artikeltext1, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, Rechnungen.MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz,Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID Where Rechnungen.RENR = '" & reNrSql & "'  Order By Rechnungen.PosNR")
        ' The INNER JOINs would drop every row of a contact without a matching `Bankdaten` or
        ' `Sonstigedaten` row. So the two extra tables are joined only when their `id` lookup came
        ' back non-empty.
        If kontaktid_bank <> "" And kontaktid_sons <> "" Then
            selectCommand = ("Select Rechnungen.RENR, Rechnungen.PosNR, Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, Rechnungen.Datum, Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  Rechnungen.Artikeltext end as Artikeltext1, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, Rechnungen.MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz,Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Bankdaten.Zahlungsweise, Sonstigedaten.`Adresse Zusatz2` From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID INNER Join Bankdaten On Rechnungen.KontaktID = Bankdaten.KontaktID INNER Join Sonstigedaten On Rechnungen.KontaktID = Sonstigedaten.KontaktID Where Rechnungen.RENR = '" & reNrSql & "'  Order By Rechnungen.PosNR")
        End If
        ' Only `Sonstigedaten` exists, so only `Adresse Zusatz2` is added to the base columns.
        If kontaktid_bank = "" And kontaktid_sons <> "" Then
            selectCommand = ("Select Rechnungen.RENR, Rechnungen.PosNR, Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, Rechnungen.Datum, Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  Rechnungen.Artikeltext end as Artikeltext1, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, Rechnungen.MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz,Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Sonstigedaten.`Adresse Zusatz2` From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID INNER Join Sonstigedaten On Rechnungen.KontaktID = Sonstigedaten.KontaktID Where Rechnungen.RENR = '" & reNrSql & "' Order By Rechnungen.PosNR")
        End If
        ' Only `Bankdaten` exists, so only `Zahlungsweise` is added to the base columns.
        If kontaktid_bank <> "" And kontaktid_sons = "" Then
            selectCommand = ("Select Rechnungen.RENR, Rechnungen.PosNR, Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, Rechnungen.Datum, Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  Rechnungen.Artikeltext end as Artikeltext1, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, Rechnungen.MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz,Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Bankdaten.Zahlungsweise From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID INNER Join Bankdaten On Rechnungen.KontaktID = Bankdaten.KontaktID Where Rechnungen.RENR = '" & reNrSql & "'  Order By Rechnungen.PosNR")
        End If
        ' Finally closes and disposes the connection even when loading throws.
        Try
            ' Rows are loaded into `dt2` with an empty filter.
            oDBClasses.Load_TabledataMySql(selectCommand, dt2, Nothing, filter)
        Finally
            CSQL.Close()
            CSQL.Dispose()
        End Try

        ' `total` collects tax at rate 7 and `total2` at rate 19. `total3` is never added to.
        total = 0
        total2 = 0
        total3 = 0

        For i = 0 To dt2.Rows.Count - 1
            ' Rows whose `Einzelpreis` came back NULL, meaning zero-price text lines, add nothing
            ' to any sum.
            If Not IsDBNull(dt2.Rows(i).Item("Einzelpreis")) Then
                NetAmount = NetAmount + dt2.Rows(i).Item("Nettobetrag")

                ' The rate is matched by its exact string form, so a value such as "7.00" matches
                ' neither branch. For example, a row with `Nettobetrag` 100 and `Bruttobetrag` 119
                ' at "19" adds 19 to `total2`.
                If dt2.Rows(i).Item("MWST").ToString = "7" Then
                    total = total + dt2.Rows(i).Item("Bruttobetrag") - dt2.Rows(i).Item("Nettobetrag")
                End If
                If dt2.Rows(i).Item("MWST").ToString = "19" Then
                    total2 = total2 + dt2.Rows(i).Item("Bruttobetrag") - dt2.Rows(i).Item("Nettobetrag")
                End If

            End If
        Next

        ' With no tax at either rate, the tax labels, the tax values and the subtotal panel are
        ' cleared or hidden.
        If total = 0 And total2 = 0 Then
            TextBox12.Value = ""
            TextBox15.Value = ""
            subTotalPanel.Visible = False
            TextBox8.Visible = False
            TextBox7.Visible = False
            unitTaxLabelTextBox.Visible = False
            unitTaxTextBox.Visible = False
        End If

        ' German number format with a comma as the decimal separator.
        Dim numberFormat As NumberFormatInfo = New CultureInfo("de-DE").NumberFormat
        numberFormat.CurrencyDecimalSeparator = ","

        ' From here on the sums, unit prices, line totals and payment text are hidden or blanked
        ' whatever the sums are. Only the headings and the retention-of-title sentence are set.
        subTotalTextBox.Visible = False

        unitTaxTextBox.Visible = False
        TextBox7.Visible = False
        totalTextBox.Visible = False
        TextBox5.Value = "Wir liefern Ihnen"
        TextBox29.Value = "Lieferschein Nr."
        ' Replaces the `Brief_zahlung1` text loaded from `Konfiguration` earlier.
        TextBox50.Value = "Die Ware bleibt bis zur vollständigen Bezahlung unser Eigentum."

        TextBox9.Value = ""
        totalLabelTextBox.Value = ""
        lineTotalHeaderTextBox.Visible = False
        lineTotalTextBox.Visible = False
        unitPriceHeaderTextBox.Visible = False
        unitPriceTextBox.Visible = False
        TextBox12.Visible = False
        TextBox15.Visible = False
        TextBox6.Visible = False
        totalTextBox.Visible = False


        ' A rate with a zero sum has its label and value boxes hidden: 7 maps to the `unitTax`
        ' pair, and 19 maps to `TextBox7`/`TextBox8`.
        If total = 0 Then
            unitTaxLabelTextBox.Visible = False
            unitTaxTextBox.Visible = False
        End If
        If total2 = 0 Then
            TextBox7.Visible = False
            TextBox8.Visible = False
        End If

    End Sub

End Class
