' Searches and lists a contact's archived documents, opens a chosen archive entry, and records or
' clears the payment date of an invoice. The archive search, the full archive list and the invoice
' list refresh all take the contact ID from RadTextBox22 through TryGetKontaktID, and exit without
' a message when it is not a whole number. The searches fill RadGridView2, whose "Anzeige" command
' cell then loads the document by its Docid. Database access and file display go through
' oDBClasses, which builds the grid binding or runs the statement.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Devart.Data.MySql
Imports System.Globalization
Partial Public Class Kontaktsingle
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub RadButton9_Click(sender As Object, e As EventArgs) Handles RadButton9.Click
        Dim sSQL As String
        Dim oleadapt1 As MySqlDataAdapter = New MySqlDataAdapter
        Dim odataset1 As DataSet = New DataSet
        Dim odatatable1 As DataTable = New DataTable
        Dim olecomm1 As MySqlCommandBuilder = New MySqlCommandBuilder
        Dim oBindingkst = New BindingSource
        Dim Suchbegriff As Object
        Dim iSuchbegriff As String
        Dim sSuchbegriffe As String
        Dim sSplitbegriff As String = ""
        Dim erg As DialogResult
        Dim Suchtext As String = "Bitte geben Sie die Suchbegriffe ein (Mit Leerzeichen oder + Zeichen getrennt [A B C oder A+B+C]. Bei + müssen alle Begriffe im Dokument vorkommen!):"
        ' The entered text comes back in sSplitbegriff. An empty result, whether from cancelling
        ' or typing nothing, ends the search at the next check.
        erg = InputBox.ShowDialog("Suchbegriffe eingeben", Suchtext, "", sSplitbegriff, True)
        sSuchbegriffe = sSplitbegriff
        If sSuchbegriffe = "" Then
            RadMessageBox.Show("Keine Suchbegriffe eingegeben! Suche wird abgebrochen.", "Information")
            Exit Sub
        End If

        ' Upper-cases the input and shrinks runs of two to four spaces in one pass. Five spaces
        ' become two, then one. Any empty pieces left over are skipped later in the loop.
        iSuchbegriff = sSuchbegriffe : iSuchbegriff = Replace(Replace(Replace(UCase(iSuchbegriff), "    ", " "), "   ", " "), "  ", " ")

        '===Bei fehlendem + join, ansonsten and
        Dim Jointext As String
        ' With no "+", the terms are separated by spaces and any one may match (OR). With "+",
        ' each piece may hold spaces and is matched as a phrase, and all pieces must match (AND).
        ' The appended space only adds an empty or trailing-blank element, which Trim and the
        ' empty check remove.
        If InStr(iSuchbegriff, "+") = 0 Then
            Suchbegriff = Split(UCase(iSuchbegriff) & " ", " ")
            Jointext = " OR "
        Else
            Suchbegriff = Split(UCase(iSuchbegriff) & " ", "+")
            Jointext = " AND "
        End If

        Dim sKontaktID As String = ""
        If Not TryGetKontaktID(sKontaktID) Then Exit Sub

        RadPdfViewer1.UnloadDocument()
        RadPdfViewer1.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ' Example: "rechnung mahnung" becomes "... and (UPPER(Inhalt) Like '%RECHNUNG%' OR
        ' UPPER(Inhalt) Like '%MAHNUNG%') order by Datum Desc".
        sSQL = "Select id, Docid, Datum, Dateiname from Archiv WHERE KontaktID=" & sKontaktID & " and ("
        For i = 0 To Suchbegriff.length - 1

            ' The first non-empty term gets no join word, so the condition list does not start with
            ' OR or AND.
            If Strings.Right(sSQL, 1) = "(" Then
                If Trim(Suchbegriff(i)) <> "" Then
                    ' Backslashes and single quotes in the term are doubled so that the term stays
                    ' inside the quoted LIKE literal.
                    sSQL = sSQL & "UPPER(Inhalt) Like '%" & Replace(Replace(Trim(Suchbegriff(i)), "\", "\\"), "'", "''") & "%'"
                End If
            Else
                If Trim(Suchbegriff(i)) <> "" Then
                    sSQL = sSQL & Jointext & "UPPER(Inhalt) Like '%" & Replace(Replace(Trim(Suchbegriff(i)), "\", "\\"), "'", "''") & "%'"
                End If
            End If
        Next

        ' The SQL still ends in "(" when every term was blank, for example input of only "+". The
        ' wait cursor set above must be reset before leaving.
        If Strings.Right(sSQL, 1) = "(" Then
            Me.Cursor = Cursors.Default
            RadMessageBox.Show("Keine Suchbegriffe eingegeben! Suche wird abgebrochen.", "Information")
            Exit Sub
        End If

        sSQL = sSQL & ") order by Datum Desc"

        Dim sFilter As String = ""
        Dim oCon As MySqlConnection = Nothing
        oDBClasses.Load_RadDatagridMySql(sSQL, RadGridView2, odatatable1, odataset1, oCon, oleadapt1, sFilter, olecomm1, oBindingkst)

        RadGridView2.Refresh()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Lists every archive entry of the current contact, newest first, with no content filter.
    ''' </summary>
    Private Sub RadButton12_Click(sender As Object, e As EventArgs) Handles RadButton12.Click
        Dim sSQL As String
        Dim oleadapt As MySqlDataAdapter = New MySqlDataAdapter
        Dim odataset As DataSet = New DataSet
        Dim odatatable As DataTable = New DataTable
        Dim olecomm As MySqlCommandBuilder = New MySqlCommandBuilder
        Dim oBindingkst = New BindingSource
        Dim sFilter As String = ""
        Dim oCon As MySqlConnection = Nothing

        Dim sKontaktID As String = ""
        If Not TryGetKontaktID(sKontaktID) Then Exit Sub

        sSQL = "Select id, Docid, Datum, Dateiname from Archiv WHERE KontaktID=" & sKontaktID & " order by Datum Desc"
        oDBClasses.Load_RadDatagridMySql(sSQL, RadGridView2, odatatable, odataset, oCon, oleadapt, sFilter, olecomm, oBindingkst)

        RadGridView2.Refresh()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Uses invariant-culture integer parsing, so surrounding blanks and a leading sign are
    ''' accepted. Empty text, text that is not a number, or a value beyond the Long range returns
    ''' False. The parsed number is written back as plain digits, so only that canonical form
    ''' reaches the SQL text.
    ''' </summary>
    Private Function TryGetKontaktID(ByRef sKontaktID As String) As Boolean
        Dim lID As Long
        If Not Long.TryParse(Trim(RadTextBox22.Text), NumberStyles.Integer, CultureInfo.InvariantCulture, lID) Then
            Return False
        End If
        sKontaktID = lID.ToString(CultureInfo.InvariantCulture)
        Return True
    End Function

    Private Sub RadDateTimePicker3_3_ValueChanged(sender As Object, e As EventArgs) Handles RadDateTimePicker3_3.ValueChanged
        ' The date is turned into text by implicit conversion, so the display follows the current
        ' culture's date format.
        RadTextBox3_3.Text = RadDateTimePicker3_3.Value
        RadTextBox3_3.Refresh()

    End Sub

    Private Sub Auswahl1_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles Auswahl1.SelectedIndexChanged
        ' Copies the selected item's text into Angeh_Name and moves focus there for further
        ' editing.
        Angeh_Name.Text = sender.Text
        Angeh_Name.Refresh()
        Angeh_Name.Focus()

    End Sub
    ''' <summary>
    ''' Double-clicking a "Bezahlt" cell asks for a payment date and sets or clears the paid flag of
    ''' that invoice. The grid is then reloaded.
    ''' </summary>
    Private Sub RadGridView19_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView19.CellDoubleClick
        '==== Eingegebenen Wert übertragen
        Dim Sqlbefehl As String
        Dim sret As String
        Dim oleadapt1 As MySqlDataAdapter = New MySqlDataAdapter
        Dim odataset1 As DataSet = New DataSet
        Dim odatatable1 As DataTable = New DataTable
        Dim olecomm1 As MySqlCommandBuilder = New MySqlCommandBuilder

        Dim sBezahlt As String
        Dim Parameter As String
        Dim erg As DialogResult
        Dim iID As Decimal
        Dim ikdID As Integer
        Dim iStr As String
        Dim sFilter As String
        '----------------------------------------------------------------------------
        If e.Column IsNot Nothing AndAlso e.Column.Name = "Bezahlt" Then
            If TypeOf e.Row Is GridViewDataRowInfo Then
                '=== Prüfen auf gültigen Zellinhalt numerisch
                If Not Decimal.TryParse(Convert.ToString(e.Row.Cells("RENR").Value), iID) OrElse
                   iID <= 0 OrElse
                   iID > Long.MaxValue OrElse
                   iID <> Decimal.Truncate(iID) Then
                    Exit Sub
                End If

                '=== Prüfen auf gültigen Zellinhalt numerisch
                If Not Integer.TryParse(Convert.ToString(e.Row.Cells("KontaktID").Value), ikdID) OrElse
                   ikdID <= 0 Then
                    Exit Sub
                End If

                iStr = iID.ToString("0", CultureInfo.InvariantCulture)

                If e.Column.Name = "Bezahlt" Then
                    Parameter = ""
                    Dim Text As String = "Bitte das Zahlungsdatum (tt.mm.jjjj) oder 'Löschen' für das Zurücksetzen des Datums eingeben."
                    erg = InputBox.ShowDialog("Zahlungsdatum", Text, "", Parameter, True)
                    sBezahlt = Parameter
                    '=== Inhalt verwerfen wenn Cancel gedrückt wurde
                    If sBezahlt = "" Then Exit Sub
                    '=== Wert in DB übertragen wenn alles ok ist
                    If UCase(sBezahlt) = "LÖSCHEN" Then
                        Sqlbefehl = "UPDATE Rechnungen SET Bezahlt=0,Bezahlt_am=Null WHERE KontaktID=" & ikdID.ToString(CultureInfo.InvariantCulture) &
                                    " AND RENR=" & iStr
                        sret = oDBClasses.ExecSQLSQLMySql(Sqlbefehl)
                        If sret <> "" Then
                            Me.Cursor = Cursors.Default
                            Telerik.WinControls.RadMessageBox.Show(sret, "Information")
                            Exit Sub
                        End If
                    Else
                        ' Only the length is checked, so "tt.mm.jjjj" passes the check. The text
                        ' is then converted by Datum_english before it goes into the statement.
                        If Len(sBezahlt) <> 10 Then
                            Telerik.WinControls.RadMessageBox.Show("Datum fehlerhaftes Format", "Information")
                            Exit Sub
                        End If
                        Sqlbefehl = "UPDATE Rechnungen SET Bezahlt=1,Bezahlt_am='" & oDBClasses.Datum_english(sBezahlt) &
                                    "' WHERE KontaktID=" & ikdID.ToString(CultureInfo.InvariantCulture) &
                                    " AND RENR=" & iStr
                        sret = oDBClasses.ExecSQLSQLMySql(Sqlbefehl)
                        ' ExecSQLSQLMySql signals failure with a non-empty message, which is shown
                        ' before leaving without a reload.
                        If sret <> "" Then
                            Me.Cursor = Cursors.Default
                            Telerik.WinControls.RadMessageBox.Show(sret, "Information")
                            Exit Sub
                        End If
                    End If

                    '=== DGV Aktualisieren
                    Dim sKontaktID As String = ""
                    ' The reload uses the contact in RadTextBox22, not the row's KontaktID. It
                    ' reuses the form-level connection and RechnungslisteBindingSource after the
                    ' query passes through InvoiceListQuery.
                    If Not TryGetKontaktID(sKontaktID) Then Exit Sub
                    Sqlbefehl = "SELECT * FROM Rechnungsliste Where KontaktID=" & sKontaktID & " " & "ORDER BY RENR DESC "

                    Sqlbefehl = Report5OutputEnvironment.InvoiceListQuery(Sqlbefehl)
                    sFilter = ""
                    oDBClasses.Load_RadDatagridMySql(Sqlbefehl, RadGridView19, odatatable1, odataset1, oleConn1, oleadapt1, sFilter, olecomm1, RechnungslisteBindingSource)
                    RadGridView19.Refresh()
                Else
                End If
            End If
        End If

    End Sub

    Private Sub RadGridView2_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView2.CommandCellClick

        If e.Column.HeaderText = "Anzeige" Then
            ' The clicked value is kept in the form-level Docid, which the display calls below
            ' also receive.
            Docid = e.Value.ToString
            Dim elemente2 As String
            elemente2 = oDBClasses.feldreadMySQL("Archiv", "Docid", Trim(Docid), "Dateiname")
            ' The leading backslash ensures the split yields at least one element. The last
            ' element is then the bare file name, whether or not the stored name contains a path.
            elemente2 = "\" & elemente2

            Dim sDokument As String
            Dim sDateiname As Object = Split(elemente2, "\")

            ' Any name containing ".PDF" in any case opens in the embedded viewer. All other files
            ' go to ShowfilefromDb.
            If InStr(UCase(sDateiname(sDateiname.length - 1)), ".PDF") > 0 Then
                sDokument = ""
                oDBClasses.ShowPdfDb(Docid, sDateiname(sDateiname.length - 1), sDokument)
                RadPdfViewer1.LoadDocument(sDokument)
                ' A document that opens turned by 270 degrees is turned back to upright.
                If RadPdfViewer1.RotationAngle.ToString = "Degrees270" Then
                    RadPdfViewer1.Rotate(Telerik.WinControls.UI.RotationAngle.Degrees0)
                End If

            Else
                oDBClasses.ShowfilefromDb(Docid, sDateiname(sDateiname.length - 1))
            End If

        End If

    End Sub


End Class
