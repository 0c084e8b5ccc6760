Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data
Imports System.Windows.Forms
Imports vb = Microsoft.VisualBasic
Imports Telerik.ReportViewer.WinForms
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Licensing
Imports System.Drawing.Printing
Imports Telerik.WinControls.UI.Docking
Imports Devart.Data.MySql
Imports Newtonsoft.Json
Imports System.Net.Http
Imports Spire.Doc.Documents
Imports Spire.Doc
Imports Spire.Doc.Fields
Imports Telerik.Windows.Documents.Flow.Model
Imports System.Security.Cryptography
Imports Telerik.WinControls.UI.Localization
Imports Telerik.WinControls.UI.Export
Imports System.Net.Mail


Partial Public Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Runs only when the click lands on the grid's new-row line, and then creates a one-position
    ''' invoice or offer for the current contact. It reserves a number from the counters in the
    ''' Verwaltung row with id 1 and inserts one RECHNUNGEN row for article 9999999. It then reloads
    ''' the grid, so the new row appears at the top under RENR DESC.
    ''' </summary>
    Private Sub RadGridView19_CellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView19.CellClick
        Dim element As GridCellElement = DirectCast(sender, GridCellElement)

        Dim SqlQ As String, Ekpreis As Double, Vkpreis As Double, VkpreisMGL As Double, Mwst As Double
        Dim tagtext As String, reeinmeldung As String
        Dim Projekt As String, AuftragOderRechnung As String, RNu As String, Einheit As String, Anr As String, AnrNeu As Integer
        Dim Rabatt As Double, RgBrutto As Double, RgNetto As Double
        Dim iPosNR As Integer, Therapeutin As String
        Dim dataAdapter As New MySqlDataAdapter
        Dim tmpDataSet As New System.Data.DataSet
        Dim tmpDatatable As System.Data.DataTable = New DataTable
        Dim tmpGridTable As System.Data.DataTable = New DataTable
        Dim mySQLBuilder As MySqlCommandBuilder = New MySqlCommandBuilder

        ' Check if the element clicked is a GridNewRowElement.
        If TypeOf element.RowElement Is GridNewRowElement Then

            Anr = 0
            RNu = 0
            Projekt = ""

            ' The editions listed here must name a project. An empty answer leaves before any
            ' counter is touched, so no number is used up. Any other edition skips both prompts,
            ' always creates an invoice, and leaves Projekt empty.
            If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "TORSATEC" Or MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Or MainForm1.Lizname = "BDPFAKT" Then

                If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
                    Projekt = ""
                    tagtext = "Angebot oder Rechnung erstellen?"

                    ' The answer from the J/N dialog comes back in Projekt. Only "J", in any case,
                    ' makes an invoice. Any other answer makes an offer.
                    Dim result As DialogResult = JNInputBox.ShowDialog("Angebot oder Rechnung", tagtext, "", Projekt, True)
                    AuftragOderRechnung = Projekt
                Else
                    AuftragOderRechnung = "J"
                End If
                Projekt = ""
                tagtext = "Bitte den Projektnamen eingeben:"

                Dim result2 As DialogResult = InputBox.ShowDialog("Projektname", tagtext, "", Projekt, True)

                If Projekt = "" Then Exit Sub
            Else
                AuftragOderRechnung = "J"
            End If
            'hol dir die akt. Nummern aus Verwaltung

            Dim dummyL0 As String = ""
            ' Both counters live in row id=1. Rows(0) is read without a check, so that row must
            ' exist.
            SqlQ = "SELECT * from Verwaltung WHERE id=1 "
            oDBClasses.Load_TabledataMySql(SqlQ, tmpDatatable, oleConn1, dummyL0)
            If UCase(AuftragOderRechnung) = "J" Then

                ' An invoice number is two year digits, two month digits, then the counter padded
                ' to four digits. For example, stored RNR 41 in March 2025 gives AnrNeu 42 and the
                ' number "25030042". Above 999 only the last four digits are kept, so 12345 gives
                ' "…2345".
                AnrNeu = Int(tmpDatatable.Rows(0).Item("RNR").ToString)
                AnrNeu = AnrNeu + 1
                RNu = Trim(AnrNeu)
                If Month(Now) < 10 Then
                    RNu = Strings.Right(Year(Now), 2) & "0" & Month(Now)
                Else
                    RNu = Strings.Right(Year(Now), 2) & Month(Now)
                End If


                If AnrNeu <= 9 Then RNu = RNu & "000" & AnrNeu
                If AnrNeu > 9 And AnrNeu <= 99 Then RNu = RNu & "00" & AnrNeu
                If AnrNeu > 99 And AnrNeu <= 999 Then RNu = RNu & "0" & AnrNeu
                If AnrNeu > 999 Then RNu = RNu & Strings.Right(AnrNeu, 4)

                ' The counter is written back before the RECHNUNGEN insert. A number stays used up
                ' even if the insert later fails.
                SqlQ = "UPDATE Verwaltung SET RNR=" & AnrNeu & " WHERE id=1 "
            Else
                ' An offer number uses "00" in place of the month. For example, stored ANR 6 in
                ' 2025 gives "25000007". The delete handler relies on these two zeros to tell
                ' offers from invoices.
                AnrNeu = Int(tmpDatatable.Rows(0).Item("ANR").ToString)
                AnrNeu = AnrNeu + 1

                '04.04.2014
                Anr = Trim(AnrNeu)
                Anr = Strings.Right(Year(Now), 2) + "00"
                If AnrNeu <= 9 Then Anr = Anr & "000" & AnrNeu
                If AnrNeu > 9 And AnrNeu <= 99 Then Anr = Anr & "00" & AnrNeu
                If AnrNeu > 99 And AnrNeu <= 999 Then Anr = Anr & "0" & AnrNeu
                If AnrNeu > 999 Then Anr = Anr & Strings.Right(AnrNeu, 4)
                SqlQ = "UPDATE Verwaltung SET ANR=" & AnrNeu & " WHERE id=1 "
            End If
            ' ExecSQLSQLMySql returns an empty string on success. Any other text is treated as the
            ' error message, shown to the user, and the click ends here.
            reeinmeldung = oDBClasses.ExecSQLSQLMySql(SqlQ)
            If reeinmeldung <> "" Then
                Me.Cursor = Cursors.Default
                RadMessageBox.Show(reeinmeldung, "Information")
                Exit Sub
            End If

            ' A fresh table lets the later Verwaltung read start from an empty table.
            tmpDatatable = New DataTable
            Dim dummyL1 As String = ""


            ' This branch always uses the plain sale price and writes an empty Preisgruppe.
            ' TORSATEC and any unlisted edition take the member-aware branch below.
            If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Or MainForm1.Lizname = "BDPFAKT" Then
                'eine Rechnung mit nur einem Artikel 
                '----------------------------------------
                Therapeutin = ""
                ' feldreadMySQL returns a string. An empty result means the field is missing, and
                ' the price becomes 0. Otherwise the text is converted implicitly to Double under
                ' the current culture.
                If oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "EK-Preis") <> "" Then
                    Ekpreis = oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "EK-Preis")
                Else
                    Ekpreis = 0
                End If


                If oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "VK-Preis") <> "" Then
                    Vkpreis = oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "VK-Preis")
                Else
                    Vkpreis = 0
                End If

                If oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "VK-Preis_MGL") <> "" Then
                    VkpreisMGL = oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "VK-Preis_MGL")
                Else
                    VkpreisMGL = 0
                End If
                If oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "MWST") <> "" Then
                    Mwst = oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "MWST")
                Else
                    Mwst = 0
                End If
                Einheit = oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "Einheit")
                ' The position has quantity 1. RgBrutto therefore equals the net price, and Rabatt
                ' holds the amount including VAT. For example, VK 100 with MWST 19 gives
                ' Nettobetrag 100 and Bruttobetrag 119.
                RgNetto = Vkpreis
                RgBrutto = RgNetto * 1
                Rabatt = RgBrutto + RgBrutto * Mwst / 100
                iPosNR = 9999999
                ' These shared fields carry the new numbers into the INSERT text below. Other code
                ' can read them after this handler ends.
                MainForm1.AktReNr = RNu
                MainForm1.AktANr = Anr
                ' Anr is still "0" after an invoice was numbered. In that case an offer number is
                ' drawn too, so the stored row carries both RENR and ANR. Offers leave RNu at "0"
                ' and skip this step.
                If Anr = 0 And RNu <> 0 Then
                    Dim dummyL2 As String = ""
                    SqlQ = "SELECT * from Verwaltung WHERE id=1 "
                    oDBClasses.Load_TabledataMySql(SqlQ, tmpDatatable, oleConn1, dummyL2)

                    AnrNeu = Int(tmpDatatable.Rows(0).Item("ANR").ToString)
                    AnrNeu = AnrNeu + 1
                    Anr = Trim(AnrNeu)
                    Anr = Strings.Right(Year(Now), 2) + "00"
                    If AnrNeu <= 9 Then Anr = Anr & "000" & AnrNeu
                    If AnrNeu > 9 And AnrNeu <= 99 Then Anr = Anr & "00" & AnrNeu
                    If AnrNeu > 99 And AnrNeu <= 999 Then Anr = Anr & "0" & AnrNeu
                    If AnrNeu > 999 Then Anr = Anr & Strings.Right(AnrNeu, 4)
                    SqlQ = "UPDATE Verwaltung SET ANR=" & AnrNeu & " WHERE id=1 "
                    MainForm1.AktANr = Anr
                    reeinmeldung = oDBClasses.ExecSQLSQLMySql(SqlQ)
                    If reeinmeldung <> "" Then
                        Me.Cursor = Cursors.Default
                        RadMessageBox.Show(reeinmeldung, "Information")
                        Exit Sub
                    End If

                    tmpDatatable = New DataTable
                    Dim dummyL3 As String = ""
                End If


                ' The numeric values are spliced in without quotes. Text values go through
                ' SqlText. Commas are replaced by dots because Double-to-string follows the
                ' current culture, and de-DE would write 119,5. Anzahl is 1, Bezahlt is 0 and
                ' Bezahlt_am is NULL.
                SqlQ = "INSERT RECHNUNGEN (KontaktID, " +
                   "MGLNr_alt, RENR, Anr, PosNR,`Artikel-Nr`, Datum, Artikeltext, Artikeltext2, " +
                   "Einheit, Anzahl, Einzelpreis, MWST, Nettobetrag, Bruttobetrag, Preisgruppe, " +
                   "Bezahlt, Bezahlt_am, Projekt) VALUES(" + MainForm1.KontaktNr +
                   ",'0'," + MainForm1.AktReNr + "," + MainForm1.AktANr + "," & iPosNR & ",'9999999" +
                   "','" + oDBClasses.Datum_english(Strings.Left(Now, 10)) + "','" + SqlText(oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "Artikelname")) +
                   "','" + SqlText(oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "Artikelname_2")) +
                   "','" + SqlText(Einheit) + "',1," +
                   Replace(RgNetto, ",", ".") + "," + Replace(Mwst, ",", ".") + "," + Replace(RgBrutto, ",", ".") + "," + Replace(Rabatt, ",", ".") + _
                   ",'" + SqlText(Therapeutin) + "',0,Null,'" + Replace(Replace(Projekt, "\", "\\"), "'", "''") + "')"
                reeinmeldung = oDBClasses.ExecSQLSQLMySql(SqlQ)
                If reeinmeldung <> "" Then
                    RadMessageBox.Show(reeinmeldung, "Information")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                ' The grid is refilled for the contact id in RadTextBox22. The query first passes
                ' through Report5OutputEnvironment.InvoiceListQuery, and Load_RadDatagridMySql
                ' then binds the result to RechnungslisteBindingSource.
                oleConn1 = Nothing
                Dim dummyL4 As String = ""
                tmpGridTable = New DataTable

                SqlQ = "SELECT * FROM Rechnungsliste Where KontaktID='" + SqlText(Me.RadTextBox22.Text) + "' ORDER BY RENR DESC "
                SqlQ = Report5OutputEnvironment.InvoiceListQuery(SqlQ)
                oDBClasses.Load_RadDatagridMySql(SqlQ, RadGridView19, tmpGridTable, tmpDataSet, oleConn1, dataAdapter, dummyL4, mySQLBuilder, RechnungslisteBindingSource)
                RadGridView19.Refresh()

            Else
                'eine Rechnung mit nur einem Artikel 
                '----------------------------------------
                ' Mit Therapeutin
                If oDBClasses.feldreadMySQL("Mitgliedsbeitraege", "KontaktID", "'" + MainForm1.KontaktNr + "'", "Status") = "aktiv" Then
                    Therapeutin = "MGL"
                Else
                    Therapeutin = ""
                End If
                ' Wenn Kontakt MGL Mitglied ist -> MGL Preis 
                If oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "EK-Preis") <> "" Then
                    Ekpreis = oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "EK-Preis")
                Else
                    Ekpreis = 0
                End If
                If oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "VK-Preis") <> "" Then
                    Vkpreis = oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "VK-Preis")
                Else
                    Vkpreis = 0
                End If
                If oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "VK-Preis_MGL") <> "" Then
                    VkpreisMGL = oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "VK-Preis_MGL")
                Else
                    VkpreisMGL = 0
                End If
                If oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "MWST") <> "" Then
                    Mwst = oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "MWST")
                Else
                    Mwst = 0
                End If
                Einheit = oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "Einheit")
                If Therapeutin = "MGL" Then
                    RgNetto = VkpreisMGL
                Else
                    RgNetto = Vkpreis
                End If
                RgBrutto = RgNetto * 1
                Rabatt = RgBrutto + RgBrutto * Mwst / 100
                ' This branch writes PosNR 999999, while the branch above writes 9999999.
                iPosNR = 999999

                ' For TORSATEC the invoice number is also used as the offer number, so no ANR
                ' counter is drawn.
                If MainForm1.Lizname = "TORSATEC" And Anr = 0 Then Anr = RNu
                MainForm1.AktReNr = RNu
                MainForm1.AktANr = Anr
                ' An empty CuraPatNr is stored as '0' in MGLNr_alt. The textbox itself is also
                ' changed to show 0.
                If CuraPatNr.Text = "" Then CuraPatNr.Text = "0"
                SqlQ = "INSERT RECHNUNGEN (KontaktID," +
                   "MGLNr_alt,RENR,ANR,PosNR,`Artikel-Nr`,Datum,Artikeltext,Artikeltext2," +
                   "Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe," +
                   "Bezahlt,Bezahlt_am,Projekt) VALUES(" + MainForm1.KontaktNr +
                   ",'" + Replace(Replace(CuraPatNr.Text, "\", "\\"), "'", "''") +
                   "'," + MainForm1.AktReNr + "," + MainForm1.AktANr + "," & iPosNR & ",'9999999" +
                   "','" + oDBClasses.Datum_english(Strings.Left(Now, 10)) + "','" + SqlText(oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "Artikelname")) +
                   "','" + SqlText(oDBClasses.feldreadMySQL("Artikel", "ArtNr", "9999999", "Artikelname_2")) +
                   "','" + SqlText(Einheit) + "',1," +
                   Replace(RgNetto, ",", ".") + "," + Replace(Mwst, ",", ".") + "," + Replace(RgBrutto, ",", ".") + "," + Replace(Rabatt, ",", ".") +
                   ",'" + SqlText(Therapeutin) + "',0,Null,'" + Replace(Replace(Projekt, "\", "\\"), "'", "''") + "')"
                reeinmeldung = oDBClasses.ExecSQLSQLMySql(SqlQ)
                If reeinmeldung <> "" Then
                    RadMessageBox.Show(reeinmeldung, "Information")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                oleConn1 = Nothing
                Dim dummyL5 As String = ""
                tmpGridTable = New DataTable
                SqlQ = "SELECT * FROM Rechnungsliste Where KontaktID='" + SqlText(Me.RadTextBox22.Text) + "' ORDER BY RENR DESC "
                SqlQ = Report5OutputEnvironment.InvoiceListQuery(SqlQ)
                oDBClasses.Load_RadDatagridMySql(SqlQ, RadGridView19, tmpGridTable, tmpDataSet, oleConn1, dataAdapter, dummyL5, mySQLBuilder, RechnungslisteBindingSource)
                RadGridView19.Refresh()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Cancels editing on the new-row line, so clicking that line only triggers the creation in
    ''' CellClick and no typed values reach the grid.
    ''' </summary>
    Private Sub RadGridView19_CellBeginEdit(sender As Object, e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles RadGridView19.CellBeginEdit

        If TypeOf e.Row Is GridViewNewRowInfo Then
            e.Cancel = True ' Prevent the user from editing
        End If

    End Sub
    ''' <summary>
    ''' Only Remove actions are handled. Every path cancels the grid's own removal. After a
    ''' successful delete, the list is rebuilt by clicking RadMenuItem10 instead of removing the row
    ''' in place.
    ''' </summary>
    Private Sub RadGridView19_RowsChanging(sender As Object, e As Telerik.WinControls.UI.GridViewCollectionChangingEventArgs) Handles RadGridView19.RowsChanging
        Dim Message As String, DeleteAnw As String, Sql As String, ReEinmeldung As String

        If e.Action.ToString = "Remove" Then

            ' The checks use the first selected row, not the row carried in the event arguments.
            If DirectCast(Me.RadGridView19.SelectedRows.Item(0).Cells("RENR").Value, System.Object).ToString = "" Then
                RadMessageBox.Show("Nummer nicht vorhanden. Datensatz kann nicht gelöscht werden!", "Information")
                e.Cancel = True
                Exit Sub
            End If
            ' Characters 3–4 of the number are the month digits. For example, "25030042" gives
            ' "03", and invoices like it are refused. "25000007" gives "00", and offers like it
            ' may be deleted.
            If Mid(DirectCast(Me.RadGridView19.SelectedRows.Item(0).Cells("RENR").Value, System.Object).ToString, 3, 2) <> 0 Then
                RadMessageBox.Show("Rechnungen können nicht gelöscht werden!", "Information")
                e.Cancel = True
                Exit Sub
            End If
            DeleteAnw = ""

            Message = "Soll die Angebotsnummer " + DirectCast(Me.RadGridView19.SelectedRows.Item(0).Cells("RENR").Value, System.Object).ToString + " wirklich gelöscht werden?"

            Dim result As DialogResult = JNInputBox.ShowDialog("Löschen bestätigen", Message, "", DeleteAnw, True)


            If UCase(DeleteAnw) = "J" Then
                ' Every RECHNUNGEN row whose ANR equals the shown number is removed, so all
                ' positions of that offer go at once.
                Sql = "DELETE From RECHNUNGEN WHERE ANR='" + SqlText(DirectCast(Me.RadGridView19.SelectedRows.Item(0).Cells("RENR").Value, System.Object).ToString) + "'"
                ReEinmeldung = oDBClasses.ExecSQLSQLMySql(Sql)
                If ReEinmeldung <> "" Then
                    RadMessageBox.Show(ReEinmeldung, "Information")
                    e.Cancel = True
                    Exit Sub
                End If
                e.Cancel = True

                Me.RadMenuItem10.PerformClick()
            Else
                e.Cancel = True

                Exit Sub
            End If

        End If


    End Sub

    ''' <summary>
    ''' Returns Nothing as an empty string. Otherwise it doubles backslashes and single quotes so
    ''' the value can sit inside a quoted MySQL literal. For example, O'Brien becomes O''Brien.
    ''' </summary>
    Private Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function


End Class
