' Handles the contact form's invoice grid: a click on the grid's new row creates a new invoice or
' offer for the current contact, and removing a row deletes an offer. A click reads the RNR or ANR
' counter from Verwaltung row id=1, writes the incremented counter back, inserts one position for
' article 9999999 into RECHNUNGEN, then reloads the grid through the list query. MainForm1.AktReNr
' and AktANr are set to the new numbers before the INSERT, which reads them from there. Editing
' the new row is cancelled, so a click on it acts as the create action. Deletion is refused for
' numbers whose month digits are not 00, which is how the numbering marks invoices.
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports WellaRia.FacturX
Imports Telerik.WinControls.UI

Partial Public Class Kontaktsingle
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Doubles single quotes and backslashes so a value can sit inside a single-quoted MySQL
    ''' literal, e.g. O'Neil becomes O''Neil; Nothing yields an empty string.
    ''' </summary>
    Private Shared Function EscapeSqlLiteral(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Acts only when the clicked cell belongs to the new-row element; clicks on existing rows do
    ''' nothing. Both numbers start as "0", and later checks compare them with 0 to see which ones
    ''' were drawn.
    ''' </summary>
    Private Sub RadGridView19_CellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView19.CellClick
        Dim element As GridCellElement = DirectCast(sender, GridCellElement)
        Dim dbQuery As String ' Datenbank query Variable 
        Dim Meldung As String
        Dim strAuftragnr, strRechnungsnr, Hinweis, strWert, strHinweis As String
        Dim Max, i As Integer
        Dim Bestand, dBetrag, Gesamtbetrag As Double
        Dim dEKPreis, dVKPreis, dVKPreis_MGL, dMwst As Double
        Dim dtArtikel As DataTable
        Dim strEinheit As String
        dtArtikel = New DataTable
        Dim AdapterTab As New Devart.Data.MySql.MySqlDataAdapter
        Dim dsListe As New DataSet
        Dim daDTAUStemp As New DataTable
        Dim cb As New Devart.Data.MySql.MySqlCommandBuilder()
        If TypeOf element.RowElement Is GridNewRowElement Then
            strRechnungsnr = 0
            strAuftragnr = 0
            Hinweis = ""
            ' For the licenses in this list a project name is required; an empty entry leaves
            ' before any counter is read or changed.
            If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "TORSATEC" Or MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Or MainForm1.Lizname = "BDPFAKT" Then
                Dim result As DialogResult
                ' Only these two licenses are asked whether to create an offer or an invoice. The
                ' answer "J", checked case-insensitively below, selects an invoice and anything
                ' else an offer. All other licenses always get an invoice.
                If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
                    strWert = ""
                    result = JNInputBox.ShowDialog("Angebot oder Rechnung", "Angebot oder Rechnung erstellen?", "", strWert, True)
                    Meldung = strWert
                Else
                    Meldung = "J"
                End If

                strWert = ""
                result = InputBox.ShowDialog("Projektname", "Bitte den Projektnamen eingeben:", "", strWert, True)
                Hinweis = strWert
                If Hinweis = "" Then Exit Sub
            Else
                Meldung = "J"
            End If

            strWert = ""
            ' Both counters live in Verwaltung row id=1; the value read here is incremented and
            ' written back by the UPDATE below.
            dbQuery = "SELECT * from Verwaltung WHERE id=1 "
            oDBClasses.Load_TabledataMySql(dbQuery, dtArtikel, oleConn1, strWert)

            ' An invoice number is the two-digit year, the two-digit month, then the counter
            ' padded to four digits. For example, stored RNR 41 becomes 42 and in March gives
            ' YY030042. Above 9999 only the last four digits are kept, so 12345 contributes 2345.
            If UCase(Meldung) = "J" Then
                Max = Int(dtArtikel.Rows(0)("RNR").ToString)
                Max = Max + 1
                strRechnungsnr = Trim(CStr(Max))
                If Month(Now) < 10 Then
                    strRechnungsnr = Strings.Right(Year(Now), 2) & "0" & Month(Now)
                Else
                    strRechnungsnr = Strings.Right(Year(Now), 2) & Month(Now)
                End If
                If Max <= 9 Then
                    strRechnungsnr = strRechnungsnr & "000" & Max
                End If
                If Max > 9 And Max <= 99 Then
                    strRechnungsnr = strRechnungsnr & "00" & Max
                End If
                If Max > 99 And Max <= 999 Then
                    strRechnungsnr = strRechnungsnr & "0" & Max
                End If
                If Max > 999 Then
                    strRechnungsnr = strRechnungsnr & Strings.Right(Max, 4)
                End If
                dbQuery = "UPDATE Verwaltung SET RNR=" & Max & " WHERE id=1 "
            Else
                ' Offer numbers put "00" where an invoice has the month, e.g. stored ANR 7 gives
                ' YY000008; the delete handler relies on these two zero digits to tell offers from
                ' invoices.
                i = Int(dtArtikel.Rows(0)("ANR").ToString)
                i = i + 1
                strAuftragnr = Trim(CStr(i))
                strAuftragnr = Strings.Right(Year(Now), 2) & "00"
                If i <= 9 Then
                    strAuftragnr = strAuftragnr & "000" & i
                End If
                If i > 9 And i <= 99 Then
                    strAuftragnr = strAuftragnr & "00" & i
                End If
                If i > 99 And i <= 999 Then
                    strAuftragnr = strAuftragnr & "0" & i
                End If
                If i > 999 Then
                    strAuftragnr = strAuftragnr & Strings.Right(i, 4)
                End If
                dbQuery = "UPDATE Verwaltung SET ANR=" & i & " WHERE id=1 "
            End If
            ' Writes the incremented counter back. If the statement returns a message, it is shown
            ' and the handler leaves before any position is inserted.
            Meldung = oDBClasses.ExecSQLSQLMySql(dbQuery)
            If Meldung <> "" Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                RadMessageBox.Show(Meldung, "Information")
                Exit Sub
            End If
            dtArtikel = New DataTable
            strWert = ""
            ' For these licenses the position always bills the plain VK price, with Preisgruppe
            ' left empty.
            If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Or MainForm1.Lizname = "BDPFAKT" Then
                strHinweis = ""
                ' Each field is read from article 9999999. An empty result counts as 0; otherwise
                ' CDbl converts it using the current culture.
                If oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "EK-Preis") <> "" Then
                    dEKPreis = CDbl(oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "EK-Preis"))
                Else
                    dEKPreis = 0
                End If
                If oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "VK-Preis") <> "" Then
                    dVKPreis = CDbl(oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "VK-Preis"))
                Else
                    dVKPreis = 0
                End If
                If oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "VK-Preis_MGL") <> "" Then
                    dVKPreis_MGL = CDbl(oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "VK-Preis_MGL"))
                Else
                    dVKPreis_MGL = 0
                End If
                If oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "MWST") <> "" Then
                    dMwst = CDbl(oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "MWST"))
                Else
                    dMwst = 0
                End If
                strEinheit = oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "Einheit")
                Bestand = 1
                dBetrag = dVKPreis * Bestand
                ' Gross is net plus net times MWST/100, e.g. VK 100 at MWST 19 gives 119.
                Gesamtbetrag = dBetrag + dBetrag * dMwst / 100

                Max = 9999999
                MainForm1.AktReNr = strRechnungsnr
                MainForm1.AktANr = strAuftragnr
                ' For an invoice with no offer number, a fresh ANR is drawn the same way as above,
                ' so the invoice row carries both numbers. MainForm1.AktANr is updated before the
                ' INSERT reads it.
                If strAuftragnr = 0 And strRechnungsnr <> 0 Then
                    strWert = ""
                    dbQuery = "SELECT * from Verwaltung WHERE id=1 "
                    oDBClasses.Load_TabledataMySql(dbQuery, dtArtikel, oleConn1, strWert)
                    i = Int(dtArtikel.Rows(0)("ANR").ToString)
                    i = i + 1
                    strAuftragnr = Trim(CStr(i))
                    strAuftragnr = Strings.Right(Year(Now), 2) & "00"

                    If i <= 9 Then
                        strAuftragnr = strAuftragnr & "000" & i
                    End If
                    If i > 9 And i <= 99 Then
                        strAuftragnr = strAuftragnr & "00" & i
                    End If
                    If i > 99 And i <= 999 Then
                        strAuftragnr = strAuftragnr & "0" & i
                    End If
                    If i > 999 Then
                        strAuftragnr = strAuftragnr & Strings.Right(i, 4)
                    End If
                    dbQuery = "UPDATE Verwaltung SET ANR=" & i & " WHERE id=1 "
                    MainForm1.AktANr = strAuftragnr
                    Meldung = oDBClasses.ExecSQLSQLMySql(dbQuery)
                    If Meldung <> "" Then
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        RadMessageBox.Show(Meldung, "Information")
                        Exit Sub
                    End If
                    dtArtikel = New DataTable
                    strWert = ""
                End If
                ' RENR and ANR go in unquoted as numbers taken from MainForm1. Decimal commas
                ' produced by CStr are replaced with points, so German-formatted amounts stay
                ' valid SQL numerals.
                dbQuery = "INSERT RECHNUNGEN (KontaktID,MGLNr_alt,RENR,ANR,PosNR,`Artikel-Nr`,Datum,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe,Bezahlt,Bezahlt_am,Projekt) VALUES(" & MainForm1.KontaktNr & ",'0'," & MainForm1.AktReNr & "," & MainForm1.AktANr & "," & Max & ",'9999999','" & oDBClasses.Datum_english(Strings.Left(Now, 10)) & "','" & EscapeSqlLiteral(oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "Artikelname")) & "','" & EscapeSqlLiteral(oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "Artikelname_2")) & "','" & EscapeSqlLiteral(strEinheit) & "',1," & Replace(CStr(dVKPreis), ",", ".") & "," & Replace(CStr(dMwst), ",", ".") & "," & Replace(CStr(dBetrag), ",", ".") & "," & Replace(CStr(Gesamtbetrag), ",", ".") & ",'" & strHinweis & "',0,Null,'" & EscapeSqlLiteral(Hinweis) & "')"
                Meldung = oDBClasses.ExecSQLSQLMySql(dbQuery)
                If Meldung <> "" Then
                    RadMessageBox.Show(Meldung, "Information")
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If

                oleConn1 = Nothing
                strWert = ""
                daDTAUStemp = New DataTable
                ' Reloads the grid for the contact shown in RadTextBox22, highest number first,
                ' after the query has passed through InvoiceListQuery.
                dbQuery = "SELECT * FROM Rechnungsliste Where KontaktID='" & EscapeSqlLiteral(RadTextBox22.Text) & "' ORDER BY RENR DESC "
                dbQuery = Report5OutputEnvironment.InvoiceListQuery(dbQuery)
                oDBClasses.Load_RadDatagridMySql(dbQuery, RadGridView19, daDTAUStemp, dsListe, oleConn1, AdapterTab, strWert, cb, RechnungslisteBindingSource)
                RadGridView19.Refresh()
            Else
                ' An entry with status "aktiv" in Mitgliedsbeitraege marks the position with
                ' Preisgruppe MGL and bills VK-Preis_MGL instead of VK-Preis.
                If oDBClasses.feldreadMySQL("Mitgliedsbeitraege", "KontaktID", "'" & MainForm1.KontaktNr & "'", "Status") = "aktiv" Then
                    strHinweis = "MGL"
                Else
                    strHinweis = ""
                End If
                If oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "EK-Preis") <> "" Then
                    dEKPreis = CDbl(oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "EK-Preis"))
                Else
                    dEKPreis = 0
                End If
                If oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "VK-Preis") <> "" Then
                    dVKPreis = CDbl(oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "VK-Preis"))
                Else
                    dVKPreis = 0
                End If
                If oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "VK-Preis_MGL") <> "" Then
                    dVKPreis_MGL = CDbl(oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "VK-Preis_MGL"))
                Else
                    dVKPreis_MGL = 0
                End If
                If oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "MWST") <> "" Then
                    dMwst = CDbl(oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "MWST"))
                Else
                    dMwst = 0
                End If
                strEinheit = oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "Einheit")
                If strHinweis = "MGL" Then
                    dBetrag = dVKPreis_MGL
                Else
                    dBetrag = dVKPreis
                End If
                Bestand = 1
                ' Same gross formula as the other branch, e.g. a member price of 50 at MWST 7
                ' gives 53.5.
                Gesamtbetrag = dBetrag * Bestand + dBetrag * Bestand * dMwst / 100

                ' Without a drawn offer number, TORSATEC uses the invoice number as ANR.
                If MainForm1.Lizname = "TORSATEC" And strAuftragnr = 0 Then
                    strAuftragnr = strRechnungsnr
                End If
                Max = 999999
                MainForm1.AktReNr = strRechnungsnr
                MainForm1.AktANr = strAuftragnr
                ' Here MGLNr_alt is taken from the CuraPatNr text, while the other branch writes
                ' '0'. Nettobetrag is the chosen price times the quantity of 1.
                dbQuery = "INSERT RECHNUNGEN (KontaktID,MGLNr_alt,RENR,ANR,PosNR,`Artikel-Nr`,Datum,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe,Bezahlt,Bezahlt_am,Projekt) VALUES(" & MainForm1.KontaktNr & ",'" & EscapeSqlLiteral(CuraPatNr.Text) & "'," & MainForm1.AktReNr & "," & MainForm1.AktANr & "," & Max & ",'9999999','" & oDBClasses.Datum_english(Strings.Left(Now, 10)) & "','" & EscapeSqlLiteral(oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "Artikelname")) & "','" & EscapeSqlLiteral(oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "Artikelname_2")) & "','" & EscapeSqlLiteral(strEinheit) & "',1," & Replace(CStr(dBetrag), ",", ".") & "," & Replace(CStr(dMwst), ",", ".") & "," & Replace(CStr(dBetrag * Bestand), ",", ".") & "," & Replace(CStr(Gesamtbetrag), ",", ".") & ",'" & strHinweis & "',0,Null,'" & EscapeSqlLiteral(Hinweis) & "')"
                Meldung = oDBClasses.ExecSQLSQLMySql(dbQuery)
                If Meldung <> "" Then
                    RadMessageBox.Show(Meldung, "Information")
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If

                oleConn1 = Nothing
                strWert = ""
                daDTAUStemp = New DataTable
                ' Reloads the grid as in the other branch so the new number appears at the top.
                dbQuery = "SELECT * FROM Rechnungsliste Where KontaktID='" & EscapeSqlLiteral(RadTextBox22.Text) & "' ORDER BY RENR DESC "
                dbQuery = Report5OutputEnvironment.InvoiceListQuery(dbQuery)
                oDBClasses.Load_RadDatagridMySql(dbQuery, RadGridView19, daDTAUStemp, dsListe, oleConn1, AdapterTab, strWert, cb, RechnungslisteBindingSource)
                RadGridView19.Refresh()
            End If
        End If

    End Sub

    ''' <summary>
    ''' With edits on the new row cancelled, it never becomes an input row, and CellClick above can
    ''' treat a click on it as the create action.
    ''' </summary>
    Private Sub RadGridView19_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles RadGridView19.CellBeginEdit
        If TypeOf e.Row Is GridViewNewRowInfo Then
            ' do not allow editing new row
            e.Cancel = True
        End If
    End Sub
    Private Sub RadGridView19_RowsChanging(sender As Object, e As GridViewCollectionChangingEventArgs) Handles RadGridView19.RowsChanging
        Dim Meldung, Kunde As String
        Dim Nummer, dbQuery As String
        ' Only removals are checked; all other collection changes pass through unchanged.
        If e.Action.ToString = "Remove" Then
            If RadGridView19.SelectedRows(0).Cells("RENR").Value.ToString = "" Then
                RadMessageBox.Show("Nummer nicht vorhanden. Datensatz kann nicht gelöscht werden!", "Information")
                e.Cancel = True
                Exit Sub
            End If
            ' Characters 3–4 of the number hold the month for invoices and 00 for offers, so any
            ' nonzero value marks an invoice, e.g. YY030042 yields 03 and is refused. Non-numeric
            ' text in that position makes CInt throw.
            If CInt(Mid(RadGridView19.SelectedRows(0).Cells("RENR").Value.ToString, 3, 2)) <> 0 Then
                RadMessageBox.Show("Rechnungen können nicht gelöscht werden!", "Information")
                e.Cancel = True
                Exit Sub
            End If

            Kunde = ""
            Meldung = "Soll die Angebotsnummer " & RadGridView19.SelectedRows(0).Cells("RENR").Value.ToString & " wirklich gelöscht werden?"
            ' The delete goes ahead only if the answer is J, in either case.
            Dim result As DialogResult = JNInputBox.ShowDialog("Löschen bestätigen", Meldung, "", Kunde, True)
            Nummer = Kunde
            If UCase(Nummer) = "J" Then
                ' Removes every RECHNUNGEN row whose ANR equals the listed number, which deletes
                ' all positions of that offer.
                dbQuery = "DELETE From RECHNUNGEN WHERE ANR=" & RadGridView19.SelectedRows(0).Cells("RENR").Value.ToString
                Meldung = oDBClasses.ExecSQLSQLMySql(dbQuery)
                If Meldung <> "" Then
                    RadMessageBox.Show(Meldung, "Information")
                    e.Cancel = True
                    Exit Sub
                End If
                ' The grid's own removal is cancelled even after a successful delete, and
                ' RadMenuItem10's click is performed afterwards.
                e.Cancel = True
                RadMenuItem10.PerformClick()
            Else
                e.Cancel = True
            End If
        End If
    End Sub

End Class
