' These are event handlers and helpers for the contact form, covering the contact's document
' archive and invoice list. The search and list buttons build a SELECT on Archiv for the contact
' ID taken from RadTextBox22 and load the result into RadGridView2. The "Anzeige" command cell of
' that grid looks up the stored file name and opens the document, in RadPdfViewer1 for PDFs and
' through oDBClasses otherwise. Double-clicking "Bezahlt" in RadGridView19 sets or clears an
' invoice's payment date and then reloads that grid. SqlLiteral and KontaktIdLiteral prepare the
' values that are pasted into the SQL text.
Imports Devart.Data.MySql
Imports Telerik.WinControls.UI
Imports System.Globalization
Imports Telerik.WinControls.Data
Imports Telerik.WinControls

Partial Public Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub RadButton9_Click(sender As Object, e As EventArgs) Handles RadButton9.Click
        Dim sql, sql01, sql02 As String
        Dim oleDA2 As New MySqlDataAdapter
        Dim ds3 As New DataSet
        Dim dt3 As New DataTable
        Dim objCB3 As New MySqlCommandBuilder
        Dim olecmd As MySqlConnection
        Dim bs As New BindingSource
        Dim items As Object
        Dim verknüpfen As String
        Dim formatierungTrennzeichen As String
        Dim Suchbegriffe As String = ""
        Dim prompt As String = "Bitte geben Sie die Suchbegriffe ein (Mit Leerzeichen oder + Zeichen getrennt [A B C oder A+B+C]. Bei + müssen alle Begriffe im Dokument vorkommen!):"

        Dim result As DialogResult
        result = My.Forms.InputBox.ShowDialog("Suchbegriffe eingeben", prompt, "", Suchbegriffe, True)
        Select Case Suchbegriffe
            Case "" : RadMessageBox.Show("Keine Suchbegriffe eingegeben! Suche wird abgebrochen.", "Information") : Exit Sub
        End Select

        ' Upper-cases the input and shrinks runs of four, three and two spaces to single spaces.
        ' For example, five spaces become two after the first replace and then one. Any blanks
        ' that remain produce empty items, which the loop skips.
        formatierungTrennzeichen = Replace(Replace(Replace(UCase(Suchbegriffe), "    ", " "), "   ", " "), "  ", " ")
        If InStr(formatierungTrennzeichen, "+") = 0 Then
            ' The appended space makes the last split item empty. Without "+", each word becomes
            ' its own OR term.
            items = Split(UCase(formatierungTrennzeichen) & " ", " ")
            verknüpfen = " OR "
        Else
            ' With "+", only "+" separates terms, so "FOO+BAR BAZ" gives "FOO" and "BAR BAZ " and
            ' searches for the phrase "BAR BAZ". Example: "foo+bar" gives (UPPER(Inhalt) Like
            ' '%FOO%' AND UPPER(Inhalt) Like '%BAR%').
            items = Split((UCase(formatierungTrennzeichen)) & " ", "+")
            verknüpfen = " AND "
        End If

        RadPdfViewer1.UnloadDocument()
        RadPdfViewer1.Refresh()

        Dim kontaktId As String = ""
        ' Contact ID text that isn't an integer ends the search silently, before the wait cursor
        ' is set.
        If Not KontaktIdLiteral(RadTextBox22.Text, kontaktId) Then Exit Sub

        Cursor = Cursors.WaitCursor
        sql = "Select id, Docid, Datum, Dateiname from Archiv WHERE KontaktID=" & kontaktId & " and ("

        For i = 0 To items.length - 1
            ' Only the first non-blank item gets no connector in front.
            If sql.EndsWith("(") Then
                If Trim(items(i)) <> "" Then sql = sql & "UPPER(Inhalt) Like '%" & SqlLiteral(Trim(items(i))) & "%'"
            Else
                If Trim(items(i)) <> "" Then sql = sql & verknüpfen & "UPPER(Inhalt) Like '%" & SqlLiteral(Trim(items(i))) & "%'"
            End If
        Next i
        ' The check at 27 only catches a fully empty input. Input made only of spaces or "+" adds
        ' no condition, so the clause is still open here.
        If sql.EndsWith("(") Then
            Cursor = Cursors.Default
            RadMessageBox.Show("Keine Suchbegriffe eingegeben! Suche wird abgebrochen.", "Information")
            Exit Sub
        End If
        sql = sql & ") order by Datum Desc"

        sql01 = ""
        olecmd = Nothing

        ' Each call hands fresh adapter, data set, table and binding objects to the loader, with
        ' no connection and an empty second query.
        oDBClasses.Load_RadDatagridMySql(sql, RadGridView2, dt3, ds3, olecmd, oleDA2, sql01, objCB3, bs)
        RadGridView2.Refresh()
        Cursor = Cursors.Default

    End Sub

    Private Sub RadButton12_Click(sender As Object, e As EventArgs) Handles RadButton12.Click
        Dim sql As String
        Dim sql01 As String
        Dim oleDA2 As New MySqlDataAdapter
        Dim ds3 As New DataSet
        Dim dt3 As New DataTable
        Dim objCB3 As New MySqlCommandBuilder
        Dim olecmd As MySqlConnection
        Dim bs As New BindingSource

        sql01 = ""
        olecmd = Nothing

        Dim kontaktId As String = ""
        If Not KontaktIdLiteral(RadTextBox22.Text, kontaktId) Then Exit Sub

        ' Lists every archive entry of the contact, newest first, with no content filter.
        sql = "Select id, Docid, Datum, Dateiname from Archiv WHERE KontaktID=" & kontaktId & " order by Datum Desc"
        oDBClasses.Load_RadDatagridMySql(sql, RadGridView2, dt3, ds3, olecmd, oleDA2, sql01, objCB3, bs)
        RadGridView2.Refresh()
        Refresh()

    End Sub

    Private Sub RadDateTimePicker3_3_ValueChanged(sender As Object, e As EventArgs) Handles RadDateTimePicker3_3.ValueChanged
        ' Assigning the DateTime to Text converts it with the current culture's format.
        RadTextBox3_3.Text = RadDateTimePicker3_3.Value
        RadTextBox3_3.Refresh()
    End Sub

    Private Sub Auswahl1_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles Auswahl1.SelectedIndexChanged
        Angeh_Name.Text = sender.Text
        Angeh_Name.Refresh()
        Angeh_Name.Focus()

    End Sub

    Private Sub RadGridView19_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView19.CellDoubleClick
        Dim Belkey As String
        Dim Kontaktkey As String
        Dim Rechnungsnummer As String
        Dim Rechnungsdatum As String

        Dim cmd As String
        Dim sql As String
        Dim sql01, sql02 As String
        Dim ergebnis As String
        Dim oleDA2 As New MySqlDataAdapter
        Dim ds3 As New DataSet
        Dim dt3 As New DataTable
        Dim objCB3 As New MySqlCommandBuilder
        Dim olecmd As MySqlCommand

        ' Nur bei Klick in Spalte "Bezahlt" und echter Datenzeile reagieren
        If Not (e.Column IsNot Nothing AndAlso e.Column.Name = "Bezahlt" AndAlso TypeOf e.Row Is GridViewDataRowInfo) Then Exit Sub

        ' Wertetyp der Zelle sauber prüfen: robust gegen Decimal/Long/Double
        Dim renrValue As Decimal
        ' RENR must be a positive whole number within Long range. That lets it be written as plain
        ' digits, so 1234.0 gives "1234" and 12.5 is rejected.
        If Not Decimal.TryParse(Convert.ToString(e.Row.Cells("RENR").Value), renrValue) OrElse renrValue <= 0 OrElse renrValue > Long.MaxValue OrElse renrValue <> Decimal.Truncate(renrValue) Then Exit Sub

        Dim kontaktIdValue As Integer
        If Not Integer.TryParse(Convert.ToString(e.Row.Cells("KontaktID").Value), kontaktIdValue) OrElse kontaktIdValue <= 0 Then Exit Sub

        Rechnungsnummer = renrValue.ToString("0", CultureInfo.InvariantCulture)
        Kontaktkey = kontaktIdValue.ToString(CultureInfo.InvariantCulture)

        If e.Column.Name = "Bezahlt" Then
            Dim prompt As String = "Bitte das Zahlungsdatum (tt.mm.jjjj) oder 'Löschen' für das Zurücksetzen des Datums eingeben."
            Dim sBetrag As String = ""
            Dim result As DialogResult
            result = My.Forms.InputBox.ShowDialog("Zahlungsdatum", prompt, "", sBetrag, True)
            Belkey = sBetrag
            Select Case Belkey
                Case ""
                    Exit Sub
                Case Else
                    ' Any letter case of "Löschen" clears the flag and the date instead of setting
                    ' a date.
                    If UCase(Belkey) = "LÖSCHEN" Then
                        sql02 = "UPDATE Rechnungen SET Bezahlt=0,Bezahlt_am=Null WHERE KontaktID=" & Kontaktkey & " AND RENR=" & Rechnungsnummer
                        ergebnis = oDBClasses.ExecSQLSQLMySql(sql02)
                        If ergebnis <> "" Then
                            Cursor = Cursors.Default
                            RadMessageBox.Show(ergebnis, "Information")
                            Exit Sub
                        End If
                    Else
                        ' Only the length is checked here; "tt.mm.jjjj" has ten characters, and
                        ' the content is left to Datum_english.
                        If Len(Belkey) <> 10 Then
                            RadMessageBox.Show("Datum fehlerhaftes Format", "Information") : Exit Sub
                        End If

                        Rechnungsdatum = oDBClasses.Datum_english(Belkey)
                        sql02 = "UPDATE Rechnungen SET Bezahlt=1,Bezahlt_am='" & SqlLiteral(Rechnungsdatum) & "' WHERE KontaktID=" & Kontaktkey & " AND RENR=" & Rechnungsnummer
                        ergebnis = oDBClasses.ExecSQLSQLMySql(sql02)
                        If ergebnis <> "" Then
                            Cursor = Cursors.Default
                            RadMessageBox.Show(ergebnis, "Information")
                            Exit Sub
                        End If
                    End If
            End Select
            ' The reload runs only after a successful update and lists invoices for the contact in
            ' RadTextBox22, not the ID from the clicked row. It uses the form's oleConn1 and
            ' RechnungslisteBindingSource.
            Dim listeKontaktId As String = ""
            If Not KontaktIdLiteral(RadTextBox22.Text, listeKontaktId) Then Exit Sub
            cmd = "SELECT * FROM Rechnungsliste Where KontaktID=" & listeKontaktId & " ORDER BY RENR DESC "
            ' Report5OutputEnvironment.InvoiceListQuery receives the base query and returns the
            ' text that is actually loaded.
            cmd = Report5OutputEnvironment.InvoiceListQuery(cmd)

            sql01 = ""

            oDBClasses.Load_RadDatagridMySql(cmd, RadGridView19, dt3, ds3, oleConn1, oleDA2, sql01, objCB3, RechnungslisteBindingSource)
            RadGridView19.Refresh()
        Else
        End If

    End Sub

    Private Sub RadGridView2_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView2.CommandCellClick
        Dim filename As String
        Dim Path As Object
        Dim Extension As Object
        Dim ein As String

        If e.Column.HeaderText = "Anzeige" Then
            ' Docid is a form-level field, so the clicked document ID stays available after this
            ' handler.
            Docid = e.Value.ToString
            filename = oDBClasses.feldreadMySQL("Archiv", "Docid", Trim(Docid), "Dateiname")

            filename = "\" & filename
            Path = Split(filename, "\") 'Pfadangabe löschen.
            ' The last split element is the bare file name in upper case, so "C:\Docs\a.pdf" gives
            ' "A.PDF".
            Extension = UCase(Path(Path.length - 1)) ' Nur Dateiname ohne Pfad, in Großbuchstaben.

            If InStr(Extension, ".PDF") > 0 Then
                ein = ""
                ' ein starts empty and, after ShowPdfDb, is passed to LoadDocument.
                oDBClasses.ShowPdfDb(Docid, Path(Path.length - 1), ein)
                RadPdfViewer1.LoadDocument(ein)
                ' A viewer left at 270 degrees is turned back to 0 for the new document.
                If RadPdfViewer1.RotationAngle.ToString = "Degrees270" Then RadPdfViewer1.Rotate(RotationAngle.Degrees0)
            Else
                oDBClasses.ShowfilefromDb(Docid, Path(Path.length - 1))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Backslashes are doubled before quotes are doubled, so O'Brien\x becomes O''Brien\\x for a
    ''' quoted SQL literal.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Parses with NumberStyles.Integer, which allows surrounding blanks and a sign, and re-emits
    ''' canonical digits, so " +042 " gives "42". On failure it returns False and leaves literal
    ''' unchanged.
    ''' </summary>
    Private Shared Function KontaktIdLiteral(ByVal value As String, ByRef literal As String) As Boolean
        Dim id As Long
        If Not Long.TryParse(Trim(value), NumberStyles.Integer, CultureInfo.InvariantCulture, id) Then Return False
        literal = id.ToString(CultureInfo.InvariantCulture)
        Return True
    End Function

End Class
