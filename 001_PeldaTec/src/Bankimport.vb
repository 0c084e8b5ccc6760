Imports System.IO
Imports programmersdigest.MT940Parser
Imports Devart.Data.MySql
Imports System.Configuration

''' <summary>
''' Reads an MT940 statement file (.STA) and shows in a grid which booking lines would become
''' donations. On import it writes them to Spenden, and adds a Kontaktliste entry when no contact
''' matches the payer. RadButton2 picks the file and runs the preview. RadButton1 repeats the same
''' filtering, performs the inserts and then records the import date per account in Lastimport.
''' </summary>
Public Class Bankimport
    ''' <summary>
    ''' Path of the statement file chosen in RadButton2_Click, or empty when the dialog was
    ''' cancelled. RadButton1_Click reads it directly, so the import uses whatever file was chosen
    ''' last.
    ''' </summary>
    Dim fileName As String
    Dim pathout As String
    ''' <summary>
    ''' Shared database helper. Here its feldreadMySQL(table, keyfield, keyvalue, field) calls serve
    ''' as single-value lookups. A non-empty return from ExecSQLSQLMySqlParams is treated by this
    ''' form as an error text.
    ''' </summary>
    Dim oDBClasses As New DBClasses
    ''' <summary>
    ''' Opened at the start of each import click. Feldread_KontaktID runs its query on this
    ''' connection, so it may only be called after RadButton1_Click has opened it.
    ''' </summary>
    Dim oleConn1 As MySqlConnection
    ''' <summary>
    ''' Preview table, rebuilt by Vorschau and bound to RadGridView1. row is the scratch row used
    ''' while filling it.
    ''' </summary>
    Dim dt As New DataTable
    Dim row As DataRow


    ''' <summary>
    ''' Import run. Each statement line passes the same filters as in Vorschau, and surviving lines
    ''' are inserted one by one. The first failed statement stops both loops and jumps to Ende. The
    ''' final status or error text is written into RadTextBox2.
    ''' </summary>
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click

        Cursor = System.Windows.Forms.Cursors.WaitCursor

        oleConn1 = Nothing

        ' The stored connection string holds the placeholders XXX, YYY, ZZZ and PPP. These are
        ' replaced by server, database name, port and password from LoginForm1 before the
        ' connection is opened.
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()

        Dim AntwortDB_Change_Kontakt As String
        Try

            Dim pathin As String = fileName
            ' Temporary copy path: the Clientpfad setting with "peldatec.ini" swapped for
            ' "peldatec_tmp", then "_", the current time text and ".STA". In Now.ToString dots,
            ' colons and slashes are dropped and spaces become underscores, so a time part
            ' 14:03:07 turns into 140307. This gives one file name per second.
            Dim pathout As String = Replace(System.Configuration.ConfigurationManager.AppSettings("Clientpfad"), "peldatec.ini", "peldatec_tmp") & "_" & Replace(Replace(Replace(Replace(Now.ToString(), ".", ""), " ", "_"), ":", ""), "/", "") & ".STA"
            Dim strSQL As String
            Dim strSQL_K As String = ""
            AntwortDB_Change_Kontakt = ""
            Dim AntwortDB_Change As String = ""
            Dim AntwortDB As String
            Dim Kampagnen_ID As String
            ' Holds the string "0" until the first statement supplies the facility id. It is
            ' concatenated unquoted into the INSERT text.
            Dim Einrichtung_id As String = 0
            Dim Konto_Import As String = ""

            Dim Motive As String
            Dim Payer_Konto As String
            Dim Payer_BLZ As String
            Dim Payer_Name As String
            Dim Payer_Anrede_Titel As String
            Dim Payer_Vorname As String
            Dim Payer_Nachname As String
            Dim Payer_Strasse As String
            Dim Payer_PLZ As String
            Dim Payer_Ort As String
            Dim Kontaktliste As String

            Dim Zahlungsmethode_id As String
            Dim Spendenart_id As String

            Dim sAMount As String
            Dim sTag_Der_Zuwendung As String = ""
            Dim sAll As String

            'check first 3 characters in file
            Dim LFZ As String   'ist LFZ "-" wird die erste Zeile in der Originaldatei verschluckt und es muss eine neue Datei erzeugt werden.
            Dim LFZ_Statement_cr_lfd_Datensatz As Integer = 0
            Dim NewImportfile As Boolean = True
            Dim NewImportfile_needed As Boolean = False
            ' Only the first line is inspected. If it is not exactly "-", the whole file is copied
            ' to pathout with a "-" line in front, and the parser reads the copy instead. A file
            ' whose first line already is "-" is parsed as it stands. An empty file never enters
            ' the loop and is parsed unchanged.
            Using objReader As New System.IO.StreamReader(pathin)
                Do While objReader.Peek() >= 0
                    LFZ = objReader.ReadLine()
                    If LFZ <> "-" Then
                        NewImportfile_needed = True
                        'neue Datei erzeugen und starten
                        Using objWriter As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(pathout, False)
                            objWriter.WriteLine("-")
                            objWriter.WriteLine(LFZ)
                            ' The copy continues from the same reader, so every line after the
                            ' first is written behind it in its original order.
                            Do While objReader.Peek() >= 0
                                LFZ = objReader.ReadLine()
                                objWriter.WriteLine(LFZ)
                            Loop
                        End Using
                        pathin = pathout
                    End If
                    ' Leaves after the first line in every case; the Do While only keeps an empty
                    ' file from being read.
                    Exit Do
                Loop
            End Using


            LFZ_Statement_cr_lfd_Datensatz = 0

            'Datei durchlaufen
            Dim LFZ_Datensatz As Integer = 0
            Dim LFZ_Datensatz1 As Integer = 0
            ' Id of the campaign whose trimmed Bezeichnung is 'Bankimport'. Every donation from
            ' this run is booked to it.
            Kampagnen_ID = oDBClasses.feldreadMySQL("Kampagnen", "LTRIM_ORACLE(RTRIM_ORACLE(Bezeichnung))", "'Bankimport'", "id")

            Using parser = New Parser(pathin)
                For Each s As Statement In parser.Parse()
                    'volle MT940 Antwort
                    LFZ_Datensatz = LFZ_Datensatz + 1
                    ' The facility is resolved from the first statement only. Later statements in
                    ' the same file reuse its Einrichtung_id and Konto_Import.
                    If LFZ_Datensatz = 1 Then
                        Einrichtung_id = 0
                        ' The account identification is split at "/", and the part after the first
                        ' slash is looked up in Einrichtung.Spendenkonto; "ABC/123" looks up 123.
                        ' An identification without "/" makes sKonto(1) raise, which the Catch
                        ' below reports.
                        Dim sKonto = Split(s.AccountIdentification.ToString, "/")
                        'statement antwort
                        Einrichtung_id = oDBClasses.feldreadMySQL("Einrichtung", "Spendenkonto", sKonto(1), "id")
                        ' The full identification, including the part before the slash, is the key
                        ' of this account's Lastimport row.
                        Konto_Import = s.AccountIdentification.ToString()
                        ' No facility has that Spendenkonto, so nothing is imported and the method
                        ' returns with this message.
                        If Einrichtung_id = "" Then
                            RadTextBox2.Text = "Importergebnis: Bankkonto nicht gefunden. Feld 'Spendenkonto' in 'Tab. Einrichtungen' "
                            RadTextBox2.Refresh()
                            Cursor = System.Windows.Forms.Cursors.Default
                            Exit Sub
                        End If
                    End If


                    ' Each booking line is classified by substrings of its posting text. The tests
                    ' run in sequence, so a later match overrides an earlier one.
                    For i As Integer = 0 To s.Lines.Count - 1
                        Motive = s.Lines(i).InformationToOwner.PostingText.ToString
                        Zahlungsmethode_id = 0
                        Spendenart_id = 0
                        ' Credit transfers get the method 'Überweisung'. Pairing GUTSCHR. or
                        ' GUTSCHRIFT with "BERWEISUNG" catches both the UEBERWEISUNG and the
                        ' ÜBERWEISUNG spelling. A line matching none of these or the tests below
                        ' keeps method "0" and is skipped.
                        If (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "GUTSCHR. UEBERWEISUNG") > 0) Or
                           (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "GUTSCHR.") > 0 And InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "BERWEISUNG") > 0) Or
                           (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "GUTSCHRIFT UEBERWEISUNG") > 0) Or
                           (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "GUTSCHRIFT") > 0 And InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "BERWEISUNG") > 0) Or
                           (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "GUTSCHRIFT SPENDE") > 0) Or
                           (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "ECHTZEIT-GUTSCHRIFT") > 0) Or
                           (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SEPA-GUTSCHRIFT") > 0) Or
                           (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SEPA ECHTZEITUEBERWEISUNG") > 0) Or
                           (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SEPA ECHTZEITÜBERWEISUNG") > 0) Or
                           (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SEPA ECHTZEIT") > 0) Or
                           (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SEPA-ECHTZEIT") > 0) Then
                            'ÜBERWEISUNG EINMALIG

                            Zahlungsmethode_id = oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'Überweisung'", "id")

                        End If
                        ' Default donation type. The standing-order and direct-debit tests below
                        ' replace it with 'Dauerspende'. It is looked up for every line, including
                        ' lines skipped a moment later.
                        Spendenart_id = oDBClasses.feldreadMySQL("Spendenart", "Spendenart", "'Einzelspende'", "id")

                        ' The text "GUTSCHR. UEBERW. DAUERAUFTR" does not contain "BERWEISUNG". So
                        ' only this test gives such a line a method: Dauerauftrag, with type
                        ' Dauerspende.
                        If InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "GUTSCHR. UEBERW. DAUERAUFTR") > 0 Then
                            Zahlungsmethode_id = oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'Dauerauftrag'", "id")
                            Spendenart_id = oDBClasses.feldreadMySQL("Spendenart", "Spendenart", "'Dauerspende'", "id")
                        End If
                        If InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "GUTSCHR. ÜBERW. DAUERAUFTR") > 0 Then
                            Zahlungsmethode_id = oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'Dauerauftrag'", "id")
                            Spendenart_id = oDBClasses.feldreadMySQL("Spendenart", "Spendenart", "'Dauerspende'", "id")
                        End If
                        If InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "GUTSCHRIFT ÜBERWEISUNG DAUE") > 0 Then
                            Zahlungsmethode_id = oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'Dauerauftrag'", "id")
                            Spendenart_id = oDBClasses.feldreadMySQL("Spendenart", "Spendenart", "'Dauerspende'", "id")
                        End If

                        ' Batch direct-debit collections count as Lastschrift/Dauerspende. The
                        ' same posting text later decides how the payer name and the contact are
                        ' found.
                        If InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SAMMEL-LS-EINZUG") > 0 Then
                            Zahlungsmethode_id = oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'Lastschrift'", "id")
                            Spendenart_id = oDBClasses.feldreadMySQL("Spendenart", "Spendenart", "'Dauerspende'", "id")
                        End If

                        If (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "EINZELLASTSCHRIFTEINZUG") > 0) Or
                           (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SEPA LASTSCHRIFT") > 0) Then
                            Zahlungsmethode_id = oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'Lastschrift'", "id")
                            Spendenart_id = oDBClasses.feldreadMySQL("Spendenart", "Spendenart", "'Dauerspende'", "id")
                        End If
                        ' Zahlungsmethode_id is still "0" when no posting-text test matched, so
                        ' CDbl gives 0 and the line is not imported. Any successful method lookup
                        ' replaced the "0" with an id.
                        If CDbl(Zahlungsmethode_id) = 0 Then
                            Continue For
                        End If


                        ' Amount in SQL decimal form: thousands dots are removed, then the decimal
                        ' comma becomes a dot, so "1.234,56" turns into "1234.56". This assumes
                        ' Amount.ToString yields a comma as decimal separator.
                        sAMount = Replace(Replace(Trim(s.Lines(i).Amount.ToString), ".", ""), ",", ".") 'Spendensumme 
                        ' ISO date used as a parameter. The last value assigned here, from the
                        ' last line that got past the method check, is what Ende stores as
                        ' Last_Import.
                        sTag_Der_Zuwendung = s.Lines(i).ValueDate.ToString("yyyy-MM-dd")
                        ' Until one line has been counted for import, every line that got past the
                        ' method check is compared with the account's Last_Import. A value date
                        ' that is not strictly later stops the whole run; a date equal to the
                        ' stored one already does. Lines after the first counted one are not
                        ' checked.
                        If LFZ_Statement_cr_lfd_Datensatz = 0 Then
                            If Strings.Left(oDBClasses.feldreadMySQL("Lastimport", "Konto", "'" & Konto_Import & "'", "Last_Import"), 10) <> "" Then
                                If Not CDate(sTag_Der_Zuwendung) > CDate(Strings.Left(oDBClasses.feldreadMySQL("Lastimport", "Konto", "'" & Konto_Import & "'", "Last_Import"), 10)) Then
                                    RadTextBox2.Text = "Importergebnis: Daten für Bankkonto bereits importiert. Letztes Datum ist " & Strings.Left(oDBClasses.feldreadMySQL("Lastimport", "Konto", "'" & Konto_Import & "'", "Last_Import"), 10)
                                    RadTextBox2.Refresh()
                                    Cursor = System.Windows.Forms.Cursors.Default
                                    Exit Sub
                                End If
                            End If

                        End If
                        'Daten sammeln
                        Payer_Konto = s.Lines(i).InformationToOwner.AccountNumberOfPayer.ToString
                        Payer_BLZ = s.Lines(i).InformationToOwner.BankCodeOfPayer.ToString

                        ' Remittance text (Verwendungszweck), or "" when the SEPA block is
                        ' missing. Line feeds are removed and carriage returns become spaces, so a
                        ' text spread over several lines becomes one line.
                        If Not s.Lines(i).InformationToOwner.SepaRemittanceInformation Is Nothing Then
                            sAll = Replace(s.Lines(i).InformationToOwner.SepaRemittanceInformation.ToString(), vbLf, "") 'Verwendungszweck 
                        Else
                            sAll = ""
                        End If
                        sAll = Replace(sAll, vbCr, " ")


                        Payer_Name = ""
                        ' The name comes from NameOfPayer, except for batch collections whose
                        ' remittance contains "ANZAHL". Those get the fixed name "Dauerspender,
                        ' Sammeleinzug", which the comma split below turns into Nachname
                        ' "Dauerspender" and Vorname "Sammeleinzug".
                        If InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SAMMEL-LS-EINZUG") = 0 Then
                            Payer_Name = s.Lines(i).InformationToOwner.NameOfPayer.ToString
                        End If
                        If InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SAMMEL-LS-EINZUG") > 0 Then
                            If InStr(sAll, "ANZAHL") > 0 Then
                                Payer_Name = "Dauerspender, Sammeleinzug"
                            Else
                                Payer_Name = s.Lines(i).InformationToOwner.NameOfPayer.ToString
                            End If

                        End If
                        If InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "EINZELLASTSCHRIFTEINZUG") > 0 Then
                            Payer_Name = s.Lines(i).InformationToOwner.NameOfPayer.ToString
                        End If

                        ' Payers whose upper-cased name contains one of the four listed provider
                        ' names are skipped.
                        If InStr(UCase(Payer_Name), "TECHNIKER KRANKENKASSE") > 0 Or
                                    InStr(UCase(Payer_Name), "WIRECARD") > 0 Or
                                    InStr(UCase(Payer_Name), "PAYPAL") > 0 Or
                                    InStr(UCase(Payer_Name), "STRIPE") > 0 Then
                            Continue For

                        End If

                        ' Apostrophes become spaces. Spellings in which a character was replaced
                        ' by a space are rewritten, so "G NTER " becomes "GUENTER ". " + " becomes
                        ' " UND ".
                        Payer_Name = Replace(Payer_Name, "'", " ")
                        Payer_Name = Replace(Payer_Name, "J RGEN ", "JUERGEN ")
                        Payer_Name = Replace(Payer_Name, "JURGEN ", "JUERGEN ")
                        Payer_Name = Replace(Payer_Name, "G NTER ", "GUENTER ")
                        Payer_Name = Replace(Payer_Name, "GUNTER ", "GUENTER ")
                        Payer_Name = Replace(Payer_Name, "F RDER", "FOERDER")
                        Payer_Name = Replace(Payer_Name, "GR FIN", "GRAEFIN")
                        Payer_Name = Replace(Payer_Name, " + ", " UND ")
                        If InStr(Payer_Name, "PAYPAL") <> 0 Then
                            Continue For
                        End If

                        'Anrede und Titel extrahieren
                        Payer_Anrede_Titel = ""
                        ' Titles are cut out of the name in this order, and a later match
                        ' overwrites a title found earlier. With "PROF.DR." the first test removes
                        ' the whole prefix, so no "DR." is left for the third test and the title
                        ' stays "Prof.Dr.".
                        If InStr(Payer_Name, "PROF.DR.") <> 0 Then Payer_Anrede_Titel = "Prof.Dr." : Payer_Name = Replace(Payer_Name, "PROF.DR.", "")
                        If InStr(Payer_Name, "PROF. DR.") <> 0 Then Payer_Anrede_Titel = "Prof. Dr." : Payer_Name = Replace(Payer_Name, "PROF. DR.", "")
                        If InStr(Payer_Name, "DR.") <> 0 Then Payer_Anrede_Titel = "Dr." : Payer_Name = Replace(Payer_Name, "DR.", "")
                        ' " DR " and " DRES " are matched with surrounding spaces so they are not
                        ' found inside other words. The removed text is replaced by one space.
                        If InStr(Payer_Name, " DR ") <> 0 Then Payer_Anrede_Titel = "Dr." : Payer_Name = Replace(Payer_Name, " DR ", " ")
                        If InStr(Payer_Name, " DRES.") <> 0 Then Payer_Anrede_Titel = "Dres." : Payer_Name = Replace(Payer_Name, " DRES.", " ")
                        If InStr(Payer_Name, " DRES ") <> 0 Then Payer_Anrede_Titel = "Dres." : Payer_Name = Replace(Payer_Name, " DRES ", " ")

                        Payer_Nachname = ""
                        Payer_Vorname = ""
                        ' With a comma the name is read as "Nachname, Vorname": "MUSTERMANN, MAX"
                        ' gives Nachname "MUSTERMANN" and Vorname "MAX".
                        If InStr(Payer_Name, ",") > 0 Then
                            Payer_Vorname = Trim(Strings.Right(Payer_Name, Len(Payer_Name) - InStr(Payer_Name, ",")))
                            Payer_Nachname = Trim(Strings.Left(Payer_Name, InStr(Payer_Name, ",") - 1))
                        Else
                            ' Without a comma the first word is the Vorname and the rest the
                            ' Nachname: "MAX MUSTERMANN" gives Vorname "MAX" and Nachname
                            ' "MUSTERMANN". A single word has no space, so InStr returns 0, the
                            ' whole name becomes the Nachname and the Vorname stays empty.
                            Payer_Nachname = Trim(Strings.Right(Payer_Name, Len(Payer_Name) - InStr(Payer_Name, " ")))
                            If InStr(Payer_Name, " ") > 0 Then Payer_Vorname = Trim(Strings.Left(Payer_Name, InStr(Payer_Name, " ") - 1))
                        End If


                        'SPENDER INS INFOFELD IMPORTIEREN
                        If InStr(sAll, "KK-ABRECHNUNG") Or
                           InStr(sAll, "KK ABRECHNUNG") Or
                           InStr(sAll, "UEBERTRAG EIGENES KONTO") Or
                           InStr(sAll, "UEBERTRAG GUTHABEN EIGENES KONTO") Or
                           InStr(sAll, "EIGENES KONTO") Or
                           InStr(sAll, "UEBERTRAG") Then
                            ' Card settlements and transfers between own accounts are skipped.
                            ' InStr returns a position, and the bitwise Or of positions is
                            ' non-zero exactly when one of the texts occurs, so the If acts as a
                            ' logical Or. "UEBERTRAG" alone already covers the two longer
                            ' UEBERTRAG texts.
                            Continue For
                        End If

                        ' A remittance text that looks like an invoice reference makes the user
                        ' confirm the payment. Only an answer of "N" or "n" skips it; any other
                        ' answer, including an empty one, imports it.
                        If InStr(sAll, "RE.NR") > 0 Or
                                        InStr(sAll, "RENR") > 0 Or
                                        InStr(sAll, "RECHNUNG") > 0 Or
                                        InStr(sAll, "RE.-NR") > 0 Or
                                        InStr(sAll, "RE-NR") > 0 Then
                            Dim feldWert As String = ""
                            Dim meldungstext As String = "Zahlung von " & Payer_Vorname & " " & Payer_Nachname & " mit Verwendungszweck '" & sAll & "' importieren?"
                            Dim result As DialogResult = JNInputBox.ShowDialog("Importabfrage", meldungstext, "", feldWert, True)
                            Dim AntwortDB_Change_Spender As String = feldWert
                            If UCase(AntwortDB_Change_Spender) = "N" Then
                                Continue For
                            End If
                        End If

                        '----------------------------------------------------------------------------------------
                        'hier Werte in Datenbank einfuegen
                        LFZ_Statement_cr_lfd_Datensatz = LFZ_Statement_cr_lfd_Datensatz + 1
                        ' Running count of lines that reached the insert stage. Besides driving
                        ' the progress display, a non-zero value ends the Last_Import check above.
                        RadTextBox1.Text = "Verarbeite Datensatz-Nr. " & LFZ_Statement_cr_lfd_Datensatz.ToString
                        RadTextBox1.Refresh()
                        Refresh()

                        'ausloeser Zahlung --> kann als Kontakt fuer Statement eingestellt werden --> einfuegen in zus_Tab. --> fuer andere Zahlungen diesen im Stammdatensatz aufrufen.
                        Kontaktliste = ""
                        ' Summary lines of a batch collection ("ANZAHL" in the text) have no
                        ' single payer. They are booked to a fixed contact chosen by the
                        ' facility's Spendenkonto from four hard-coded values. Any other
                        ' Spendenkonto leaves Kontaktliste empty, so the name search and, failing
                        ' that, a new contact follow.
                        If InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SAMMEL-LS-EINZUG") > 0 And InStr(sAll, "ANZAHL") > 0 Then
                            'Spendenkonto im Import ist die 1. im Feld Spendenkonto Tab Einrichtung aufgelistet
                            Dim strSearch1 As String = oDBClasses.feldreadMySQL("Einrichtung", "id", Einrichtung_id, "Spendenkonto")
                            If strSearch1 = "5017090" Then Kontaktliste = "1863"
                            If strSearch1 = "81620494" Then Kontaktliste = "1865"
                            If strSearch1 = "86001500" Then Kontaktliste = "1866"
                            If strSearch1 = "884501801" Then Kontaktliste = "1864"
                        ElseIf InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SAMMEL-LS-EINZUG") > 0 And InStr(sAll, "ANZAHL") = 0 Then
                            'Dauerspend "Payer_konto" = Selektionsfeld Kontaktsuche
                            Kontaktliste = oDBClasses.feldreadMySQL("IBANSuche", "IBAN", "'" & Trim(Payer_Konto) & "'", "KontaktID")
                        ElseIf InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "EINZELLASTSCHRIFTEINZUG") > 0 Then
                            'reine Lastschrift
                            Kontaktliste = oDBClasses.feldreadMySQL("IBANSuche", "IBAN", "'" & Trim(Payer_Konto) & "'", "KontaktID")
                        Else
                            ' All remaining cases look the contact up by the payer's account
                            ' number in IBANSuche; the two branches above this one do the same
                            ' lookup.
                            Kontaktliste = oDBClasses.feldreadMySQL("IBANSuche", "IBAN", "'" & Trim(Payer_Konto) & "'", "KontaktID")
                        End If

                        ' Fallback by name. The Kontaktsuche names are upper-cased with Ü, Ö, Ä
                        ' and ß spelled out, then matched with LIKE against "TITLE VORNAME
                        ' NACHNAME%", a prefix match where the first row wins. For an empty title
                        ' Trim drops the leading space, giving '"MAX MUSTERMANN%"'.
                        If Kontaktliste = "" Then
                            Kontaktliste = feldread("Kontaktsuche", "REPLACE(REPLACE(REPLACE(REPLACE(UPPER(Kontaktname),'Ü','UE'),'Ö','OE'),'Ä','AE'),'ß','SS')", "'" & Trim(UCase(Trim(Payer_Anrede_Titel)) & " " & UCase(Trim(Payer_Vorname)) & " " & UCase(Trim(Payer_Nachname))) & "%'", "KontaktID")
                        End If

                        ' Scans the Nachname for a lower-case letter a–z. If one is found, title,
                        ' Vorname and Nachname are all left as they are. Otherwise all three are
                        ' lower-cased and put into proper case below.
                        Dim laenge As Integer = Len(Payer_Nachname)
                        LFZ_Datensatz1 = 1
                        While (LFZ_Datensatz1 <= laenge)
                            If Asc(Mid(Payer_Nachname, LFZ_Datensatz1, 1)) >= Asc("a") And Asc(Mid(Payer_Nachname, LFZ_Datensatz1, 1)) <= Asc("z") Then
                                GoTo Nachname_gefunden
                            End If
                            LFZ_Datensatz1 = LFZ_Datensatz1 + 1
                        End While
                        ' Lower-casing and then proper case turns a Vorname "ERIKA UND MAX" into
                        ' "Erika und Max". The words "und" and "von" are put back in lower case
                        ' when enclosed in spaces.
                        Payer_Anrede_Titel = Payer_Anrede_Titel.ToLower
                        Payer_Anrede_Titel = StrConv(Payer_Anrede_Titel, VbStrConv.ProperCase)
                        Payer_Anrede_Titel = Replace(Payer_Anrede_Titel, " Und ", " und ")
                        Payer_Anrede_Titel = Replace(Payer_Anrede_Titel, " Von ", " von ")
                        Payer_Vorname = Payer_Vorname.ToLower
                        Payer_Vorname = StrConv(Payer_Vorname, VbStrConv.ProperCase)
                        Payer_Vorname = Replace(Payer_Vorname, " Und ", " und ")
                        Payer_Vorname = Replace(Payer_Vorname, " Von ", " von ")
                        Payer_Nachname = Payer_Nachname.ToLower
                        Payer_Nachname = StrConv(Payer_Nachname, VbStrConv.ProperCase)
                        Payer_Nachname = Replace(Payer_Nachname, " Und ", " und ")
                        Payer_Nachname = Replace(Payer_Nachname, " Von ", " von ")
' The remittance text gets the same treatment: if it holds no lower-case a–z, it is put into
' proper case. The short words und, von, um, der, die and das are then lower-cased again when
' surrounded by spaces.
Nachname_gefunden:
                        ' --> Sonderzeichen

                        laenge = Len(sAll)
                        LFZ_Datensatz1 = 1
                        While (LFZ_Datensatz1 <= laenge)
                            If Asc(Mid(sAll, LFZ_Datensatz1, 1)) >= Asc("a") And Asc(Mid(sAll, LFZ_Datensatz1, 1)) <= Asc("z") Then
                                GoTo Text_gefunden
                            End If
                            LFZ_Datensatz1 = LFZ_Datensatz1 + 1
                        End While
                        sAll = StrConv(sAll, VbStrConv.ProperCase)
                        sAll = Replace(sAll, " Und ", " und ")
                        sAll = Replace(sAll, " Von ", " von ")
                        sAll = Replace(sAll, " Um ", " um ")
                        sAll = Replace(sAll, " Der ", " der ")
                        sAll = Replace(sAll, " Die ", " die ")
                        sAll = Replace(sAll, " Das ", " das ")


Text_gefunden:

                        ' Known contact, so the donation is inserted directly. The ids are
                        ' concatenated into the SQL text, while amount, date, IBAN, account holder
                        ' and remittance go in as parameters p0 to p4. Bezahlt is set to 1 and
                        ' SpendenzweckID to 2 for every imported line.
                        If Kontaktliste <> "" Then
                            AntwortDB = "INSERT INTO Spenden (EinrichtungID,KampagnenID,KontaktID,Betrag,Tag_der_Zuwendung,IBAN,Kontoinhaber,ZahlungsmethodeID,Bemerkungen,Bezahlt,SpendenzweckID,SpendenartID) VALUES(" & Einrichtung_id & "," & Kampagnen_ID & "," & Kontaktliste & ",:p0,:p1,:p2,:p3," & Zahlungsmethode_id & ",:p4,1,2," & Spendenart_id & ") "

                            AntwortDB_Change_Kontakt = oDBClasses.ExecSQLSQLMySqlParams(AntwortDB, sAMount, sTag_Der_Zuwendung, Payer_Konto, Trim(Trim(Payer_Anrede_Titel) & " " & Trim(Payer_Vorname) & " " & Trim(Payer_Nachname)), sAll)
                            ' A non-empty return is an error text. It leaves both loops through
                            ' Ende, so later lines are not processed and Last_Import is not
                            ' written.
                            If AntwortDB_Change_Kontakt <> "" Then
                                GoTo Ende
                            End If
                        Else
                            ' Unknown payer: a new active contact is created first, with the
                            ' Nachname cut to 50 characters.
                            If Len(Payer_Nachname) > 50 Then Payer_Nachname = Strings.Left(Payer_Nachname, 50)
                            AntwortDB = "INSERT INTO Kontaktliste (Anr_Titel,Vorname,Name,Status) VALUES(:p0,:p1,:p2,'aktiv') "

                            AntwortDB_Change_Kontakt = oDBClasses.ExecSQLSQLMySqlParams(AntwortDB, Trim(Payer_Anrede_Titel), Trim(Payer_Vorname), Trim(Payer_Nachname))
                            If AntwortDB_Change_Kontakt <> "" Then
                                GoTo Ende
                            End If
                            ' The new contact's id is read back by exact title, Vorname and
                            ' Nachname among active and blocked contacts. If an older contact has
                            ' the same three values, the first row returned is used.
                            Kontaktliste = Feldread_KontaktID(Trim(Payer_Anrede_Titel), Trim(Payer_Vorname), Trim(Payer_Nachname))
                            ' The contact could not be found again after its insert, so the run
                            ' stops with this message.
                            If Kontaktliste = "" Then
                                AntwortDB_Change_Kontakt = "Fehler bei Erzeugen des neuen Kontaktes!"
                                GoTo Ende
                            End If
                            ' Same donation insert as for a known contact, now using the id just
                            ' read back.
                            AntwortDB = "INSERT INTO Spenden (EinrichtungID,KampagnenID,KontaktID,Betrag,Tag_der_Zuwendung,IBAN,Kontoinhaber,ZahlungsmethodeID,Bemerkungen,Bezahlt,SpendenzweckID,SpendenartID) VALUES(" & Einrichtung_id & "," & Kampagnen_ID & "," & Kontaktliste & ",:p0,:p1,:p2,:p3," & Zahlungsmethode_id & ",:p4,1,2," & Spendenart_id & ") "

                            AntwortDB_Change_Kontakt = oDBClasses.ExecSQLSQLMySqlParams(AntwortDB, sAMount, sTag_Der_Zuwendung, Payer_Konto, Trim(Trim(Payer_Anrede_Titel) & " " & Trim(Payer_Vorname) & " " & Trim(Payer_Nachname)), sAll)
                            If AntwortDB_Change_Kontakt <> "" Then
                                GoTo Ende
                            End If

                        End If

                    Next
                Next
            End Using
' Reached when all statements are done or an insert failed. The account's Lastimport row is
' updated if it already has a date and inserted otherwise. Either statement runs only when no
' insert failed.
Ende:
            If Strings.Left(oDBClasses.feldreadMySQL("Lastimport", "Konto", "'" & Trim(Konto_Import) & "'", "Last_Import"), 10) <> "" Then
                AntwortDB = "UPDATE Lastimport SET Last_Import=:p1 WHERE Konto=:p0"
            Else
                AntwortDB = "INSERT INTO Lastimport (Konto,Last_Import) VALUES(:p0,:p1)"
            End If
            ' sTag_Der_Zuwendung holds the value date of the last line that passed the method
            ' check. It becomes the account's Last_Import and so the cut-off for the next run.
            If AntwortDB_Change_Kontakt = "" Then AntwortDB_Change = oDBClasses.ExecSQLSQLMySqlParams(AntwortDB, Konto_Import, sTag_Der_Zuwendung)
            ' Both error texts are shown together; with no error the result is just "OK".
            If AntwortDB_Change <> "" Or AntwortDB_Change_Kontakt <> "" Then
                AntwortDB_Change_Kontakt = "Importergebnis: " & AntwortDB_Change_Kontakt & vbCrLf & AntwortDB_Change
            Else
                AntwortDB_Change_Kontakt = "Importergebnis: OK"
            End If

        Catch ex As Exception
            ' Any exception, for example from reading, parsing or a conversion, ends the run with
            ' its full text shown. Nothing in this method rolls back inserts done before it.
            AntwortDB_Change_Kontakt = "Importergebnis: " & ex.ToString
        End Try
        ' Also reached after the Catch, so the cursor is reset on both paths. The early Exit Sub
        ' branches reset it themselves.
        RadTextBox2.Text = AntwortDB_Change_Kontakt
        RadTextBox2.Refresh()
        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Resets the status fields, lets the user choose an .STA file and runs the preview for it.
    ''' Cancelling clears fileName, so a later import click has no file to read.
    ''' </summary>
    Private Sub RadButton2_Click(sender As Object, e As EventArgs) Handles RadButton2.Click

        Cursor = System.Windows.Forms.Cursors.WaitCursor

        RadLabel3.Text = "- keine -"
        RadLabel3.Refresh()
        RadTextBox1.Text = "Verarbeite Datensatz-Nr. "
        RadTextBox1.Refresh()
        RadTextBox2.Text = "Importergebnis: - "
        RadTextBox2.Refresh()
        Dim result As DialogResult
        Dim dialog As OpenFileDialog = New OpenFileDialog()
        dialog.Filter = "Alle Dateien(*.sta)|*.STA"
        ' The start folder is the docpath field of the Konfiguration row named 'Importpfad'.
        dialog.InitialDirectory = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Importpfad'", "docpath")

        result = dialog.ShowDialog()
        If result = DialogResult.OK Then
            fileName = dialog.FileName
            RadLabel3.Text = fileName
        Else
            fileName = ""
            RadLabel3.Text = "- keine -"
        End If
        Cursor = System.Windows.Forms.Cursors.Default
        ' The preview runs only when a file was chosen.
        If fileName <> "" Then Vorschau()
    End Sub

    ''' <summary>
    ''' Returns the trimmed value of feld from the first row whose keyfield matches keyvalue with
    ''' LIKE. It returns "" when there is no table or no row. keyvalue is placed into the SQL text
    ''' as given, so the caller supplies quotes and wildcards, as the name search does with
    ''' "'...%'".
    ''' </summary>
    Function feldread(ByVal tab As String, ByVal keyfield As String, ByVal keyvalue As String, ByVal feld As String) As String
        Dim feldreadstrSearch As String
        Dim DT_MT As New DataTable
        Dim ds_MT As DataSet

        feldread = ""
        ' keyfield may be an SQL expression rather than a column name; the name search passes a
        ' REPLACE(UPPER(...)) chain here.
        feldreadstrSearch = "SELECT * FROM  " & tab & " WHERE " & keyfield & " like " & keyvalue & ""

        ds_MT = New DataSet
        oDBClasses.Load_DatasetMySQL(feldreadstrSearch, ds_MT)
        If ds_MT.Tables.Count = 0 Then Return feldread

        DT_MT = ds_MT.Tables(0)
        Dim feldcount As Integer = DT_MT.Rows.Count
        If DT_MT.Rows.Count = 0 Then
            Return feldread
        End If

        feldread = Trim(DT_MT.Rows(0).Item(feld).ToString)
    End Function
    ''' <summary>
    ''' Finds the id of an active or blocked Kontaktliste row with exactly this title, first name
    ''' and last name, returning "" when none matches. It queries through oleConn1, so it needs the
    ''' connection opened by RadButton1_Click.
    ''' </summary>
    Function Feldread_KontaktID(ByVal keyvalue1 As String, ByVal keyvalue2 As String, ByVal keyvalue3 As String) As String
        Dim feldreadstrSearch As String
        Dim DT_MT As New DataTable
        Dim ds_MT As DataSet

        Feldread_KontaktID = ""
        feldreadstrSearch = "SELECT ID FROM  Kontaktliste WHERE (Status='aktiv' or Status='gesperrt') AND Anr_Titel=:p0 AND Vorname=:p1 AND Name=:p2 "
        Dim cmd As New MySqlCommand(feldreadstrSearch, oleConn1)
        ' Values are bound as parameters p0 to p2, matching the :p0 to :p2 placeholders in the
        ' query.
        cmd.Parameters.AddWithValue("p0", keyvalue1)
        cmd.Parameters.AddWithValue("p1", keyvalue2)
        cmd.Parameters.AddWithValue("p2", keyvalue3)

        ds_MT = New DataSet
        Dim adapter As New MySqlDataAdapter(cmd)
        adapter.Fill(ds_MT)
        If ds_MT.Tables.Count = 0 Then Return Feldread_KontaktID

        DT_MT = ds_MT.Tables(0)
        Dim feldcount As Integer = DT_MT.Rows.Count
        If DT_MT.Rows.Count = 0 Then
            Return Feldread_KontaktID
        End If

        ' The query selects ID while the row is read as "id". DataTable column lookup by name
        ' falls back to ignoring case when there is no exact match, so both refer to the same
        ' column.
        Feldread_KontaktID = Trim(DT_MT.Rows(0).Item("id").ToString)
    End Function
    ''' <summary>
    ''' Builds the preview grid using the same file preparation, classification, filters and name
    ''' handling as the import. Instead of inserting, it adds one row to dt per line: either the
    ''' values that would be inserted, or a row marked "*** KEIN IMPORT ***" for a skipped line.
    ''' </summary>
    Private Sub Vorschau()

        'Feldwerte checken und Import starten
        Dim pathin As String
        Dim Zahlungszweck As String
        Dim Payer_Anrede_Titel As String
        Dim Zweitltzen_Zahlung As String
        Dim Ansprechpartner As String

        Dim enc As System.Text.Encoding
        enc = System.Text.Encoding.Default
        Dim reader As StreamReader

        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' A fresh table on every call, so a new preview keeps no rows of the previous file. The
        ' grid stays unbound until the end, so an early return leaves it empty.
        dt = New DataTable
        RadGridView1.DataSource = Nothing
        RadGridView1.Refresh()

        Dim lfd_offen As Integer = 0

        pathin = fileName
        Dim pathout As String = Replace(System.Configuration.ConfigurationManager.AppSettings("Clientpfad"), "peldatec.ini", "peldatec_tmp") & "_" & Replace(Replace(Replace(Replace(Now.ToString(), ".", ""), " ", "_"), ":", ""), "/", "") & ".STA"
        Dim strSQL As String
        Dim Antwort As String = ""
        Dim Antwortlinie As String = ""
        Dim Last_Import As String = ""
        Dim Importanzahl As Integer = 0

        Dim Motive As String
        Dim Payer_Konto As String
        Dim Payer_BLZ As String
        Dim Payer_Name As String
        Dim Payer_Vorname As String
        Dim Payer_Nachname As String
        Dim Payer_Strasse As String
        Dim Payer_PLZ As String
        Dim Payer_Ort As String
        Dim Kontaktliste As String

        Dim Zahlungsmethode_id As String
        Dim Spendenart_id As String

        Dim Titel_Spende As String

        Dim sAMount As String
        Dim sTag_Der_Zuwendung As String = ""
        Dim sAll As String
        Dim Einrichtung_id As String = 0
        Dim Kampagnen_id As String
        Dim Konto_Import As String = ""
        Dim einzeilig As String
        Dim ImportfelderArray() As String
        Dim wert As String

        ' Column names equal the Spenden INSERT columns, so each preview row shows its values in
        ' insert order.
        einzeilig = " EinrichtungID,KampagnenID,KontaktID,Betrag,Tag_der_Zuwendung,IBAN,Kontoinhaber,ZahlungsmethodeID,Bemerkungen,Bezahlt,SpendenzweckID,SpendenartID"

        ImportfelderArray = einzeilig.Split(",")


        'Datenstruktur definieren
        For Each wert In ImportfelderArray
            dt.Columns.Add(New DataColumn(wert))
        Next

        einzeilig = ""

        'check first 3 characters in file
        Dim LFZ As String   'ist LFZ "-" wird die erste Zeile in der Originaldatei verschluckt und es muss eine neue Datei erzeugt werden.
        Dim LFZ_Statement_cr_lfd_Datensatz As Integer = 0
        Dim NewImportfile As Boolean = True
        Dim NewImportfile_needed As Boolean = False
        ' Same "-" first-line check as the import: a file not starting with "-" is copied with
        ' that line added, and the copy is parsed.
        Using objReader As New System.IO.StreamReader(pathin)
            Do While objReader.Peek() >= 0
                LFZ = objReader.ReadLine()
                If LFZ <> "-" Then
                    NewImportfile_needed = True
                    'neue Datei erzeugen und starten
                    Using objWriter As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(pathout, False)
                        objWriter.WriteLine("-")
                        objWriter.WriteLine(LFZ)
                        Do While objReader.Peek() >= 0
                            LFZ = objReader.ReadLine()

                            objWriter.WriteLine(LFZ)
                        Loop
                    End Using
                    pathin = pathout
                End If
                Exit Do
            Loop
        End Using


        LFZ_Statement_cr_lfd_Datensatz = 0


        'Datei durchlaufen
        Dim LFZ_Datensatz As Integer = 0
        Dim LFZ_Datensatz1 As Integer = 0
        ' Campaign id that fills the KampagnenID column of each preview row.
        Kampagnen_id = oDBClasses.feldreadMySQL("Kampagnen", "LTRIM(RTRIM(Bezeichnung))", "'Bankimport'", "id")
        Using parser = New Parser(pathin)
            For Each s As Statement In parser.Parse()
                'volle MT940 Antwort
                LFZ_Datensatz = LFZ_Datensatz + 1
                ' As in the import, only the first statement decides the facility, and a missing
                ' Spendenkonto ends the preview with this message.
                If LFZ_Datensatz = 1 Then
                    Einrichtung_id = 0
                    Dim sKonto = Split(s.AccountIdentification.ToString, "/")
                    'statement antwort
                    Einrichtung_id = oDBClasses.feldreadMySQL("Einrichtung", "Spendenkonto", sKonto(1), "id")
                    Konto_Import = s.AccountIdentification.ToString()
                    If Einrichtung_id = "" Then
                        RadTextBox2.Text = "Vorschauergebnis: Bankkonto nicht gefunden. Feld 'Spendenkonto' in 'Tab. Einrichtungen' "
                        RadTextBox2.Refresh()
                        Cursor = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If
                End If

                Cursor = System.Windows.Forms.Cursors.WaitCursor

                ' These tests repeat those of the import. A change to one classification has to be
                ' made in both places for the preview to match what actually gets imported.
                For i As Integer = 0 To s.Lines.Count - 1
                    Motive = s.Lines(i).InformationToOwner.PostingText.ToString
                    Zahlungsmethode_id = 0
                    Spendenart_id = 0

                    If (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "GUTSCHR. UEBERWEISUNG") > 0) Or
                       (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "GUTSCHR.") > 0 And InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "BERWEISUNG") > 0) Or
                       (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "GUTSCHRIFT UEBERWEISUNG") > 0) Or
                       (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "GUTSCHRIFT") > 0 And InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "BERWEISUNG") > 0) Or
                       (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "GUTSCHRIFT SPENDE") > 0) Or
                       (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "ECHTZEIT-GUTSCHRIFT") > 0) Or
                       (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SEPA-GUTSCHRIFT") > 0) Or
                       (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SEPA ECHTZEITUEBERWEISUNG") > 0) Or
                       (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SEPA ECHTZEITÜBERWEISUNG") > 0) Or
                       (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SEPA-ECHTZEIT") > 0) Or
                       (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SEPA ECHTZEIT") > 0) Then

                        'ÜBERWEISUNG EINMALIG

                        Zahlungsmethode_id = oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'Überweisung'", "id")

                    End If
                    ' Same default type 'Einzelspende' unless a standing-order or direct-debit
                    ' text follows.
                    Spendenart_id = oDBClasses.feldreadMySQL("Spendenart", "Spendenart", "'Einzelspende'", "id")
                    If InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "GUTSCHR. UEBERW. DAUERAUFTR") > 0 Then
                        Zahlungsmethode_id = oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'Dauerauftrag'", "id")
                        Spendenart_id = oDBClasses.feldreadMySQL("Spendenart", "Spendenart", "'Dauerspende'", "id")
                    End If
                    If InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "GUTSCHR. ÜBERW. DAUERAUFTR") > 0 Then
                        Zahlungsmethode_id = oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'Dauerauftrag'", "id")
                        Spendenart_id = oDBClasses.feldreadMySQL("Spendenart", "Spendenart", "'Dauerspende'", "id")
                    End If
                    If InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "GUTSCHRIFT ÜBERWEISUNG DAUE") > 0 Then
                        Zahlungsmethode_id = oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'Dauerauftrag'", "id")
                        Spendenart_id = oDBClasses.feldreadMySQL("Spendenart", "Spendenart", "'Dauerspende'", "id")
                    End If
                    If InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SAMMEL-LS-EINZUG") > 0 Then
                        Zahlungsmethode_id = oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'Lastschrift'", "id")
                        Spendenart_id = oDBClasses.feldreadMySQL("Spendenart", "Spendenart", "'Dauerspende'", "id")
                    End If

                    If (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "EINZELLASTSCHRIFTEINZUG") > 0) Or
                       (InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SEPA LASTSCHRIFT") > 0) Then
                        Zahlungsmethode_id = oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'Lastschrift'", "id")
                        Spendenart_id = oDBClasses.feldreadMySQL("Spendenart", "Spendenart", "'Dauerspende'", "id")
                    End If

                    ' Unlike in the import, skipped lines jump to Weiter, which still adds a
                    ' marked row to the preview.
                    If CDbl(Zahlungsmethode_id) = 0 Then
                        GoTo Weiter

                    End If

                    sAMount = Replace(Replace(Trim(s.Lines(i).Amount.ToString), ".", ""), ",", ".") 'Spendensumme 
                    ' Takes the first 10 characters of ValueDate.ToString, so the date appears in
                    ' the current culture's format rather than the yyyy-MM-dd used by the import.
                    sTag_Der_Zuwendung = Strings.Left(s.Lines(i).ValueDate.ToString, 10)
                    'Check Konto vorhanden und Check Datum vor Last_Import.
                    If LFZ_Statement_cr_lfd_Datensatz = 0 Then
                        ' The already-imported check runs here as well. It stops the preview with
                        ' the import message and leaves the grid empty.
                        If Strings.Left(oDBClasses.feldreadMySQL("Lastimport", "Konto", "'" & Konto_Import & "'", "Last_Import"), 10) <> "" Then
                            If Not CDate(sTag_Der_Zuwendung) > CDate(Strings.Left(oDBClasses.feldreadMySQL("Lastimport", "Konto", "'" & Konto_Import & "'", "Last_Import"), 10)) Then
                                RadTextBox2.Text = "Importergebnis: Daten für Bankkonto bereits importiert. Letztes Datum ist " & Strings.Left(oDBClasses.feldreadMySQL("Lastimport", "Konto", "'" & Konto_Import & "'", "Last_Import"), 10)
                                RadTextBox2.Refresh()
                                Cursor = System.Windows.Forms.Cursors.Default
                                Exit Sub
                            End If
                        End If
                    End If
                    'Daten sammeln

                    Payer_Konto = s.Lines(i).InformationToOwner.AccountNumberOfPayer.ToString
                    Payer_BLZ = s.Lines(i).InformationToOwner.BankCodeOfPayer.ToString
                    If Not s.Lines(i).InformationToOwner.SepaRemittanceInformation Is Nothing Then
                        sAll = Replace(s.Lines(i).InformationToOwner.SepaRemittanceInformation.ToString(), vbLf, "") 'Verwendungszweck 
                    Else
                        sAll = ""
                    End If

                    ' Here apostrophes in the remittance text also become spaces.
                    sAll = Replace(Replace(sAll, "'", " "), vbCr, " ")

                    Payer_Name = ""

                    If InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SAMMEL-LS-EINZUG") = 0 Then
                        Payer_Name = s.Lines(i).InformationToOwner.NameOfPayer.ToString
                    End If
                    If InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SAMMEL-LS-EINZUG") > 0 Then
                        If InStr(sAll, "ANZAHL") > 0 Then
                            Payer_Name = "Dauerspender, Sammeleinzug"
                        Else
                            Payer_Name = s.Lines(i).InformationToOwner.NameOfPayer.ToString
                        End If

                    End If
                    If InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "EINZELLASTSCHRIFTEINZUG") > 0 Then
                        Payer_Name = s.Lines(i).InformationToOwner.NameOfPayer.ToString
                    End If

                    ' Same payer exclusions as the import; such a line appears in the preview as
                    ' not imported.
                    If InStr(UCase(Payer_Name), "TECHNIKER KRANKENKASSE") > 0 Or
                                InStr(UCase(Payer_Name), "WIRECARD") > 0 Or
                                InStr(UCase(Payer_Name), "PAYPAL") > 0 Or
                                InStr(UCase(Payer_Name), "STRIPE") > 0 Then
                        GoTo Weiter

                    End If
                    Payer_Name = Replace(Payer_Name, "'", " ")
                    Payer_Name = Replace(Payer_Name, "J RGEN ", "JUERGEN ")
                    Payer_Name = Replace(Payer_Name, "JURGEN ", "JUERGEN ")
                    Payer_Name = Replace(Payer_Name, "G NTER ", "GUENTER ")
                    Payer_Name = Replace(Payer_Name, "GUNTER ", "GUENTER ")
                    Payer_Name = Replace(Payer_Name, "F RDER", "FOERDER")
                    Payer_Name = Replace(Payer_Name, "GR FIN", "GRAEFIN")
                    Payer_Name = Replace(Payer_Name, " + ", " UND ")
                    If InStr(Payer_Name, "PAYPAL") <> 0 Then
                        GoTo Weiter
                    End If
                    Payer_Anrede_Titel = ""
                    If InStr(Payer_Name, "PROF.DR.") <> 0 Then Payer_Anrede_Titel = "Prof.Dr." : Payer_Name = Replace(Payer_Name, "PROF.DR.", "")
                    If InStr(Payer_Name, "PROF. DR.") <> 0 Then Payer_Anrede_Titel = "Prof. Dr." : Payer_Name = Replace(Payer_Name, "PROF. DR.", "")
                    If InStr(Payer_Name, "DR.") <> 0 Then Payer_Anrede_Titel = "Dr." : Payer_Name = Replace(Payer_Name, "DR.", "")
                    If InStr(Payer_Name, " DR ") <> 0 Then Payer_Anrede_Titel = "Dr." : Payer_Name = Replace(Payer_Name, " DR ", " ")
                    If InStr(Payer_Name, " DRES.") <> 0 Then Payer_Anrede_Titel = "Dres." : Payer_Name = Replace(Payer_Name, " DRES.", " ")
                    If InStr(Payer_Name, " DRES ") <> 0 Then Payer_Anrede_Titel = "Dres." : Payer_Name = Replace(Payer_Name, " DRES ", " ")


                    Payer_Nachname = ""
                    Payer_Vorname = ""
                    If InStr(Payer_Name, ",") > 0 Then
                        Payer_Vorname = Trim(Strings.Right(Payer_Name, Len(Payer_Name) - InStr(Payer_Name, ",")))
                        Payer_Nachname = Trim(Strings.Left(Payer_Name, InStr(Payer_Name, ",") - 1))
                    Else
                        Payer_Nachname = Trim(Strings.Right(Payer_Name, Len(Payer_Name) - InStr(Payer_Name, " ")))
                        If InStr(Payer_Name, " ") > 0 Then Payer_Vorname = Trim(Strings.Left(Payer_Name, InStr(Payer_Name, " ") - 1))
                    End If

                    'SPENDER INS INFOFELD IMPORTIEREN
                    If InStr(sAll, "KK-ABRECHNUNG") Or
                       InStr(sAll, "KK ABRECHNUNG") Or
                       InStr(sAll, "UEBERTRAG EIGENES KONTO") Or
                       InStr(sAll, "UEBERTRAG GUTHABEN EIGENES KONTO") Or
                       InStr(sAll, "EIGENES KONTO") Or
                       InStr(sAll, "UEBERTRAG") Then
                        GoTo Weiter
                    End If

                    If InStr(sAll, "RE.NR") > 0 Or
                            InStr(sAll, "RENR") > 0 Or
                            InStr(sAll, "RECHNUNG") > 0 Or
                            InStr(sAll, "RE.-NR") > 0 Or
                            InStr(sAll, "RE-NR") > 0 Then
                        Dim feldWert As String = ""
                        Dim meldungstext As String = "Zahlung von " & Payer_Vorname & " " & Payer_Nachname & " mit Verwendungszweck '" & sAll & "' importieren?"
                        ' The import asks the invoice question again, so an "N" given here only
                        ' marks the preview row.
                        Dim result As DialogResult = JNInputBox.ShowDialog("Importabfrage", meldungstext, "", feldWert, True)
                        Dim AntwortDB_Change_Spender As String = feldWert
                        If UCase(AntwortDB_Change_Spender) = "N" Then
                            GoTo Weiter
                        End If
                    End If

                    LFZ_Statement_cr_lfd_Datensatz = LFZ_Statement_cr_lfd_Datensatz + 1


                    Refresh()


                    'ausloeser Zahlung --> kann als Kontakt fuer Statement eingestellt werden --> einfuegen in zus_Tab. --> fuer andere Zahlungen diesen im Stammdatensatz aufrufen.
                    Kontaktliste = ""
                    ' Contact resolution as in the import. A payer with no match shows an empty
                    ' KontaktID, where the import would create a new contact.
                    If InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SAMMEL-LS-EINZUG") > 0 And InStr(sAll, "ANZAHL") > 0 Then
                        'Spendenkonto im Import ist die 1. im Feld Spendenkonto Tab Einrichtung aufgelistet
                        Dim strSearch1 As String = oDBClasses.feldreadMySQL("Einrichtung", "id", Einrichtung_id, "Spendenkonto")
                        If strSearch1 = "5017090" Then Kontaktliste = "1863"
                        If strSearch1 = "81620494" Then Kontaktliste = "1865"
                        If strSearch1 = "86001500" Then Kontaktliste = "1866"
                        If strSearch1 = "884501801" Then Kontaktliste = "1864"
                    ElseIf InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "SAMMEL-LS-EINZUG") > 0 And InStr(sAll, "ANZAHL") = 0 Then
                        'Dauerspend "Payer_konto" = Selektionsfeld Kontaktsuche
                        Kontaktliste = oDBClasses.feldreadMySQL("IBANSuche", "IBAN", "'" & Trim(Payer_Konto) & "'", "KontaktID")
                    ElseIf InStr(s.Lines(i).InformationToOwner.PostingText.ToString, "EINZELLASTSCHRIFTEINZUG") > 0 Then
                        'reine Lastschrift
                        Kontaktliste = oDBClasses.feldreadMySQL("IBANSuche", "IBAN", "'" & Trim(Payer_Konto) & "'", "KontaktID")
                    Else
                        Kontaktliste = oDBClasses.feldreadMySQL("IBANSuche", "IBAN", "'" & Trim(Payer_Konto) & "'", "KontaktID")
                    End If

                    If Kontaktliste = "" Then
                        Kontaktliste = feldread("Kontaktsuche", "REPLACE(REPLACE(REPLACE(REPLACE(UPPER(Kontaktname),'Ü','UE'),'Ö','OE'),'Ä','AE'),'ß','SS')", "'" & Trim(UCase(Trim(Payer_Anrede_Titel)) & " " & UCase(Trim(Payer_Vorname)) & " " & UCase(Trim(Payer_Nachname))) & "%'", "KontaktID")
                    End If

                    ' Same case normalization as the import, so the preview shows names as they
                    ' would be stored.
                    Dim laenge As Integer = Len(Payer_Nachname)
                    LFZ_Datensatz1 = 1
                    While (LFZ_Datensatz1 <= laenge)
                        If Asc(Mid(Payer_Nachname, LFZ_Datensatz1, 1)) >= Asc("a") And Asc(Mid(Payer_Nachname, LFZ_Datensatz1, 1)) <= Asc("z") Then
                            GoTo Nachname_gefunden
                        End If
                        LFZ_Datensatz1 = LFZ_Datensatz1 + 1
                    End While
                    Payer_Anrede_Titel = Payer_Anrede_Titel.ToLower
                    Payer_Anrede_Titel = StrConv(Payer_Anrede_Titel, VbStrConv.ProperCase)
                    Payer_Anrede_Titel = Replace(Payer_Anrede_Titel, " Und ", " und ")
                    Payer_Anrede_Titel = Replace(Payer_Anrede_Titel, " Von ", " von ")
                    Payer_Vorname = Payer_Vorname.ToLower
                    Payer_Vorname = StrConv(Payer_Vorname, VbStrConv.ProperCase)
                    Payer_Vorname = Replace(Payer_Vorname, " Und ", " und ")
                    Payer_Vorname = Replace(Payer_Vorname, " Von ", " von ")
                    Payer_Nachname = Payer_Nachname.ToLower
                    Payer_Nachname = StrConv(Payer_Nachname, VbStrConv.ProperCase)
                    Payer_Nachname = Replace(Payer_Nachname, " Und ", " und ")
                    Payer_Nachname = Replace(Payer_Nachname, " Von ", " von ")
Nachname_gefunden:
                    laenge = Len(sAll)
                    LFZ_Datensatz1 = 1
                    While (LFZ_Datensatz1 <= laenge)
                        If Asc(Mid(sAll, LFZ_Datensatz1, 1)) >= Asc("a") And Asc(Mid(sAll, LFZ_Datensatz1, 1)) <= Asc("z") Then
                            GoTo Text_gefunden
                        End If
                        LFZ_Datensatz1 = LFZ_Datensatz1 + 1
                    End While
                    sAll = StrConv(sAll, VbStrConv.ProperCase)
                    sAll = Replace(sAll, " Und ", " und ")
                    sAll = Replace(sAll, " Von ", " von ")
                    sAll = Replace(sAll, " Um ", " um ")
                    sAll = Replace(sAll, " Der ", " der ")
                    sAll = Replace(sAll, " Die ", " die ")
                    sAll = Replace(sAll, " Das ", " das ")


Text_gefunden:

                    ' One comma-separated line in column order. Commas are removed from the
                    ' account holder and the remittance text first, so these texts cannot add
                    ' fields when the line is split. The amount already uses a dot, so its comma
                    ' replace changes nothing.
                    einzeilig = Einrichtung_id & "," & Kampagnen_id & "," & Kontaktliste & "," & Replace(sAMount, ",", ".") & "," & sTag_Der_Zuwendung & "," & Payer_Konto & "," & Replace(Trim(Trim(Payer_Anrede_Titel) & " " & Trim(Payer_Vorname) & " " & Trim(Payer_Nachname)), ",", " ") & "," & Zahlungsmethode_id & "," & Replace(sAll, ",", " ") & ",1,2," & Spendenart_id

                    ImportfelderArray = einzeilig.Split(",")
                    row = dt.NewRow
                    ' ItemArray takes the split strings in column order.
                    row.ItemArray = ImportfelderArray
                    dt.Rows.Add(row)

                    ' Skips the Weiter block, which is reached only by GoTo for lines that are not
                    ' imported.
                    Continue For

' Marked row: only amount and value date are real values, and every other column holds "***" or
' "*** KEIN IMPORT ***". lfd_offen counts these rows.
Weiter:             ' Ausgabe mit Auslassung *** KEIN IMPORT ***

                    sAMount = Replace(Replace(Trim(s.Lines(i).Amount.ToString), ".", ""), ",", ".") 'Spendensumme 
                    sTag_Der_Zuwendung = Strings.Left(s.Lines(i).ValueDate.ToString, 10)
                    lfd_offen = lfd_offen + 1
                    einzeilig = "***,***,***," & Replace(sAMount, ",", ".") & "," & sTag_Der_Zuwendung & ",***,*** KEIN IMPORT ***,***,*** KEIN IMPORT ***,***,***,***"
                    ImportfelderArray = einzeilig.Split(",")
                    row = dt.NewRow
                    row.ItemArray = ImportfelderArray
                    dt.Rows.Add(row)

                Next

            Next
        End Using

        ' The table is bound after the loop, so the grid shows all rows at once.
        RadGridView1.DataSource = dt
        ' Imported rows are counted as all rows minus marked ones, so 10 rows with 3 marked gives
        ' "Vorschau (7 von 10 ...)".
        RadGridView1.TitleText = "Vorschau (" & (RadGridView1.RowCount - lfd_offen).ToString & " von " & RadGridView1.RowCount.ToString & " Datensätze werden importiert ...)"
        RadGridView1.AllowAddNewRow = False
        RadGridView1.AllowDeleteRow = False
        ' Widths are set by column index and depend on the twelve columns created above, in that
        ' order.
        RadGridView1.Columns(0).Width = "30"
        RadGridView1.Columns(1).Width = "30"
        RadGridView1.Columns(2).Width = "40"
        RadGridView1.Columns(3).Width = "65"
        RadGridView1.Columns(4).Width = "70"
        RadGridView1.Columns(5).Width = "30"
        RadGridView1.Columns(6).Width = "165"
        RadGridView1.Columns(7).Width = "30"
        RadGridView1.Columns(8).Width = "240"
        RadGridView1.Columns(9).Width = "30"
        RadGridView1.Columns(10).Width = "30"
        RadGridView1.Columns(11).Width = "30"
        RadGridView1.Refresh()
        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

End Class
