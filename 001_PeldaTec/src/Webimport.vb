' Reads donation exports into a MySQL donor database from a Windows Forms window. The preview
' button parses the chosen file into the form-level DataTable dt and binds it to the grid. The
' import button then runs the importer for the format chosen in RadDropDownList1, and that
' importer reads only dt, so a preview must be loaded first. Both importers walk dt from its last
' row back to row 0 and skip rows that are not newer than the account's Lastimport date; for each
' remaining row they find a contact by IBAN or by a name pattern, create one and read its new ID
' back when none is found, and then insert a Spenden row. The first error stops the loop, is shown
' in RadTextBox2 and leaves Lastimport unchanged. The load handler opens the connection and fills
' the facility list that both importers check.
Imports System.Text
Imports System.Globalization
Imports Devart.Data.MySql

''' <summary>
''' The form keeps the preview table between the two button clicks. All lookups and statements in
''' the import code go through the DBClasses instance; the form's own connection field is handed
''' only to the facility list loader.
''' </summary>
Public Class Webimport
    ''' <summary>
    ''' Holds the path picked in the open dialog. It is reset to Nothing when the dialog is
    ''' cancelled, and that ends the preview handler early.
    ''' </summary>
    Dim fileName As String
    ''' <summary>
    ''' Shared database helper. The importers treat any non-empty string returned by its
    ''' ExecSQLSQLMySql as an error text and treat an empty one as success.
    ''' </summary>
    Dim oDBClasses As New DBClasses
    ''' <summary>
    ''' Opened in the load handler, passed only to the facility drop-down loader, and disposed in
    ''' the Disposed handler.
    ''' </summary>
    Private oleConn1 As MySqlConnection
    ''' <summary>
    ''' Preview table that RadButton1 fills and both importers read. Each new preview replaces it,
    ''' so an import works on the file most recently loaded, whatever format was chosen when it was
    ''' loaded.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Row buffer used only by the bank-format reader in the preview handler.
    ''' </summary>
    Dim row As DataRow
    ''' <summary>
    ''' Dispatches on the display text of the chosen format. A selection with neither text does
    ''' nothing, and no check is made that dt holds a preview of the same format.
    ''' </summary>
    Private Sub RadButton2_Click(sender As Object, e As EventArgs) Handles RadButton2.Click
        If IsNothing(RadDropDownList1.SelectedItem) Then Exit Sub

        'Importmodul in Abhängigkeit des Formats starten
        If RadDropDownList1.SelectedItem.Text = "RaiseNow" Then
            RaiseNow()
        End If
        If RadDropDownList1.SelectedItem.Text = "Deutsche Bank" Then
            DtBank()
        End If


    End Sub
    ''' <summary>
    ''' Imports the web-donation preview. For each kept row it maps the export columns to donation
    ''' fields, builds a comment text, finds or creates the contact and inserts one Spenden row; an
    ''' existing contact also gets its address data updated from the row. Progress goes to
    ''' RadTextBox1, and the result or the first error goes to RadTextBox2.
    ''' </summary>
    Private Sub RaiseNow()
        Me.Cursor = Cursors.WaitCursor
        Dim Importergebnis As String
        Try
            Dim Zaehler As Integer = 0
            Dim LastimportDatum As String = ""
            Dim KampagnenID0 As String
            Dim EinrichtungsName0 As String
            Dim EinrichtungsID0 As String
            Dim bestellnr As String
            Dim index As Integer
            Dim Kommentar As String
            Dim Spendendatum As String
            Dim Betrag As String
            Dim Waehrung As String
            Dim Anrede As String
            Dim Vorname As String
            Dim Nachname As String
            Dim Firma As String
            Dim Firma_Zusatz As String
            Dim EMail As String
            Dim Send_Newsletter As String
            Dim ABO_String As String
            Dim Straße As String
            Dim Zusatz As String
            Dim PLZ As String
            Dim Stadt As String
            Dim Land As String
            Dim Spendenbescheinigung As String
            Dim Min_Datum As String
            Dim Verwendungszweck As String
            Dim Zahlungsweg As String
            Dim Zahlungsmethode_ID As String
            Dim Zahlungsweg_ID As String
            Dim Bezeichnung As String
            Dim Aktuelle_Kampagne_ID As String
            Dim Abo As String
            Dim Bemerkung As String
            Dim Spendenzweck As String
            Dim Spendeninfo As String
            Dim Datum_Spende As String
            Dim AngelegtDatum As String
            Dim ID As String
            Dim Status_Code As String
            Dim Gesperrt As String
            Dim MwSt As String
            Dim Angelegt_am As String
            Dim angelegt_von As String
            Dim geaendert_am As String
            Dim Grund_fuer_Loeschung As String
            Dim Fehlerstatus As String
            Dim Person_Kontonummer As String
            Dim Ursprungsbetrag As String
            Dim Kontoinhaber As String
            Dim RQ_Erstellt_Datum_neu As String
            Dim DatenschutzInfo As String
            Dim KontaktID As String
            Dim sAnrede As String
            Dim Anrede_String As String
            Dim Importstring_neu As String
            Dim Fehlertext As String

            Importergebnis = ""

            ' Looked up once before the loop. Every donation of this run gets the same campaign
            ' ID, which is put into the INSERT without quotes.
            KampagnenID0 = oDBClasses.feldreadMySQL("Kampagnen", "LTRIM_ORACLE(RTRIM_ORACLE(Bezeichnung))", "'Webspende'", "id")

            ' The Lastimport key is "Webkonto " followed by the facility ID, so each facility
            ' keeps its own last-import date, apart from the fixed bank key used in DtBank. For
            ' example, facility ID 7 gives the key "Webkonto 7".
            EinrichtungsName0 = "Webkonto " & RadDropDownList3.SelectedValue
            ' With no facility chosen, SelectedValue is Nothing, and under late binding Nothing
            ' compares equal to 0. The message therefore also appears while the list still shows
            ' its placeholder text.
            If RadDropDownList3.SelectedValue = 0 Then
                Telerik.WinControls.RadMessageBox.Show(" Bitte die 'Einrichtung' auswählen!", "Information")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' The facility ID is spliced into the Spenden INSERT as an unquoted number.
            EinrichtungsID0 = RadDropDownList3.SelectedValue
            ' Only row 0's date is stored as the new Last_Import after the loop, so it should carry
            ' the latest date in the file. With no preview loaded, dt has no rows, Rows(0) throws
            ' and the Catch shows the exception.
            LastimportDatum = Strings.Left(LTrim(dt.Rows(0)("Erstellt").ToString), 10)
            ' The stored value is cut to its first 10 characters, so a stored value with a time
            ' part is compared as a date only.
            Dim LetzterImport As String = Strings.Left(feldread("Lastimport", "Konto", "'" & EinrichtungsName0 & "'", "Last_Import"), 10)

            If LetzterImport <> "" Then
                ' index has not been assigned yet and is still 0, so this tests row 0, the row
                ' whose date becomes the new Last_Import. If that date is not newer than the
                ' stored one, the whole file counts as imported and nothing is written.
                If CDate(Strings.Left(LTrim(RTrim(dt.Rows(index)("Erstellt").ToString)), 10)) > CDate(LetzterImport) = False Then
                    RadTextBox2.Text = "Importergebnis: Daten für Webkonto " & RadDropDownList3.SelectedValue & " bereits importiert. Letztes Datum ist " & LetzterImport
                    RadTextBox2.Refresh()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If
            ' Two header names for the transaction number are accepted. Whichever one is present
            ' supplies the purpose text, the Re.-Nr. line of the comment and ID.
            If dt.Columns.Contains("Transaktions-Identifikationsnummer") Then
                bestellnr = "Transaktions-Identifikationsnummer"
            Else
                bestellnr = "Identifikationsnummer"
            End If

            ' Walking from the last row back to row 0 books the rows in reverse file order. For a
            ' file sorted newest first, the oldest donation is booked first.
            For index = dt.Rows.Count() - 1 To 0 Step -1
                ' Status is trimmed and upper-cased before the comparison, so failed and pending
                ' transactions are skipped in any letter case. Every other status goes on to be
                ' booked.
                If UCase(LTrim(RTrim(dt.Rows(index)("Status").ToString))) = "FAILED" Then Continue For
                If UCase(LTrim(RTrim(dt.Rows(index)("Status").ToString))) = "PENDING" Then Continue For
                ' Rows on or before the stored Last_Import were booked by an earlier import.
                If LetzterImport <> "" AndAlso Not CDate(Strings.Left(LTrim(RTrim(dt.Rows(index)("Erstellt").ToString)), 10)) > CDate(LetzterImport) Then Continue For

                ' Kommentar is reset for each row because the steps below append to it in several
                ' places.
                Kommentar = ""
                Spendendatum = Strings.Left(LTrim(RTrim(dt.Rows(index)("Erstellt").ToString)), 10)

                'BUCHUNGSBETRAG
                Betrag = Replace(LTrim(RTrim(dt.Rows(index)("Betrag").ToString)), ",", "")
                ' Commas have already been stripped as thousands separators, and SqlZahl then
                ' parses with the invariant culture. Example: "1,250.50" becomes "1250.50" and is
                ' inserted as 1250.50. An empty or non-numeric amount stops the loop with a
                ' message, so Lastimport is not advanced.
                Dim BetragZahl As String = SqlZahl(Betrag)
                If BetragZahl Is Nothing Then
                    Importergebnis = Importergebnis & "Ungültiger Betrag: " & Betrag & vbNewLine
                    Exit For
                End If
                Betrag = BetragZahl
                Waehrung = LTrim(RTrim(dt.Rows(index)("Währung").ToString))

                ' The export's English title codes are mapped to the German forms that the
                ' salutation logic below searches for. Other values pass through unchanged.
                Anrede = LTrim(RTrim(dt.Rows(index)("Anrede").ToString))
                If UCase(Anrede) = "MR" Then Anrede = "Herr"
                If UCase(Anrede) = "MS" Then Anrede = "Frau"
                Vorname = LTrim(RTrim(dt.Rows(index)("Vorname").ToString))
                Nachname = LTrim(RTrim(dt.Rows(index)("Nachname").ToString))

                ' The export's Name column feeds Firma, and values longer than 75 characters are
                ' split. Example: a 160-character name gives Firma as the first 75 characters and
                ' Firma_Zusatz as the remaining 85 cut to 75, so the last 10 are dropped.
                Firma = LTrim(RTrim(dt.Rows(index)("Name").ToString))
                Firma_Zusatz = ""
                If Firma.Length > 75 Then
                    Firma = Strings.Left(LTrim(RTrim(dt.Rows(index)("Name").ToString)), 75)
                    Firma_Zusatz = Strings.Right(LTrim(RTrim(dt.Rows(index)("Name").ToString)), LTrim(RTrim(dt.Rows(index)("Name").ToString)).Length - 75)
                    If Firma_Zusatz.Length > 75 Then Firma_Zusatz = Strings.Left(Firma_Zusatz, 75)
                End If
                EMail = LTrim(RTrim(dt.Rows(index)("E-Mail-Adresse").ToString))


                ' Send_Newsletter is set to Ja right here, so ABO_String is aktiv for every row
                ' and every contact written by this import gets Status aktiv.
                Send_Newsletter = "Ja"
                If UCase(Send_Newsletter) = "JA" Then
                    ABO_String = "aktiv"
                Else
                    ABO_String = "gesperrt"
                End If

                ' Street and house number are joined with one space. A row with both empty yields
                ' a single space, which trims to empty and is then left out of the contact UPDATE.
                Straße = LTrim(RTrim(dt.Rows(index)("Strasse").ToString)) & " " & LTrim(RTrim(dt.Rows(index)("Nummer").ToString))
                Zusatz = LTrim(RTrim(dt.Rows(index)("Adresszusatz").ToString))
                PLZ = LTrim(RTrim(dt.Rows(index)("Postleitzahl").ToString))
                Stadt = LTrim(RTrim(dt.Rows(index)("Ort").ToString))
                Land = LTrim(RTrim(dt.Rows(index)("Land").ToString))

                ' Only the text TRUE, in any letter case, counts as a receipt request. Min_Datum
                ' is spliced raw into Spendenbesch_am: it is the SQL keyword Null when a receipt
                ' is wanted and a quoted fixed date literal otherwise.
                Spendenbescheinigung = LTrim(RTrim(dt.Rows(index)("Spendenbescheinigung").ToString))
                If UCase(Spendenbescheinigung) = "TRUE" Then
                    Spendenbescheinigung = "Ja"
                Else
                    Spendenbescheinigung = "Nein"
                End If
                If UCase(Spendenbescheinigung) <> "JA" Then
                    Min_Datum = "'1900-01-01'"
                Else
                    Min_Datum = "Null"
                End If

                Verwendungszweck = LTrim(RTrim(dt.Rows(index)(bestellnr).ToString))
                ' Two provider codes are normalised to stored method names, and the result is
                ' looked up by name in Zahlungsmethode. When that lookup returns empty, the ID of
                ' Überweisung is used instead, so a row with an unknown payment method is still
                ' booked.
                Zahlungsweg = LTrim(RTrim(dt.Rows(index)("Zahlungsmethode").ToString))
                If UCase(Zahlungsweg) = "PAYPAL" Then Zahlungsweg = "PayPal"

                If UCase(Zahlungsweg) = "SEPA_DD" Then Zahlungsweg = "Stripe SEPA Überweisung"

                Zahlungsmethode_ID = 0
                Zahlungsweg_ID = oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'" & SqlText(LTrim(RTrim(Zahlungsweg))) & "'", "id")
                If Zahlungsweg_ID = "" Then
                    Zahlungsmethode_ID = 0
                Else
                    Zahlungsmethode_ID = CInt(Zahlungsweg_ID)
                End If
                If Zahlungsmethode_ID = 0 Then Zahlungsmethode_ID = CInt(oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'Überweisung'", "id"))

                Bezeichnung = LTrim(RTrim(dt.Rows(index)("Touchpoint-Name").ToString))
                Aktuelle_Kampagne_ID = LTrim(RTrim(dt.Rows(index)("ID der Touchpoint-Lösung").ToString))

                Abo = ""
                Bemerkung = ""
                Spendenzweck = ""

                ' A value other than empty or unverrechnet adds an Re.-Nr. line. Example: ID abc
                ' with an empty Kommentar column and no receipt gives the lines "Re.-Nr. abc",
                ' then an empty line, then "Spendenquittung: Nein".
                Spendeninfo = LTrim(RTrim(dt.Rows(index)(bestellnr).ToString))
                If Spendeninfo <> "" And Spendeninfo <> "unverrechnet" Then
                    If LTrim(RTrim(Kommentar)) <> "" Then
                        Kommentar = Kommentar & "Re.-Nr. " & Spendeninfo & vbNewLine
                    Else
                        Kommentar = "Re.-Nr. " & Spendeninfo & vbNewLine
                    End If
                End If

                Datum_Spende = Strings.Left(LTrim(RTrim(dt.Rows(index)("Erstellt").ToString)), 10)

                AngelegtDatum = Replace(LTrim(RTrim(dt.Rows(index)("Gebühr").ToString)), ",", "")

                ID = LTrim(RTrim(dt.Rows(index)(bestellnr).ToString))

                Status_Code = LTrim(RTrim(dt.Rows(index)("Status").ToString))
                If UCase(Status_Code) = "SUCCEEDED" Then Status_Code = "durchgefuehrt"
                Gesperrt = ""

                ' MwSt ends up in the SpendenartID column of the Spenden INSERT. DatenschutzInfo
                ' is set to empty below, so neither the switch to 3 nor the note about an ended
                ' standing order is reached, and the value stays 1.
                MwSt = "1"
                Angelegt_am = Strings.Left(LTrim(RTrim(dt.Rows(index)("Erstellt").ToString)), 10)
                angelegt_von = Strings.Left(LTrim(RTrim(dt.Rows(index)("Erstellt").ToString)), 10)
                geaendert_am = ""

                Grund_fuer_Loeschung = Spendendatum
                Fehlerstatus = "Nein"


                Person_Kontonummer = ""
                Ursprungsbetrag = ""

                Kontoinhaber = ""
                ' Kontoinhaber starts empty, so it is always the first name and last name joined
                ' by a space. With both names empty it is a single space, which trims to empty in
                ' the INSERT.
                If LTrim(RTrim(Kontoinhaber)) = "" Then Kontoinhaber = LTrim(RTrim(Vorname)) & " " & LTrim(RTrim(Nachname))

                ' The export's free comment is appended even when it is empty; in that case only a
                ' line break is added.
                If LTrim(RTrim(Kommentar)) <> "" Then
                    Kommentar = Kommentar & LTrim(RTrim(dt.Rows(index)("Kommentar").ToString)) & vbNewLine
                Else
                    Kommentar = LTrim(RTrim(dt.Rows(index)("Kommentar").ToString)) & vbNewLine
                End If

                RQ_Erstellt_Datum_neu = Strings.Left(LTrim(RTrim(dt.Rows(index)("Erstellt").ToString)), 10)

                DatenschutzInfo = ""


                If RTrim(LTrim(DatenschutzInfo)) <> "" Then
                    MwSt = "3"
                End If

                If DatenschutzInfo = "Abgebrochen(Kunde)" Then
                    If LTrim(RTrim(Kommentar)) <> "" Then Kommentar = Kommentar & "*** Dauerspende beendet ***" & vbNewLine Else Kommentar = "*** Dauerspende beendet ***" & vbNewLine
                End If
                If LTrim(RTrim(Kommentar)) <> "" Then
                    Kommentar = Kommentar & "Spendenquittung: " & Spendenbescheinigung & vbNewLine
                Else
                    Kommentar = "Spendenquittung: " & Spendenbescheinigung & vbNewLine
                End If

                ' The counter counts the rows that reached this point, not the rows in the file;
                ' skipped rows do not raise it.
                Zaehler = Zaehler + 1
                ' The loop runs on the UI thread, so the text box and the form are repainted
                ' explicitly to show progress during a long import.
                RadTextBox1.Text = "Verarbeite Datensatz-Nr. " & Zaehler.ToString
                RadTextBox1.Refresh()
                Refresh()

                ' Person_Kontonummer is empty for this format, so this IBAN lookup is made with an
                ' empty IBAN value.
                KontaktID = oDBClasses.feldreadMySQL("IBANSuche", "IBAN", "'" & SqlText(LTrim(RTrim(Person_Kontonummer))) & "'", "KontaktID")

                ' A row without first name, last name and company is not searched for, as its
                ' pattern would match every contact; it becomes a new contact.
                If KontaktID = "" And Vorname & Nachname & Firma <> "" Then
                    ' A person is searched with the pattern '%FIRST LAST%' against the upper-cased
                    ' Kontaktname; a company is searched with '%FIRMA%' and then '%LAST FIRMA%'.
                    ' Example: first name X, last name Y and no company give '%X Y%'. feldread
                    ' returns the first matching row's KontaktID, so when several contacts match,
                    ' the one the database returns first is used.
                    If LTrim(RTrim(Firma)) = "" Then
                        KontaktID = feldread("Kontaktsuche", "UPPER(Kontaktname)", "'" & "%" & SqlText(Trim(UCase(LTrim(RTrim(Vorname))) & " " & UCase(LTrim(RTrim(Nachname))))) & "%'", "KontaktID")
                    Else
                        KontaktID = feldread("Kontaktsuche", "UPPER(Kontaktname)", "'" & "%" & SqlText(Trim(UCase(LTrim(RTrim(Firma))))) & "%'", "KontaktID")

                        If KontaktID = "" Then
                            KontaktID = feldread("Kontaktsuche", "UPPER(Kontaktname)", "'" & "%" & SqlText(Trim(UCase(LTrim(RTrim(Nachname))) & " " & UCase(LTrim(RTrim(Firma))))) & "%'", "KontaktID")
                        End If
                    End If
                End If

                ' Apostrophes become spaces before SqlText runs, so the stored comment holds no
                ' quote characters.
                Kommentar = Replace(Kommentar, "'", " ")



                ' When a contact is found, the donation is inserted first and the contact is
                ' updated afterwards. An error in the update therefore still leaves the donation
                ' booked.
                If KontaktID <> "" Then
                    Importstring_neu = "INSERT INTO Spenden (EinrichtungID,KampagnenID,KontaktID,Betrag,Tag_der_Zuwendung,IBAN,Kontoinhaber,ZahlungsmethodeID,Bemerkungen,Bezahlt,SpendenzweckID,Spendenbesch_am,SpendenartID) VALUES(" & EinrichtungsID0 & "," & KampagnenID0 & "," & KontaktID & "," & Betrag & ",'" & SqlText(Spendendatum) & "','" & SqlText(Person_Kontonummer) & "','" & SqlText(LTrim(RTrim(Kontoinhaber))) & "'," & Zahlungsmethode_ID & ",'" & SqlText(LTrim(RTrim(Kommentar))) & "',1,2," & Min_Datum & "," & MwSt & ") "

                    Importergebnis = Importergebnis & oDBClasses.ExecSQLSQLMySql(Importstring_neu)
                    ' A non-empty return from ExecSQLSQLMySql is treated as an error text. Every
                    ' path that makes Importergebnis non-empty leaves the loop, so it is empty
                    ' before each statement, and the Lastimport update below is then skipped.
                    If Importergebnis <> "" Then
                        Importergebnis = Importergebnis & vbNewLine
                        Exit For
                    End If

                    ' The salutation is stored in the Webseite column. An empty title gives the
                    ' neutral form, and a title containing Frau or Herr gives the gendered form
                    ' with the last name; for example, Herr and Y give "Sehr geehrter Herr Y, ".
                    ' Any other title gives no salutation unless a company is set.
                    sAnrede = LTrim(RTrim(Anrede))
                    Anrede_String = ""

                    If sAnrede = "" Then
                        Anrede_String = "Sehr geehrte Damen und Herren, "
                    Else
                        If InStr(sAnrede, "Frau") > 0 Then Anrede_String = "Sehr geehrte " & sAnrede & " " & LTrim(RTrim(Nachname)) & ", "
                        If InStr(sAnrede, "Herr") > 0 Then Anrede_String = "Sehr geehrter " & sAnrede & " " & LTrim(RTrim(Nachname)) & ", "
                    End If

                    If Anrede_String = "" And LTrim(RTrim(Firma)) <> "" Then
                        Anrede_String = "Sehr geehrte Damen und Herren, "
                    End If


                    ' Only non-empty values are written, so a sparse row does not blank data
                    ' already stored on the contact.
                    Importstring_neu = "Update Kontaktliste SET "

                    If LTrim(RTrim(Anrede)) <> "" Then
                        Importstring_neu = Importstring_neu & " Anr_titel ='" & SqlText(LTrim(RTrim(Anrede))) & "',"
                    End If
                    If LTrim(RTrim(Vorname)) <> "" Then
                        Importstring_neu = Importstring_neu & " Vorname='" & SqlText(LTrim(RTrim(Vorname))) & "',"
                    End If
                    If LTrim(RTrim(Nachname)) <> "" Then
                        Importstring_neu = Importstring_neu & " Name ='" & SqlText(LTrim(RTrim(Nachname))) & "',"

                    End If
                    If LTrim(RTrim(Firma)) <> "" Then
                        Importstring_neu = Importstring_neu & " Firma='" & SqlText(LTrim(RTrim(Firma))) & "',"

                    End If
                    If LTrim(RTrim(Firma_Zusatz)) <> "" Then
                        Importstring_neu = Importstring_neu & " Firma_Zusatz='" & SqlText(LTrim(RTrim(Firma_Zusatz))) & "',"

                    End If
                    If LTrim(RTrim(Straße)) <> "" Then
                        Importstring_neu = Importstring_neu & " Adresse='" & SqlText(LTrim(RTrim(Straße))) & "',"

                    End If
                    If LTrim(RTrim(Zusatz)) <> "" Then
                        Importstring_neu = Importstring_neu & " Adresse_Zusatz='" & SqlText(LTrim(RTrim(Zusatz))) & "',"

                    End If
                    If LTrim(RTrim(PLZ)) <> "" Then
                        Importstring_neu = Importstring_neu & " PLZ='" & SqlText(LTrim(RTrim(PLZ))) & "',"

                    End If
                    If LTrim(RTrim(Stadt)) <> "" Then
                        Importstring_neu = Importstring_neu & " ORT='" & SqlText(LTrim(RTrim(Stadt))) & "',"

                    End If
                    If LTrim(RTrim(Land)) <> "" Then
                        Importstring_neu = Importstring_neu & " Land='" & SqlText(LTrim(RTrim(Land))) & "',"

                    End If
                    If LTrim(RTrim(EMail)) <> "" Then
                        Importstring_neu = Importstring_neu & " Email='" & SqlText(LTrim(RTrim(EMail))) & "',"

                    End If
                    If LTrim(RTrim(Anrede_String)) <> "" Then
                        Importstring_neu = Importstring_neu & " Webseite='" & SqlText(LTrim(RTrim(Anrede_String))) & "',"

                    End If
                    If LTrim(RTrim(ABO_String)) <> "" Then
                        Importstring_neu = Importstring_neu & " Status='" & SqlText(LTrim(RTrim(ABO_String))) & "',"
                    End If

                    ' ABO_String is never empty, so the SET list holds at least Status. Cutting
                    ' the last character therefore always removes a trailing comma.
                    Importstring_neu = Strings.Left(Importstring_neu, Importstring_neu.Length - 1)
                    ' KontaktID is spliced unquoted, as returned by the lookup that found the
                    ' contact.
                    Importstring_neu = Importstring_neu & " WHERE ID = " & KontaktID
                    Importergebnis = Importergebnis & oDBClasses.ExecSQLSQLMySql(Importstring_neu)
                    If Importergebnis <> "" Then
                        Importergebnis = Importergebnis & vbNewLine
                        Exit For
                    End If
                Else

                    sAnrede = LTrim(RTrim(Anrede))
                    Anrede_String = ""

                    If sAnrede = "" Then
                        Anrede_String = "Sehr geehrte Damen und Herren, "
                    Else
                        If InStr(sAnrede, "Frau") > 0 Then Anrede_String = "Sehr geehrte " & sAnrede & " " & LTrim(RTrim(Nachname)) & ", "
                        If InStr(sAnrede, "Herr") > 0 Then Anrede_String = "Sehr geehrter " & sAnrede & " " & LTrim(RTrim(Nachname)) & ", "
                    End If

                    If Anrede_String = "" And LTrim(RTrim(Firma)) <> "" Then
                        Anrede_String = "Sehr geehrte Damen und Herren, "
                    End If


                    ' The last name is capped at 50 characters before the INSERT. The same capped
                    ' value is later used for the ID read-back, so the two stay consistent.
                    If Len(Nachname) > 50 Then Nachname = Strings.Left(Nachname, 50)

                    ' Unlike the UPDATE, this writes every column, empty strings included.
                    Importstring_neu = "INSERT INTO Kontaktliste (Anr_Titel,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz,PLZ,Ort,Land,Email,Webseite,Status) VALUES('" & SqlText(LTrim(RTrim(Anrede))) & "','" & SqlText(LTrim(RTrim(Vorname))) & "','" & SqlText(LTrim(RTrim(Nachname))) & "','" & SqlText(LTrim(RTrim(Firma))) & "','" & SqlText(LTrim(RTrim(Firma_Zusatz))) & "','" & SqlText(LTrim(RTrim(Straße))) & "','" & SqlText(LTrim(RTrim(Zusatz))) & "','" & SqlText(LTrim(RTrim(PLZ))) & "','" & SqlText(LTrim(RTrim(Stadt))) & "','" & SqlText(LTrim(RTrim(Land))) & "','" & SqlText(LTrim(RTrim(EMail))) & "','" & SqlText(Anrede_String) & "','" & SqlText(LTrim(RTrim(ABO_String))) & "') "

                    Importergebnis = Importergebnis & oDBClasses.ExecSQLSQLMySql(Importstring_neu)
                    If Importergebnis <> "" Then
                        Importergebnis = Importergebnis & vbNewLine
                        Exit For

                    End If

                    ' The new ID is read back by exact match on title, first and last name, or on
                    ' Firma alone for companies. Only contacts with Status aktiv or gesperrt
                    ' count. If several contacts share these values, the newest one, the contact
                    ' just written, is used.
                    If LTrim(RTrim(Firma)) = "" Then
                        KontaktID = Feldread_KontaktID(LTrim(RTrim(Anrede)), LTrim(RTrim(Vorname)), LTrim(RTrim(Nachname)))
                    Else
                        KontaktID = Feldread_KontaktID("", "", LTrim(RTrim(Firma)))

                    End If

                    ' Without an ID the donation cannot be linked to a contact, so the run stops
                    ' here and Lastimport is not advanced.
                    If KontaktID = "" Then
                        Importergebnis = "Fehler beim Erzeugen des neuen Kontaktes!"
                        Exit For
                    End If


                    ' Same INSERT as in the found-contact branch, now using the ID that was just
                    ' read back.
                    Importstring_neu = "INSERT INTO Spenden (EinrichtungID,KampagnenID,KontaktID,Betrag,Tag_der_Zuwendung,IBAN,Kontoinhaber,ZahlungsmethodeID,Bemerkungen,Bezahlt,SpendenzweckID,Spendenbesch_am,SpendenartID) VALUES(" & EinrichtungsID0 & "," & KampagnenID0 & "," & KontaktID & "," & Betrag & ",'" & SqlText(Spendendatum) & "','" & SqlText(Person_Kontonummer) & "','" & SqlText(LTrim(RTrim(Kontoinhaber))) & "'," & Zahlungsmethode_ID & ",'" & SqlText(LTrim(RTrim(Kommentar))) & "',1,2," & Min_Datum & "," & MwSt & ") "

                    Importergebnis = Importergebnis & oDBClasses.ExecSQLSQLMySql(Importstring_neu)
                    If Importergebnis <> "" Then
                        Importergebnis = Importergebnis & vbNewLine
                        Exit For
                    End If

                End If
            Next

            ' The Lastimport row is updated if present and inserted otherwise, using the date
            ' taken from row 0 before the loop. A loop that ended on an error stores nothing, so
            ' the file can be imported again.
            If Strings.Left(feldread("Lastimport", "Konto", "'" & LTrim(RTrim(EinrichtungsName0)) & "'", "Last_Import"), 10) <> "" Then
                ' The date written is LastimportDatum, the first 10 characters of row 0's Erstellt
                ' value, stored as given.
                Importstring_neu = "UPDATE Lastimport SET Last_Import='" & SqlText(LastimportDatum) & "' WHERE Konto='" & EinrichtungsName0 & "'"
            Else
                Importstring_neu = "INSERT INTO Lastimport (Konto,Last_Import) VALUES('" & EinrichtungsName0 & "','" & SqlText(LastimportDatum) & "')"
            End If
            ' The Lastimport statement runs only when the loop recorded no error, and its own
            ' error text goes into Fehlertext.
            If Importergebnis = "" Then Fehlertext = oDBClasses.ExecSQLSQLMySql(Importstring_neu) Else Fehlertext = ""

            ' Both texts are combined into one message. When both are empty, every statement of
            ' the run succeeded.
            If Fehlertext <> "" Or Importergebnis <> "" Then
                Importergebnis = "Importergebnis: " & Importergebnis & vbNewLine & Fehlertext
            Else
                Importergebnis = "Importergebnis: OK"
            End If
        Catch ex As Exception
            ' Any exception ends the import and shows the full exception text in place of the
            ' result. Examples are a column name that is missing from dt or a date that CDate
            ' cannot parse.
            Importergebnis = "Importergebnis: " & ex.ToString

        End Try
        RadTextBox2.Text = Importergebnis
        RadTextBox2.Refresh()
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Loads the chosen file into a new dt and shows it in RadGridView1. The web format goes
    ''' through TextFieldParser with quote handling; the bank format is read line by line and split
    ''' on semicolons after a search for its header line. Each branch first clears the grid, the
    ''' file label and both status boxes, so old results do not appear next to a new preview.
    ''' </summary>
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click

        If IsNothing(RadDropDownList1.SelectedItem) Then Exit Sub

        'CSV-Datei im Format der Raisenow- Webspende einlesen und eine Tabelle aus den Daten erzeugen.

        If RadDropDownList1.SelectedItem.Text = "RaiseNow" Then
            Me.Cursor = Cursors.WaitCursor
            ' dt is replaced before the dialog opens, so cancelling the dialog still discards the
            ' previous preview.
            dt = New DataTable
            RadGridView1.DataSource = Nothing
            RadGridView1.Refresh()
            RadLabel3.Text = "- keine -"
            RadLabel3.Refresh()
            RadTextBox1.Text = "Verarbeite Datensatz-Nr. "
            RadTextBox1.Refresh()
            RadTextBox2.Text = "Importergebnis: - "
            RadTextBox2.Refresh()
            Dim result As DialogResult
            Dim dlg As New OpenFileDialog
            With dlg
                dlg.Filter = "Alle Dateien(*.csv)|*.CSV"
                ' The dialog starts in the folder given by the Importpfad app setting.
                dlg.InitialDirectory = System.Configuration.ConfigurationManager.AppSettings("Importpfad")
                result = dlg.ShowDialog()
            End With
            If result = DialogResult.OK Then
                fileName = dlg.FileName
                RadLabel3.Text = fileName
            Else
                fileName = Nothing
                RadLabel3.Text = "- keine -"
            End If
            If fileName = Nothing Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Dim enc As Encoding = Encoding.Default
            dt = New DataTable
            Dim delimiter As String

            ' This branch runs only for the web format, so the comma is the delimiter actually
            ' used.
            If RadDropDownList1.SelectedItem.Text = "Deutsche Bank" Then
                delimiter = vbTab
            Else
                delimiter = ","
            End If

            Using parser As New Microsoft.VisualBasic.FileIO.TextFieldParser(fileName, enc)
                parser.TextFieldType = FileIO.FieldType.Delimited
                parser.SetDelimiters(delimiter)
                ' Quoted fields may contain the delimiter. TrimWhiteSpace is off, so cell values
                ' keep their spaces, and the importers trim them later.
                parser.HasFieldsEnclosedInQuotes = True
                parser.TrimWhiteSpace = False
                ' Kopfzeile einlesen
                If Not parser.EndOfData Then
                    ' An empty header is named after the current column count, and repeated names
                    ' get _1, _2 and so on. Example: the headers Betrag, Betrag and an empty one
                    ' become Betrag, Betrag_1 and Spalte2.
                    Dim headers = parser.ReadFields()
                    For Each header In headers
                        ' Entferne führende / nachgestellte Leerzeichen und NBSP (\u00A0), da manche CSV-Dateien nicht importierbar waren
                        header = header.Replace(ChrW(160), " ").Trim()

                        ' Standardname, falls Header leer ist
                        If String.IsNullOrWhiteSpace(header) Then
                            header = "Spalte" & dt.Columns.Count.ToString()
                        End If

                        ' Eindeutigen Spaltennamen sicherstellen
                        Dim colName = header
                        Dim i = 1
                        While dt.Columns.Contains(colName)
                            colName = header & "_" & i.ToString()
                            i += 1
                        End While

                        ' Spalte hinzufügen
                        dt.Columns.Add(New DataColumn(colName))
                    Next
                End If

                ' Datenzeilen einlesen
                While Not parser.EndOfData
                    ' Non-breaking spaces in the values become ordinary spaces, so the trimming
                    ' done in the importers removes them.
                    Dim fieldsArray = parser.ReadFields()

                    ' Alle Felder durchgehen und NBSP ersetzen
                    For i = 0 To fieldsArray.Length - 1
                        If fieldsArray(i) IsNot Nothing Then
                            fieldsArray(i) = fieldsArray(i).Replace(ChrW(160), " ")
                        End If
                    Next

                    Dim newRow = dt.NewRow()

                    ' Nur so viele Felder einfügen, wie Spalten vorhanden sind
                    For i = 0 To Math.Min(fieldsArray.Length, dt.Columns.Count) - 1
                        ' Fields beyond the header count are dropped. Fields missing from a short
                        ' row stay DBNull, which reads as an empty string through ToString.
                        newRow(i) = fieldsArray(i)
                    Next

                    dt.Rows.Add(newRow)
                End While
            End Using

            ' The title shows the number of rows in the grid after binding.
            RadGridView1.DataSource = dt
            RadGridView1.TitleText = "Vorschau (" & RadGridView1.RowCount.ToString & ")"
            RadGridView1.AllowAddNewRow = False
            RadGridView1.AllowDeleteRow = False

            RadGridView1.Refresh()
            Me.Cursor = Cursors.Default
        End If

        ' A separate If rather than ElseIf; the web branch above has already finished when this
        ' one runs.
        If RadDropDownList1.SelectedItem.Text = "Deutsche Bank" Then
            Me.Cursor = Cursors.WaitCursor
            dt = New DataTable
            RadGridView1.DataSource = Nothing
            RadGridView1.Refresh()
            RadLabel3.Text = "- keine -"
            RadLabel3.Refresh()
            RadTextBox1.Text = "Verarbeite Datensatz-Nr. "
            RadTextBox1.Refresh()
            RadTextBox2.Text = "Importergebnis: - "
            RadTextBox2.Refresh()
            Dim result As DialogResult
            Dim dlg As New OpenFileDialog
            With dlg
                dlg.Filter = "Alle Dateien(*.csv)|*.CSV"
                dlg.InitialDirectory = System.Configuration.ConfigurationManager.AppSettings("Importpfad")
                result = dlg.ShowDialog()
            End With
            If result = DialogResult.OK Then
                fileName = dlg.FileName
                RadLabel3.Text = fileName
            Else
                fileName = Nothing
                RadLabel3.Text = "- keine -"
            End If
            If fileName = Nothing Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Dim enc As Encoding = Encoding.Default
            ' The reader is closed explicitly after the data loop.
            Dim sr As New System.IO.StreamReader(fileName, enc)

            ' The header is the first line whose first semicolon field contains Buchungstag,
            ' searched over the first nine lines. If none of them matches, the tenth line is taken
            ' as the header whatever it holds, and all lines before the header are dropped.
            Dim line As String = Replace(sr.ReadLine, Chr(160), " ")

            Dim sp As String() = line.Split(";")
            If InStr(sp(0), "Buchungstag") > 0 Then
            Else

                line = Replace(sr.ReadLine, Chr(160), " ")
                sp = line.Split(";")
                If InStr(sp(0), "Buchungstag") > 0 Then
                Else
                    line = Replace(sr.ReadLine, Chr(160), " ")
                    sp = line.Split(";")
                    If InStr(sp(0), "Buchungstag") > 0 Then
                    Else
                        line = Replace(sr.ReadLine, Chr(160), " ")
                        sp = line.Split(";")
                        If InStr(sp(0), "Buchungstag") > 0 Then
                        Else
                            line = Replace(sr.ReadLine, Chr(160), " ")
                            sp = line.Split(";")
                            If InStr(sp(0), "Buchungstag") > 0 Then
                            Else
                                line = Replace(sr.ReadLine, Chr(160), " ")
                                sp = line.Split(";")
                                If InStr(sp(0), "Buchungstag") > 0 Then
                                Else
                                    line = Replace(sr.ReadLine, Chr(160), " ")
                                    sp = line.Split(";")
                                    If InStr(sp(0), "Buchungstag") > 0 Then
                                    Else
                                        line = Replace(sr.ReadLine, Chr(160), " ")
                                        sp = line.Split(";")
                                        If InStr(sp(0), "Buchungstag") > 0 Then
                                        Else
                                            line = Replace(sr.ReadLine, Chr(160), " ")
                                            sp = line.Split(";")
                                            If InStr(sp(0), "Buchungstag") > 0 Then
                                            Else
                                                line = Replace(sr.ReadLine, Chr(160), " ")
                                                sp = line.Split(";")

                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                End If
            End If


            ' Header cells become column names exactly as they appear. DataColumnCollection raises
            ' an exception when a name is repeated.
            For Each cell In sp
                dt.Columns.Add(New DataColumn(cell))

            Next

            ' Balance lines, whose first field is Kontostand, are left out, as is any line whose
            ' field count differs from the header's. Fields are split on every semicolon with no
            ' quote handling, so a value that contains a semicolon makes its row too long and the
            ' row is dropped.
            Do While Not sr.EndOfStream
                line = Replace(sr.ReadLine, Chr(160), " ")
                sp = line.Split(";")
                If sp(0) = "Kontostand" Then
                ElseIf sp.Length = dt.Columns.Count Then
                    row = dt.NewRow()
                    row.ItemArray = sp
                    dt.Rows.Add(row)
                End If
            Loop
            sr.Close()

            RadGridView1.DataSource = dt
            RadGridView1.TitleText = "Vorschau (" & RadGridView1.RowCount.ToString & ")"
            RadGridView1.AllowAddNewRow = False
            RadGridView1.AllowDeleteRow = True
            RadGridView1.Refresh()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Webimport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        oleConn1 = Nothing
        ' The stored connection string contains the placeholders XXX, YYY, ZZZ and PPP. They are
        ' replaced with the server, database name, port and password held on LoginForm1 before the
        ' connection is opened.
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()

        Dim sqlstring As String
        sqlstring = "SELECT * FROM Einrichtung WHERE Status='aktiv' ORDER BY Name"
        ' Only active facilities are offered, showing Name with id as the value. SelectedIndex -1
        ' leaves none selected, so the importers' facility checks stop an import until the user
        ' picks one.
        oDBClasses.Load_ComboboxMySQL(sqlstring, RadDropDownList3, oleConn1, "Name", "id")
        RadDropDownList3.DropDownListElement.AutoCompleteSuggest.SuggestMode = Telerik.WinControls.UI.SuggestMode.Contains
        RadDropDownList3.SelectedIndex = -1
        RadDropDownList3.NullText = "--- Auswahl ---"
        RadDropDownList3.Text = "--- Auswahl ---"
        RadDropDownList3.Refresh()

    End Sub

    'Daten aus Datenbank lesen
    Public Function feldread(tab As String, keyfield As String, keyvalue As String, feld As String) As String
        ' This local dt hides the form's preview table, so calls made inside the import loops do
        ' not touch the preview.
        Dim dt As New DataTable
        Dim result As String = ""

        ' keyvalue is spliced after LIKE exactly as given, so the caller supplies the quotes and
        ' any % wildcards. Without %, the value must match the whole field, although _ and %
        ' inside it still act as wildcards.
        Dim sqlstring0 As String = "SELECT * FROM  " & tab & " WHERE " & keyfield & " Like " & keyvalue & ""
        ' For Kontaktsuche, non-breaking spaces in the pattern become ordinary spaces before the
        ' query runs.
        If tab = "Kontaktsuche" Then
            keyvalue = Replace(keyvalue, Chr(160), " ")
            sqlstring0 = "SELECT * FROM  " & tab & " WHERE " & keyfield & " like " & keyvalue & " "
        End If

        'Table auslesen und ersten Wert zurückgeben
        Dim DS As New DataSet
        oDBClasses.Load_DatasetMySQL(sqlstring0, DS)
        If DS.Tables.Count > 0 Then
            dt = DS.Tables(0)
            Dim Anzahl = dt.Rows.Count
            If dt.Rows.Count() > 0 Then
                ' Only the first returned row is read, and its value is trimmed. When there is no
                ' table or no row, the result is "".
                result = LTrim(RTrim(dt.Rows(0)(feld).ToString))
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' With title and first name both empty, the search uses Firma or, for a person of a single
    ''' name, Name only. Returns the newest matching contact, or "" when no row matches.
    ''' </summary>
    Public Function Feldread_KontaktID(keyvalue1 As String, keyvalue2 As String, keyvalue3 As String) As String

        Dim dt As New DataTable
        Dim result As String = ""
        Dim sqlstring0 As String
        If keyvalue1 = "" And keyvalue2 = "" Then
            sqlstring0 = "SELECT ID FROM  Kontaktliste WHERE (Status='aktiv' or Status='gesperrt') AND (Firma='" & SqlText(keyvalue3) & "' OR Name='" & SqlText(keyvalue3) & "') ORDER BY ID DESC"
        Else
            sqlstring0 = "SELECT ID FROM  Kontaktliste WHERE (Status='aktiv' or Status='gesperrt') AND Anr_Titel='" & SqlText(keyvalue1) & "' AND Vorname='" & SqlText(keyvalue2) & "' AND Name='" & SqlText(keyvalue3) & "' ORDER BY ID DESC"
        End If

        'Table auslesen und ersten Wert zurückgeben
        Dim DS As New DataSet
        oDBClasses.Load_DatasetMySQL(sqlstring0, DS)
        If DS.Tables.Count > 0 Then
            dt = DS.Tables(0)
            Dim Anzahl = dt.Rows.Count
            If dt.Rows.Count() > 0 Then
                ' The SELECT returns ID while the row is read as id. DataTable column lookup by
                ' name falls back to a case-insensitive match, so both refer to the same column.
                result = LTrim(RTrim(dt.Rows(0)("id").ToString))
            End If
        End If

        Return result

    End Function

    'Hochkommas und Backslashes für MySQL-Zeichenketten maskieren
    Private Function SqlText(wert As String) As String
        If wert Is Nothing Then Return ""
        ' Backslashes are doubled, then single quotes are doubled. Example: a'b\c becomes a''b\\c,
        ' which MySQL reads back as the original text inside single quotes. Nothing becomes an
        ' empty string.
        Return wert.Replace("\", "\\").Replace("'", "''")
    End Function

    'Betrag als Zahl im SQL-Format liefern, Nothing wenn keine gültige Zahl
    Private Function SqlZahl(wert As String) As String
        Dim zahl As Decimal
        ' NumberStyles.Float allows surrounding spaces, a leading sign, a decimal point and an
        ' exponent, but no group separators, so callers strip separators first. Examples: " -12.5
        ' " gives "-12.5", "1e3" gives "1000", and both "" and "12,5" give Nothing.
        If wert Is Nothing OrElse Not Decimal.TryParse(wert.Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, zahl) Then Return Nothing
        Return zahl.ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Imports the bank-format preview under one fixed account key and only for the single facility
    ''' named in the check below. For each row it turns the booking type into a payment method and a
    ''' donation kind, and it filters out bookings by counterparty and purpose text. It then splits
    ''' the account holder into title, first name and last name, finds or creates the contact, and
    ''' inserts a Spenden row.
    ''' </summary>
    Private Sub DtBank()
        'Bank-Konto


        Me.Cursor = Cursors.WaitCursor
        Dim Importergebnis As String
        Try

            Dim Waehrung As String
            Dim Firma As String
            Dim KontoKopie As String
            Dim Kontoinhaber As String
            Dim sZahlungsfeld As String
            Dim Spendenzweck As String
            Dim Betrag As String
            Dim Datum As String
            Dim LastimportDatum As String
            Dim BIC As String
            Dim KontaktID_neu As String
            Dim Zahlungsmethode_ID As String
            Dim Spendenart_ID As String
            Dim EinrichtungsID0 As String
            Dim KampagnenID0 As String
            Dim Konto As String
            Dim Status As String
            Dim Fehlertext As String
            Dim Importstring_neu As String
            Dim index As Integer
            Dim Anzahl_Datensaetzegesamt As Integer = 0

            LastimportDatum = ""
            Importergebnis = ""

            ' The campaign is looked up once by the name Bankimport and used for every row of the
            ' run.
            KampagnenID0 = oDBClasses.feldreadMySQL("Kampagnen", "LTRIM_ORACLE(RTRIM_ORACLE(Bezeichnung))", "'Bankimport'", "id")

            ' Fixed key of the bank account in Lastimport. The date stored under this key decides
            ' which rows count as new.
            Konto = "29070024/884501801"

            ' Only one facility, matched by its display text, is accepted for this account.
            If RadDropDownList3.SelectedItem.Text <> "Hospiz Dalrilin" Then
                Telerik.WinControls.RadMessageBox.Show(" Bitte als 'Einrichtung' das Hospiz Dalrilin auswählen!", "Information")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            EinrichtungsID0 = RadDropDownList3.SelectedValue

            ' Last_Import is taken from row 0's Buchungstag and formatted as yyyy-MM-dd, while
            ' each donation is dated by the Wert column further down.
            LastimportDatum = Format(CDate(LTrim(RTrim(dt.Rows(0)("Buchungstag").ToString))), "yyyy-MM-dd")
            Dim LetzterImport As String = Strings.Left(feldread("Lastimport", "Konto", "'" & Konto & "'", "Last_Import"), 10)
            If LetzterImport <> "" Then
                ' If row 0's booking day is not newer than the stored date, the file counts as
                ' imported and the run ends before anything is written.
                If CDate(LTrim(RTrim(dt.Rows(0)("Buchungstag").ToString))) > CDate(LetzterImport) = False Then
                    RadTextBox2.Text = "Importergebnis: Daten für Bankkonto bereits über CSV- oder STA-Format importiert. Letztes Datum ist " & LetzterImport
                    RadTextBox2.Refresh()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

            ' Rows are processed from the last one back to row 0, the same order as in the web
            ' import.
            For index = dt.Rows.Count() - 1 To 0 Step -1
                ' Rows booked on or before the stored Last_Import came with an earlier import.
                If LetzterImport <> "" AndAlso Not CDate(LTrim(RTrim(dt.Rows(index)("Buchungstag").ToString))) > CDate(LetzterImport) Then Continue For
                sZahlungsfeld = LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString))
                ' A Zahlungsmethode_ID of 0 marks an unclassified booking, which is skipped after
                ' the counterparty check. In the long condition below, And binds tighter than Or,
                ' so "Gutschrift" and "berweisung" must both occur for that one term to match.
                Zahlungsmethode_ID = 0
                Spendenart_ID = 0
                'Kategorisierung nach Umsatzart
                'überweisung: 
                If InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "Gutschr. Überweisung") > 0 _
                    Or InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "Gutschrift") > 0 And InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "berweisung") > 0 _
                    Or InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "Gutschr. Ueberweisung") > 0 _
                    Or InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "Gutschrift Spende") > 0 _
                    Or InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "Echtzeit-Gutschrift") > 0 _
                    Or InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "SEPA Überweisung") > 0 _
                    Or InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "SEPA-Gutschrift von") > 0 _
                    Or InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "SEPA-Lastschrift von") > 0 _
                    Or InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "SEPA Lastschrift") > 0 _
                    Or InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "Spendenzahlung") > 0 _
                    Or InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "SEPA Echtzeitueberweisung") > 0 _
                    Or InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "SEPA-Echtzeit") > 0 _
                    Or InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "SEPA Echtzeit") > 0 Then Zahlungsmethode_ID = oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'Überweisung'", "id")

                'Spendenart: Einzelspende etc.
                Spendenart_ID = oDBClasses.feldreadMySQL("Spendenart", "Spendenart", "'Einzelspende'", "id")
                ' Later rules overwrite earlier ones. Example: "SEPA-Lastschrift von ..." first
                ' matches the transfer list, and then the direct-debit rule below sets Lastschrift
                ' and Dauerspende as the final values. Standing-order credits become Dauerauftrag
                ' with Dauerspende.
                If InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "Gutschr. Ueberw. Dauerauftrag") > 0 Or InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "Gutschr. Überw. Dauerauftrag") > 0 Then
                    Zahlungsmethode_ID = oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'Dauerauftrag'", "id")
                    Spendenart_ID = oDBClasses.feldreadMySQL("Spendenart", "Spendenart", "'Dauerspende'", "id")
                End If

                'Lastschrift
                If InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "Sammel-LS-Einzug") > 0 Or InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "SEPA-Lastschrift von") > 0 Or InStr(LTrim(RTrim(dt.Rows(index)("Umsatzart").ToString)), "SEPA Lastschrift") > 0 Then
                    Zahlungsmethode_ID = oDBClasses.feldreadMySQL("Zahlungsmethode", "Zahlungsmethode", "'Lastschrift'", "id")
                    Spendenart_ID = oDBClasses.feldreadMySQL("Spendenart", "Spendenart", "'Dauerspende'", "id")

                End If
                ' Bookings with no counterparty, from one fixed organisation name, or whose
                ' counterparty contains one of the listed insurer or payment-provider names are
                ' skipped.
                If LTrim(RTrim(dt.Rows(index)("Begünstigter / Auftraggeber").ToString)) = "Zentrale fuer Private Fuersoge" Or _
                    LTrim(RTrim(dt.Rows(index)("Begünstigter / Auftraggeber").ToString)) = "" Or _
                    InStr(LTrim(RTrim(dt.Rows(index)("Begünstigter / Auftraggeber").ToString)), "Debeka Kranken-Versicherung-Verein") > 0 Or _
                    InStr(LTrim(RTrim(dt.Rows(index)("Begünstigter / Auftraggeber").ToString)), "Stripe") > 0 Or _
                    InStr(LTrim(RTrim(dt.Rows(index)("Begünstigter / Auftraggeber").ToString)), "Europe ") > 0 Or _
                    InStr(LTrim(RTrim(dt.Rows(index)("Begünstigter / Auftraggeber").ToString)), "PayPal ") > 0 Then
                    Continue For
                End If
                'Spendenarten/Zweck prüfen
                If Zahlungsmethode_ID = 0 Then Continue For


                Spendenzweck = ""
                ' The donation date comes from Wert and is reformatted to yyyy-MM-dd for the SQL
                ' string.
                Datum = Format(CDate(LTrim(RTrim(dt.Rows(index)("Wert").ToString))), "yyyy-MM-dd")
                ' German-formatted amounts lose the thousands dot and turn the decimal comma into
                ' a point, so "1.234,56" becomes "1234.56", which SqlZahl accepts. Rows whose
                ' amount is not above zero are skipped before that parse.
                Betrag = Replace(Replace(LTrim(RTrim(dt.Rows(index)("Haben").ToString)), ".", ""), ",", ".")
                If Betrag <= 0 Then Continue For
                Dim BetragZahl As String = SqlZahl(Betrag)
                If BetragZahl Is Nothing Then
                    Importergebnis = "Ungültiger Betrag: " & Betrag
                    Exit For
                End If
                Betrag = BetragZahl

                'BUCHUNGSBETRAG

                Waehrung = LTrim(RTrim(dt.Rows(index)("Währung").ToString))

                ' The IBAN column header differs between exports. When this column is missing, the
                ' DataRow indexer throws, and the Catch reads the other header instead.
                Try
                    'CSV-Struktur
                    KontoKopie = LTrim(RTrim(dt.Rows(index)("IBAN / Kontonummer").ToString))

                Catch

                    'CSV-Struktur
                    KontoKopie = LTrim(RTrim(dt.Rows(index)("IBAN").ToString))

                End Try

                BIC = LTrim(RTrim(dt.Rows(index)("BIC").ToString))

                If LTrim(RTrim(dt.Rows(index)("Verwendungszweck").ToString)) <> "" Then
                    ' Line breaks are removed from the purpose text, and apostrophes are replaced
                    ' by spaces just below.
                    Spendenzweck = Replace(LTrim(RTrim(dt.Rows(index)("Verwendungszweck").ToString)), vbNewLine, "")
                Else
                    Spendenzweck = ""

                End If

                ' The filter after this line combines InStr positions with Or as integers. Any
                ' non-zero position makes the whole value non-zero and therefore True; for
                ' example, 0 Or 7 Or 0 gives 7. So a single keyword found anywhere in the purpose
                ' skips the row.
                Spendenzweck = Replace(Spendenzweck, "'", " ")


                'Prüfen, ob es sich um eine Spendenbuchung handelt (Abrechnungen, Überträge und Rechnungen nicht importieren)
                If InStr(Spendenzweck, "KK-ABRECHNUNG") Or InStr(Spendenzweck, "KK ABRECHNUNG") Or _
                    InStr(Spendenzweck, "UEBERTRAG EIGENES KONTO") Or InStr(Spendenzweck, "UEBERTRAG GUTHABEN EIGENES KONTO") Or InStr(Spendenzweck, "EIGENES KONTO") Or InStr(Spendenzweck, "UEBERTRAG") Or _
                    InStr(Spendenzweck, "RE.NR") Or InStr(Spendenzweck, "RENR") Or InStr(Spendenzweck, "RECHNUNG") _
                    Or InStr(Spendenzweck, "RE.-NR") Or InStr(Spendenzweck, "RE-NR") Then Continue For

                'Personenname ermitteln:

                Kontoinhaber = LTrim(RTrim(dt.Rows(index)("Begünstigter / Auftraggeber").ToString))

                'Sonderfälle behandeln:
                Kontoinhaber = Replace(Kontoinhaber, "'", " ")
                ' These replacements match upper-case forms only. They rewrite spellings where a
                ' letter became a space into the UE/OE/AE forms that the folded name search below
                ' compares against.
                Kontoinhaber = Replace(Kontoinhaber, "J RGEN ", "JUERGEN ")
                Kontoinhaber = Replace(Kontoinhaber, "JURGEN ", "JUERGEN ")
                Kontoinhaber = Replace(Kontoinhaber, "G NTER ", "GUENTER ")
                Kontoinhaber = Replace(Kontoinhaber, "GUNTER ", "GUENTER ")
                Kontoinhaber = Replace(Kontoinhaber, "F RDER", "FOERDER")
                Kontoinhaber = Replace(Kontoinhaber, "GR FIN", "GRAEFIN")
                ' A " + " between two names becomes " UND ", which is later removed from the last
                ' name.
                Kontoinhaber = Replace(Kontoinhaber, " + ", " UND ")

                ' A recognised title is cut out of the holder text and kept in titel. A later
                ' match overrides an earlier one, so the last rule that matches wins. Example:
                ' "PROF. DR. X Y" gets the title Prof. Dr., and none of the later patterns match
                ' the remaining text.
                Dim titel As String = ""
                If InStr(Kontoinhaber, "PROF.DR.") <> 0 Then
                    titel = "Prof.Dr."
                    Kontoinhaber = Replace(Kontoinhaber, "PROF.DR.", "")
                End If
                If InStr(Kontoinhaber, "PROF. DR.") <> 0 Then
                    titel = "Prof. Dr."
                    Kontoinhaber = Replace(Kontoinhaber, "PROF. DR.", "")
                End If
                If InStr(Kontoinhaber, "DR.") <> 0 Then
                    titel = "Dr."
                    Kontoinhaber = Replace(Kontoinhaber, "DR.", "")
                End If
                If InStr(Kontoinhaber, " DR ") <> 0 Then
                    titel = "Dr."
                    Kontoinhaber = Replace(Kontoinhaber, " DR ", " ")
                End If
                If InStr(Kontoinhaber, " DRES.") <> 0 Then
                    titel = "Dres."
                    Kontoinhaber = Replace(Kontoinhaber, " DRES.", " ")
                End If
                If InStr(Kontoinhaber, " DRES ") <> 0 Then
                    titel = "Dres."
                    Kontoinhaber = Replace(Kontoinhaber, " DRES ", " ")
                End If

                Dim sNachname As String = ""
                Dim sVorname As String = ""

                ' Holder text in the form "LAST, FIRST" is split at the comma. Otherwise the first
                ' word becomes the first name and the rest the last name: "X Y Z" gives Vorname X
                ' and Nachname "Y Z". A single word becomes the last name with an empty first
                ' name.
                If InStr(Kontoinhaber, ",") > 0 Then
                    sVorname = LTrim(RTrim(Strings.Right(Kontoinhaber, Kontoinhaber.Length - InStr(Kontoinhaber, ","))))
                    sNachname = LTrim(RTrim(Strings.Left(Kontoinhaber, InStr(Kontoinhaber, ",") - 1)))
                Else

                    sNachname = LTrim(RTrim(Strings.Right(Kontoinhaber, Kontoinhaber.Length - InStr(Kontoinhaber, " "))))
                    If InStr(Kontoinhaber, " ") > 0 Then sVorname = LTrim(RTrim(Strings.Left(Kontoinhaber, InStr(Kontoinhaber, " ") - 1)))
                End If


                ' " und" and " UND" are removed anywhere in the last name, so "Y UND Z" becomes "Y
                ' Z".
                sNachname = Replace(RTrim(sNachname), " und", "")
                sNachname = Replace(RTrim(sNachname), " UND", "")
                Firma = ""

                Status = "aktiv"
                ' Counts only the rows that passed every filter above.
                Anzahl_Datensaetzegesamt = Anzahl_Datensaetzegesamt + 1
                RadTextBox1.Text = "Verarbeite Datensatz-Nr. " & Anzahl_Datensaetzegesamt.ToString
                RadTextBox1.Refresh()
                Refresh()

                ' The contact is looked up first by the booking's IBAN.
                KontaktID_neu = oDBClasses.feldreadMySQL("IBANSuche", "IBAN", "'" & SqlText(LTrim(RTrim(KontoKopie))) & "'", "KontaktID")
                KontaktID_neu = oDBClasses.feldreadMySQL("IBANSuche", "IBAN", "'" & SqlText(LTrim(RTrim(KontoKopie))) & "'", "KontaktID")

                If KontaktID_neu = "" Then
                    ' Without an IBAN match, the name is searched with only a trailing %, against
                    ' Kontaktname upper-cased with Ü, Ö, Ä and ß folded to UE, OE, AE and SS. The
                    ' stored contact name must therefore start with the title, first name and last
                    ' name. Example: no title, first name X and last name Y give 'X Y%'.
                    KontaktID_neu = feldread("Kontaktsuche", "REPLACE(REPLACE(REPLACE(REPLACE(UPPER(Kontaktname),'Ü','UE'),'Ö','OE'),'Ä','AE'),'ß','SS')", "'" & SqlText(Trim(UCase(Trim(titel)) & " " & UCase(Trim(sVorname)) & " " & UCase(Trim(sNachname)))) & "%'", "KontaktID")
                End If

                'Namen nur umwandeln, wenn keine Kleinbuchstaben enthalten sind
                Dim Kleinbuchstaben As Boolean = False
                ' Names are recased only when the last name holds no ASCII lower-case letter,
                ' codes 97 to 122. In that case title, first name and last name become proper
                ' case, with und and von kept in lower case; "ABC DEF" becomes "Abc Def". If the
                ' last name is already mixed case, all three parts are left unchanged.
                For i As Integer = 1 To Len(sNachname)
                    If Asc(Mid(sNachname, i, 1)) >= 97 And Asc(Mid(sNachname, i, 1)) <= 122 Then
                        Kleinbuchstaben = True
                        Exit For
                    End If
                Next
                If Not Kleinbuchstaben Then
                    titel = titel.ToLower
                    titel = StrConv(titel, vbProperCase)
                    titel = Replace(titel, " Und ", " und ")
                    titel = Replace(titel, " Von ", " von ")

                    sVorname = sVorname.ToLower
                    sVorname = StrConv(sVorname, vbProperCase)
                    sVorname = Replace(sVorname, " Und ", " und ")
                    sVorname = Replace(sVorname, " Von ", " von ")

                    sNachname = sNachname.ToLower
                    sNachname = StrConv(sNachname, vbProperCase)
                    sNachname = Replace(sNachname, " Und ", " und ")
                    sNachname = Replace(sNachname, " Von ", " von ")
                End If


                Kleinbuchstaben = False
                ' The purpose text gets its own lower-case check and is then proper-cased with
                ' StrConv, without the ToLower step used for names. Um, der, die and das are also
                ' turned back to lower case.
                For i As Integer = 1 To Len(Spendenzweck)
                    If Asc(Mid(Spendenzweck, i, 1)) >= 97 And Asc(Mid(Spendenzweck, i, 1)) <= 122 Then
                        Kleinbuchstaben = True
                        Exit For
                    End If
                Next
                If Not Kleinbuchstaben Then
                    Spendenzweck = StrConv(Spendenzweck, vbProperCase)
                    Spendenzweck = Replace(Spendenzweck, " Und ", " und ")
                    Spendenzweck = Replace(Spendenzweck, " Von ", " von ")
                    Spendenzweck = Replace(Spendenzweck, " Um ", " um ")
                    Spendenzweck = Replace(Spendenzweck, " Der ", " der ")
                    Spendenzweck = Replace(Spendenzweck, " Die ", " die ")
                    Spendenzweck = Replace(Spendenzweck, " Das ", " das ")
                End If

                ' For a found contact only the donation is inserted. Kontoinhaber gets the title,
                ' first name and last name as recased above, and Spendenbesch_am is not written.
                If KontaktID_neu <> "" Then

                    Importstring_neu = "INSERT INTO Spenden (EinrichtungID,KampagnenID,KontaktID,Betrag,Tag_der_Zuwendung,IBAN,Kontoinhaber,ZahlungsmethodeID,Bemerkungen,Bezahlt,SpendenzweckID,SpendenartID) VALUES(" & EinrichtungsID0 & "," & KampagnenID0 & "," & KontaktID_neu & "," & Betrag & ",'" & SqlText(Datum) & "','" & SqlText(KontoKopie) & "','" & SqlText(LTrim(RTrim(LTrim(RTrim(titel)) & " " & LTrim(RTrim(sVorname)) & " " & LTrim(RTrim(sNachname))))) & "'," & Zahlungsmethode_ID & ",'" & SqlText(Spendenzweck) & "',1,2," & Spendenart_ID & ") "
                    ' In this loop Importergebnis is assigned rather than appended, and any
                    ' non-empty result ends the loop.
                    Importergebnis = oDBClasses.ExecSQLSQLMySql(Importstring_neu)
                    If Importergebnis <> "" Then
                        Exit For
                    End If

                Else
                    ' The last name is capped at 50 characters before the INSERT, and the same
                    ' value is used for the read-back.
                    If Len(sNachname) > 50 Then sNachname = Strings.Left(sNachname, 50)
                    ' A new contact gets only title, names and Status aktiv. The IBAN is stored
                    ' only on the donation row, where the next import's IBAN lookup can find it.
                    Importstring_neu = "INSERT INTO Kontaktliste (Anr_Titel,Vorname,Name,Status) VALUES('" & SqlText(LTrim(RTrim(titel))) & "','" & SqlText(LTrim(RTrim(sVorname))) & "','" & SqlText(LTrim(RTrim(sNachname))) & "','" & "aktiv" & "') "

                    Importergebnis = oDBClasses.ExecSQLSQLMySql(Importstring_neu)
                    If Importergebnis <> "" Then
                        Exit For
                    End If


                    ' When title and first name are both empty, as for a single-word holder, the
                    ' read-back matches the last name against Firma or Name instead.
                    KontaktID_neu = Feldread_KontaktID(LTrim(RTrim(titel)), LTrim(RTrim(sVorname)), LTrim(RTrim(sNachname)))

                    If KontaktID_neu = "" Then
                        Importergebnis = "Fehler bei Erzeugen des neuen Kontaktes!"
                        Exit For
                    End If

                    Importstring_neu = "INSERT INTO Spenden (EinrichtungID,KampagnenID,KontaktID,Betrag,Tag_der_Zuwendung,IBAN,Kontoinhaber,ZahlungsmethodeID,Bemerkungen,Bezahlt,SpendenzweckID,SpendenartID) VALUES(" & EinrichtungsID0 & "," & KampagnenID0 & "," & KontaktID_neu & "," & Betrag & ",'" & SqlText(Datum) & "','" & SqlText(KontoKopie) & "','" & SqlText(LTrim(RTrim(LTrim(RTrim(titel)) & " " & LTrim(RTrim(sVorname)) & " " & LTrim(RTrim(sNachname))))) & "'," & Zahlungsmethode_ID & ",'" & SqlText(Spendenzweck) & "',1,2," & Spendenart_ID & ") "
                    Importergebnis = oDBClasses.ExecSQLSQLMySql(Importstring_neu)
                    If Importergebnis <> "" Then
                        Exit For
                    End If

                End If
            Next


            ' This updates or inserts the Lastimport row for the fixed account key. It is skipped
            ' when the loop ended early on an error.
            If Strings.Left(feldread("Lastimport", "Konto", "'" & LTrim(RTrim(Konto)) & "'", "Last_Import"), 10) <> "" Then
                ' The date written is row 0's booking day, and it is written only when the loop
                ' ended without an error.
                Importstring_neu = "UPDATE Lastimport SET Last_Import='" & SqlText(LastimportDatum) & "' WHERE Konto='" & Konto & "'"
            Else
                Importstring_neu = "INSERT INTO Lastimport (Konto,Last_Import) VALUES('" & Konto & "','" & SqlText(LastimportDatum) & "')"
            End If

            If Importergebnis = "" Then Fehlertext = oDBClasses.ExecSQLSQLMySql(Importstring_neu) Else Fehlertext = ""
            If Fehlertext <> "" Or Importergebnis <> "" Then
                Importergebnis = "Importergebnis: " & Importergebnis & vbNewLine & Fehlertext
            Else
                Importergebnis = "Importergebnis: OK"
            End If
        Catch ex As Exception
            Importergebnis = "Importergebnis: " & ex.ToString

        End Try
        ' The result text replaces the placeholder set by the preview, and the cursor is reset on
        ' every path that leaves the Try block normally or through the Catch.
        RadTextBox2.Text = Importergebnis
        RadTextBox2.Refresh()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Releases the connection opened in the load handler. Setting the field to Nothing makes a
    ''' repeated call skip the Dispose.
    ''' </summary>
    Private Sub Webimport_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        If oleConn1 IsNot Nothing Then
            oleConn1.Dispose()
            oleConn1 = Nothing
        End If
    End Sub

End Class
