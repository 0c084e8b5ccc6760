Imports Devart.Data.MySql
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.Text

Public Class SerAuswahl
    Dim oDBClasses As New DBClasses
    Dim oleConn1 As MySqlConnection
    Private DFilter As String
    Private fil As String
    Private jk As Integer
    Private ianz As Integer


    Public SpenderauswahlabfrageTableAdapter1 As New Devart.Data.MySql.MySqlDataAdapter
    Public SpenderauswahlabfrageBindingSource1 As New BindingSource

    ''' <summary>
    ''' Prepares a value for a single-quoted MySQL string literal by doubling each backslash and
    ''' each single quote, so O'Brien becomes O''Brien and a\b becomes a\\b. Every Bereich value and
    ''' every saved filter name or text built into SQL here passes through it.
    ''' </summary>
    Private Function SqlText(ByVal wert As String) As String
        Return Replace(Replace(wert, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Builds the form hidden, with opacity 0 and a wait cursor, then loads the donation rows,
    ''' sorts them, counts the distinct contacts and shows the form at the end. The connection
    ''' opened here stays in oleConn1, and the address exports later reuse it.
    ''' </summary>
    Private Sub SerAuswahl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Width = 1430
        ' Form and grid heights come from the height2 and height3 application settings rather than
        ' being fixed like the widths, so a missing key breaks loading here.
        Me.Height = System.Configuration.ConfigurationManager.AppSettings.Item("height2")
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor


        Me.MdiParent = MainForm1
        MainForm1.SerW(2) = True
        RadGridView11a.Location = New System.Drawing.Point(0, 27)
        RadGridView11a.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        RadGridView11a.Width = 1429
        RadGridView11a.Height = System.Configuration.ConfigurationManager.AppSettings.Item("height3")
        RadGridView11a.AutoScroll = True
        Me.FormBorderStyle = FormBorderStyle.None
        RadGridView11a.AllowEditRow = False
        RadGridView11a.MasterTemplate.CaseSensitive = False
        Me.FormBorderStyle = FormBorderStyle.None
        Me.FormElement.TitleBar.Visibility = ElementVisibility.Collapsed
        Me.FormElement.TitleBar.BorderPrimitive.Visibility = ElementVisibility.Collapsed
        Me.FormElement.TitleBar.MaxSize = New Size(0, 0)
        oleConn1 = Nothing

        ' The stored connection string holds the placeholders XXX, YYY, ZZZ and PPP, which are
        ' replaced with the server, database, port and password values held on LoginForm1. The
        ' same expression is repeated in RadMenuItem4_Click, so a change to the placeholder scheme
        ' has to be made in both places.
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()
        ' Any Bereich other than ALLGEMEIN (compared case-insensitively) limits the rows to
        ' contacts whose Landesverband or Arbeitskreis in sonstigedaten matches that Bereich.
        ' ALLGEMEIN loads every row of spenderauswahl.
        If UCase(MainForm1.Bereich) <> "ALLGEMEIN" Then
            Me.SpenderauswahlabfrageTableAdapter1.SelectCommand = New MySqlCommand("SELECT * FROM spenderauswahl where KontaktNr IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "'))) ", oleConn1)
        Else
            Me.SpenderauswahlabfrageTableAdapter1.SelectCommand = New MySqlCommand("SELECT * FROM spenderauswahl", oleConn1)
        End If
        ' Fills the spenderauswahl table of PeldatecDataSet11, then points the binding source at
        ' it. The member and source are set only after the fill, so binding happens once against a
        ' populated table.
        Me.SpenderauswahlabfrageTableAdapter1.Fill(Me.PeldatecDataSet11, "spenderauswahl")
        Me.SpenderauswahlabfrageBindingSource1.DataMember = "spenderauswahl"
        Me.SpenderauswahlabfrageBindingSource1.DataSource = Me.PeldatecDataSet11

        Me.SpenderauswahlabfrageBindingSource1.Filter = Nothing
        ' The title shows a configured label followed by the grid's row count at this moment.
        ' Every handler that refilters the grid rebuilds this title so that the count stays
        ' current.
        RadGridView11a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") & ": Spenden(r) (" & RadGridView11a.RowCount.ToString & ")"
        RadGridView11a.ClearSelection()
        RadGridView11a.CurrentRow = Nothing

        RadGridView11a.MasterTemplate.CaseSensitive = False

        ' Sorting is reset to one descending sort on Tag_der_Zuwendung, which puts the most recent
        ' donations first.
        RadGridView11a.MasterTemplate.SortDescriptors.Clear()
        Dim sortDescriptor2 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        sortDescriptor2.PropertyName = "Tag_der_Zuwendung"
        sortDescriptor2.Direction = System.ComponentModel.ListSortDirection.Descending
        RadGridView11a.MasterTemplate.SortDescriptors.Add(sortDescriptor2)

        ' Ausanzahl runs before the first display so that the print menu item already shows the
        ' number of distinct contacts.
        Call Ausanzahl()
        RadGridView11a.TableElement.ScrollToRow(0)

        oDBClasses.TabmgrMySQL(RadGridView11a, "Spenderauswahl", MainForm1.User)

        RadGridView11a.Refresh()
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Paints header cells and group-content cells light gray. Data cells keep their default
    ''' colors.
    ''' </summary>
    Private Sub RadGridView11a_ViewCellFormatting1(ByVal sender As Object, ByVal e As CellFormattingEventArgs) Handles RadGridView11a.ViewCellFormatting
        If (TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement) Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub


    ''' <summary>
    ''' After each binding, every date-time column in the grid is set to day.month.year format, with
    ''' the time part hidden.
    ''' </summary>
    Private Sub RadGridView11_DataBindingComplete(sender As Object, e As Telerik.WinControls.UI.GridViewBindingCompleteEventArgs) Handles RadGridView11a.DataBindingComplete
        For j As Integer = 0 To RadGridView11a.Columns.Count - 1
            If RadGridView11a.Columns(j).GetType() = GetType(GridViewDateTimeColumn) Then DirectCast(RadGridView11a.Columns(j), GridViewDateTimeColumn).FormatString = "{0:dd.MM.yyyy}"
        Next j
    End Sub

    ''' <summary>
    ''' Exports the grid as it is displayed, with visual settings included, to an xlsx file in the
    ''' configured export directory. The directory is created first if it does not exist.
    ''' </summary>
    Private Sub RadMenuItem12_Click(sender As Object, e As EventArgs) Handles RadMenuItem12.Click
        Dim exportexcel1 As String
        Me.Cursor = Cursors.WaitCursor
        If Not IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        ' The file name is the configured label, with slashes and dots turned into underscores,
        ' followed by the current time in the local culture's format. In that time string, spaces
        ' become underscores, dots and colons are removed, and slashes become underscores, so a
        ' value such as dd.mm.yyyy hh:mm:ss becomes ddmmyyyy_hhmmss.
        exportexcel1 = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") & ".xlsx"
        Dim exporter As New Telerik.WinControls.Export.GridViewSpreadStreamExport(RadGridView11a)
        exporter.ExportVisualSettings = True
        exporter.RunExport(exportexcel1, New Telerik.WinControls.Export.SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " & exportexcel1 & " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Exports the grid to a UTF-8 CSV file without summary rows. The path is built without an
    ''' extension because the exporter adds csv through FileExtension, which is why the message
    ''' appends .csv itself.
    ''' </summary>
    Private Sub RadMenuItem14_Click(sender As Object, e As EventArgs) Handles RadMenuItem14.Click
        Dim CsvExporter As New Telerik.WinControls.UI.Export.ExportToCSV(RadGridView11a)
        Dim exportcsv As String
        Me.Cursor = Cursors.WaitCursor

        If Not IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        exportcsv = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_")
        CsvExporter.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        CsvExporter.FileExtension = "csv"
        CsvExporter.Encoding = New System.Text.UTF8Encoding()


        CsvExporter.RunExport(exportcsv)
        MessageBox.Show("Der Export nach " & exportcsv & ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Applies a filter on donations. The text typed in FilterBox is run as a WHERE clause against
    ''' Spenden, and the matching contact IDs become a KontaktNr IN list that filters the grid.
    ''' </summary>
    Private Sub RadMenuItem4_Click(sender As Object, e As EventArgs) Handles RadMenuItem4.Click
        Dim DfilterDataAdapter As Devart.Data.MySql.MySqlDataAdapter
        Dim DfilterDataSet As DataSet
        Dim DFIlterTable As DataTable
        Dim templateServiceresult As String
        Dim myresult22 As DialogResult
        Dim imainname1 As String
        templateServiceresult = ""
        imainname1 = "Bitte legen Sie die Filterbedingungen fest:"
        myresult22 = FilterBox.ShowDialog("Filter", imainname1, "", templateServiceresult, True)
        DFilter = templateServiceresult

        ' An empty filter text leaves the current filter and connection unchanged.
        If DFilter = "" Then Exit Sub
        If oleConn1 IsNot Nothing Then oleConn1.Close()
        oleConn1 = Nothing

        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()

        Dim sabfrage As String

        ' The user's condition is rewritten from ID IN to KontaktID IN so that it applies to
        ' Spenden's contact column. The same SELECT is combined with itself by UNION, and because
        ' UNION drops duplicate rows, each KontaktID comes back once.
        sabfrage = "Select KontaktID from Spenden WHERE " & Replace(DFilter, "ID IN", "KontaktID IN") & " Union " & "Select KontaktID from Spenden WHERE " & Replace(DFilter, "ID IN", "KontaktID IN")
        DfilterDataAdapter = New Devart.Data.MySql.MySqlDataAdapter(sabfrage, oleConn1.ConnectionString)
        DfilterDataSet = New DataSet()
        DfilterDataAdapter.Fill(DfilterDataSet)
        DFIlterTable = New DataTable

        DFIlterTable = DfilterDataSet.Tables(0)

        ' When no contacts match, DFilter is cleared and the grid keeps its previous filter and
        ' title.
        If DFIlterTable.Rows.Count = 0 Then
            RadMessageBox.Show("Abfrage ergibt 0 Datensätze. Korrigieren Sie die Auswahl!", "Information")

            DFilter = ""

            Exit Sub

        End If

        ' Builds the in-memory filter from the IDs. For the IDs 7 and 9 the loop produces "(
        ' KontaktNr in (7,9,", Left removes the last comma, and ")" is added to give "( KontaktNr
        ' in (7,9)". The text of MainForm1.DFilter1 follows directly after that.
        fil = "( KontaktNr in ("
        For jk = 0 To DFIlterTable.Rows.Count - 1
            fil = fil & Trim(DFIlterTable.Rows(jk)("KontaktID").ToString) & ","
        Next

        fil = Strings.Left(fil, Len(fil) - 1) & ")" & MainForm1.DFilter1

        oleConn1.Close()
        ' The result is stored in fil, and other handlers read it. While fil is set, saving a
        ' filter is refused, and grid filter expressions are joined to fil with "and".
        Me.SpenderauswahlBindingSource.Filter = fil
        RadGridView11a.MasterTemplate.CaseSensitive = False
        RadGridView11a.DataSource = SpenderauswahlBindingSource
        RadGridView11a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") & ": Spenden(r) (" & RadGridView11a.RowCount.ToString & ")"
        RadGridView11a.Refresh()
        Call Ausanzahl()
    End Sub

    ''' <summary>
    ''' Prints serial letters for the contacts currently shown. Any grid filter is first combined
    ''' with fil, and then the distinct KontaktNr values are collected and handed to SerWordForm1
    ''' through MainForm1.fil1.
    ''' </summary>
    Private Sub RadMenuItem6_Click(sender As Object, e As EventArgs) Handles RadMenuItem6.Click
        Dim fil1 As String
        ' Applies the grid filter only when one exists. Otherwise the binding source and ianz keep
        ' the values from the last count.
        If RadGridView11a.FilterDescriptors.Expression <> "" Then
            If Not IsNothing(fil) Then
                Me.SpenderauswahlBindingSource.Filter = fil & " and " & RadGridView11a.FilterDescriptors.Expression
            Else
                SpenderauswahlBindingSource.Filter = RadGridView11a.FilterDescriptors.Expression
            End If
            RadGridView11a.MasterTemplate.CaseSensitive = False
            RadGridView11a.DataSource = SpenderauswahlBindingSource
            RadGridView11a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") & ": Spenden(r) (" & RadGridView11a.RowCount.ToString & ")"
            RadGridView11a.Refresh()
            Call Ausanzahl()
        End If

        Dim si As Integer
        ' Above 100 letters, the user must answer J in JNInputBox. Any other answer, including an
        ' empty one, cancels before anything is printed.
        If ianz > 100 Then
            Dim templateServiceresult As String
            Dim myresult22 As DialogResult
            Dim imainname2 As String
            templateServiceresult = ""
            imainname2 = "Achtung! " & CType(ianz, String) & " Briefe werden erzeugt. Wollen Sie fortfahren?"
            myresult22 = JNInputBox.ShowDialog("Mit dem Druck fortfahren", imainname2, "", templateServiceresult, True)
            Select Case UCase(templateServiceresult)
                Case "J"
                Case Else
                    Return

            End Select
        End If
        si = 0
        fil1 = ""


        ' Collects the distinct contact numbers as " n," entries. The si check skips a row that
        ' repeats the previous contact, and the InStr check skips contacts already collected
        ' anywhere earlier. The leading space keeps " 5," from matching inside " 15,". For
        ' example, the rows 5, 5, 12, 5 give " 5, 12,".
        For ii As Integer = 0 To RadGridView11a.RowCount - 1
            If CType(RadGridView11a.Rows(ii).Cells("KontaktNr").Value, Integer) <> si Then
                If InStr(fil1, " " & RadGridView11a.Rows(ii).Cells("KontaktNr").Value.ToString & ",") = 0 Then
                    fil1 = fil1 & " " & RadGridView11a.Rows(ii).Cells("KontaktNr").Value.ToString & ","
                    si = CType(RadGridView11a.Rows(ii).Cells("KontaktNr").Value, Integer)
                End If
            End If
        Next
        ' Appending ")" and then removing ",)" strips the final comma and the bracket together, so
        ' " 5, 12," becomes " 5, 12", a list ready to place inside IN (...).
        fil1 = fil1 & ")"
        fil1 = Replace(fil1, ",)", "")
        ' With no rows the text stays ")" because there is no ",)" to remove. It is replaced by
        ' NULL, so that IN (NULL) matches no contact.
        If fil1 = ")" Then fil1 = "NULL"
        MainForm1.fil1 = fil1

        Me.Cursor = Cursors.WaitCursor

        SerWordForm1.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Saves the current grid filter expression in Benutzerfilter under "label - name" with status
    ''' aktiv. This is refused while a Spenden-based filter in fil is active, and also when the grid
    ''' has no filter.
    ''' </summary>
    Private Sub RadMenuItem8_Click(sender As Object, e As EventArgs) Handles RadMenuItem8.Click
        If Not IsNothing(fil) Then
            RadMessageBox.Show("Das Spendenfilterformular kann nicht mit oder ohne Einzelfilter gespeichert werden!", "Information")
            Exit Sub
        End If
        Dim aktfilter As String
        Dim Filtername As String
        Dim rtxt As String
        aktfilter = RadGridView11a.FilterDescriptors.Expression
        Filtername = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt")
        If aktfilter = "" Then
            RadMessageBox.Show("Keine Filterangaben vorhanden. Erstellen Sie einen neuen Filter!", "Information")
            Exit Sub
        End If
        Dim sabfrage1 As String
        Dim freigabe1 As String
        Dim templateServiceresult As String
        freigabe1 = ""
        templateServiceresult = ""
        ' Asks for a name until one is entered that does not exist yet. An empty name, a
        ' successful insert or a database error message ends the loop. A duplicate name shows a
        ' notice and asks again.
        Do
            Dim myresult22 As DialogResult
            Dim imainname2 As String
            imainname2 = "Bitte einen Filternamen eingeben (z. B. Weihnachten 2022 o.ä.):"
            myresult22 = InputBox.ShowDialog("Filtername", imainname2, "", templateServiceresult, True)
            freigabe1 = templateServiceresult
            If freigabe1 = "" Then
                RadMessageBox.Show("Filtername nicht eingegeben!", "Information")
                Exit Do
            End If
            ' The duplicate check looks up the id for the full "label - name". An empty result is
            ' treated as meaning no such entry exists.
            imainname2 = oDBClasses.feldreadMySQL("Benutzerfilter", "Filtername", "'" & SqlText(Filtername & " - " & freigabe1) & "'", "id")
            If imainname2 = "" Then
                sabfrage1 = "INSERT Benutzerfilter (Filtername,Filter,Status) " & "VALUES('" &
                SqlText(Filtername & " - " & freigabe1) & "','" &
                SqlText(aktfilter) & "','" &
                "aktiv" & "')"
                ' ExecSQLSQLMySql returns text that is treated as an error message when it is not
                ' empty. In that case the message is shown and nothing is reported as saved.
                rtxt = oDBClasses.ExecSQLSQLMySql(sabfrage1)
                If rtxt <> "" Then
                    RadMessageBox.Show(rtxt, "Information")
                    Exit Do
                End If
                RadMessageBox.Show("Ihre Filterangaben wurden unter '" & Filtername & " - " & freigabe1 & "' gespeichert. Der Filter kann in der Verwaltung bearbeitet werden.", "Information")
                Exit Do
            Else
                RadMessageBox.Show("Der Filtername '" & Filtername & " - " & freigabe1 & "' existiert bereits. Bitte einen neuen Namen vergeben.", "Information")
            End If


        Loop
    End Sub

    ''' <summary>
    ''' Loads a saved filter. InputBoxFilter returns the chosen entry, its value is used as the
    ''' Benutzerfilter id, and the Filter text stored under that id becomes the binding source
    ''' filter.
    ''' </summary>
    Private Sub RadMenuItem10_Click(sender As Object, e As EventArgs) Handles RadMenuItem10.Click
        Dim Filtername As String
        Dim templateServiceresult As String
        Dim myresult22 As DialogResult
        Dim imainname1 As String
        Filtername = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt")
        templateServiceresult = ""
        imainname1 = "Bitte wählen Sie einen Filternamen aus:"
        myresult22 = InputBoxFilter.ShowDialog("Filtername auswählen", imainname1, Filtername, templateServiceresult, True)
        imainname1 = templateServiceresult

        If imainname1 = "" Then
            RadMessageBox.Show("Kein Filtername ausgewählt", "Information")
            Exit Sub
        End If
        RadGridView11a.SuspendLayout()
        ' The saved text replaces the whole binding-source filter, so any fil condition from
        ' RadMenuItem4 is no longer applied to the view.
        Me.SpenderauswahlBindingSource.Filter = oDBClasses.feldreadMySQL("Benutzerfilter", "id", imainname1, "Filter")
        RadGridView11a.MasterTemplate.CaseSensitive = False
        RadGridView11a.DataSource = SpenderauswahlBindingSource
        RadGridView11a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") & ": Spenden(r) (" & RadGridView11a.RowCount.ToString & ")"
        RadGridView11a.Refresh()

        Dim si As Integer
        Dim fil1 As String
        si = 0
        fil1 = ""
        ianz = 0
        ' Counts the distinct contacts in ianz with the same loop used for printing, so the print
        ' menu item shows the number of letters for the loaded filter.
        For ii As Integer = 0 To RadGridView11a.RowCount - 1
            If CType(RadGridView11a.Rows(ii).Cells("KontaktNr").Value, Integer) <> si Then
                If InStr(fil1, " " & RadGridView11a.Rows(ii).Cells("KontaktNr").Value.ToString & ",") = 0 Then
                    ianz = ianz + 1
                    fil1 = fil1 & " " & RadGridView11a.Rows(ii).Cells("KontaktNr").Value.ToString & ","
                    si = CType(RadGridView11a.Rows(ii).Cells("KontaktNr").Value, Integer)
                End If
            End If
        Next
        fil1 = fil1 & ")"
        fil1 = Replace(fil1, ",)", "")
        RadMenuItem6.Text = Trim(CType(ianz, String)) & " Serienbrief(e) drucken"
        RadGridView11a.ResumeLayout()
        ' Saving is disabled once a stored filter is loaded, so the loaded filter cannot be saved
        ' again under a new name from here.
        RadMenuItem8.Enabled = False
    End Sub


    ''' <summary>
    ''' Exports the addresses of the distinct contacts in the grid to xlsx. The IDs are gathered
    ''' from RadGridView11a, the Kontaktliste rows are loaded into RadGridView1 over the open
    ''' oleConn1, and RadGridView1 is exported.
    ''' </summary>
    Private Sub RadMenuItem13_Click(sender As Object, e As EventArgs) Handles RadMenuItem13.Click
        Dim si As Integer
        Dim fil1 As String
        Dim sabfrage As String
        Dim exportexcel As String
        Dim adad As New Devart.Data.MySql.MySqlDataAdapter
        Dim bindungsquelle As New BindingSource
        Dim datensatz As New DataSet
        Dim tabelle As New DataTable
        Dim tabellenzuordnung As String
        Dim cmb As New Devart.Data.MySql.MySqlCommandBuilder
        Me.Cursor = Cursors.WaitCursor

        If Not IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        exportexcel = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & "Adressenexport_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") & ".xlsx"

        si = 0
        fil1 = ""
        ianz = 0
        For ii As Integer = 0 To RadGridView11a.RowCount - 1
            If CType(RadGridView11a.Rows(ii).Cells("KontaktNr").Value, Integer) <> si Then
                If InStr(fil1, " " & RadGridView11a.Rows(ii).Cells("KontaktNr").Value.ToString & ",") = 0 Then
                    ianz = ianz + 1
                    fil1 = fil1 & " " & RadGridView11a.Rows(ii).Cells("KontaktNr").Value.ToString & ","
                    si = CType(RadGridView11a.Rows(ii).Cells("KontaktNr").Value, Integer)
                End If
            End If
        Next
        fil1 = fil1 & ")"
        fil1 = Replace(fil1, ",)", "")
        ' An empty list becomes NULL, which makes the query return no rows instead of failing on
        ' IN ().
        If fil1 = ")" Then fil1 = "NULL"

        sabfrage = "SELECT Anr_Titel as Anrede,Vorname,Name,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste WHERE ID IN (" & fil1 & ") "
        ' Only when Bereich is not ALLGEMEIN and Lizname is TORSATEC, both conditions, are the
        ' addresses also limited to contacts whose Landesverband or Arbeitskreis matches Bereich.
        If UCase(MainForm1.Bereich) <> "ALLGEMEIN" And MainForm1.Lizname = "TORSATEC" Then sabfrage = "SELECT Anr_Titel as Anrede,Vorname,Name,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste WHERE ID IN (" & fil1 & ") And id IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "')))"
        tabellenzuordnung = ""
        ' Load_RadDatagridMySql receives the query, the target grid and freshly created adapter,
        ' table, data set, command builder and binding source, and the export reads from
        ' RadGridView1 after this call.
        oDBClasses.Load_RadDatagridMySql(sabfrage, RadGridView1, tabelle, datensatz, oleConn1, adad, tabellenzuordnung, cmb, bindungsquelle)

        Dim rr44 As New Telerik.WinControls.Export.GridViewSpreadStreamExport(RadGridView1)

        rr44.ExportVisualSettings = True
        rr44.RunExport(exportexcel, New Telerik.WinControls.Export.SpreadStreamExportRenderer())
        MessageBox.Show("Der Adressenexport nach " & exportexcel & " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Works like the xlsx address export but writes a UTF-8 CSV without summaries. Its query also
    ''' selects the ID column.
    ''' </summary>
    Private Sub RadMenuItem15_Click(sender As Object, e As EventArgs) Handles RadMenuItem15.Click
        Dim exportcsv As String
        Dim si As Integer
        Dim fil1 As String
        Dim sabfrage As String
        Dim tabellenzuordnung As String

        Dim cav As Telerik.WinControls.UI.Export.ExportToCSV
        Dim adad As New Devart.Data.MySql.MySqlDataAdapter
        Dim bindungsquelle As New BindingSource
        Dim datensatz As New DataSet
        Dim tabelle As New DataTable
        Dim cmb As New Devart.Data.MySql.MySqlCommandBuilder

        Me.Cursor = Cursors.WaitCursor
        If Not IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        exportcsv = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & "Adressenexport_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_")

        si = 0
        fil1 = ""
        ianz = 0
        For ii As Integer = 0 To RadGridView11a.RowCount - 1
            If CType(RadGridView11a.Rows(ii).Cells("KontaktNr").Value, Integer) <> si Then
                If InStr(fil1, " " & RadGridView11a.Rows(ii).Cells("KontaktNr").Value.ToString & ",") = 0 Then
                    ianz = ianz + 1
                    fil1 = fil1 & " " & RadGridView11a.Rows(ii).Cells("KontaktNr").Value.ToString & ","
                    si = CType(RadGridView11a.Rows(ii).Cells("KontaktNr").Value, Integer)
                End If
            End If
        Next
        fil1 = fil1 & ")"
        fil1 = Replace(fil1, ",)", "")
        If fil1 = ")" Then fil1 = "NULL"

        sabfrage = "SELECT ID,Anr_Titel as Anrede,Vorname,Name,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste WHERE ID IN (" & fil1 & ")"
        If UCase(MainForm1.Bereich) <> "ALLGEMEIN" And MainForm1.Lizname = "TORSATEC" Then sabfrage = "SELECT ID,Anr_Titel as Anrede,Vorname,Name,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste WHERE ID IN (" & fil1 & ") And id IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "')))"
        tabellenzuordnung = ""

        oDBClasses.Load_RadDatagridMySql(sabfrage, RadGridView1, tabelle, datensatz, oleConn1, adad, tabellenzuordnung, cmb, bindungsquelle)

        ' The exporter is created only after RadGridView1 has been reloaded, so it reads the new
        ' address rows.
        cav = New Telerik.WinControls.UI.Export.ExportToCSV(RadGridView1)
        cav.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        cav.FileExtension = "csv"
        cav.Encoding = New System.Text.UTF8Encoding()

        cav.RunExport(exportcsv)
        MessageBox.Show("Der Adressenexport nach " & exportcsv & ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Keeps the print menu item in step with the grid. It joins any grid filter expression to fil,
    ''' rebinds the grid, refreshes the title count, then counts the distinct KontaktNr values into
    ''' ianz, which RadMenuItem6_Click later checks against 100.
    ''' </summary>
    Private Sub Ausanzahl()
        Dim fil1 As String
        If RadGridView11a.FilterDescriptors.Expression <> "" Then
            If Not IsNothing(fil) Then
                Me.SpenderauswahlBindingSource.Filter = fil & " and " & RadGridView11a.FilterDescriptors.Expression
            Else
                SpenderauswahlBindingSource.Filter = RadGridView11a.FilterDescriptors.Expression
            End If
            RadGridView11a.MasterTemplate.CaseSensitive = False
            RadGridView11a.DataSource = SpenderauswahlBindingSource
            RadGridView11a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") & ": Spenden(r) (" & RadGridView11a.RowCount.ToString & ")"
            RadGridView11a.Refresh()
        End If

        Dim si As Integer
        si = 0
        fil1 = ""
        ' ianz is reset before counting, so the value never carries over from an earlier run. An
        ' empty grid gives 0 letters.
        ianz = 0
        For ii As Integer = 0 To RadGridView11a.RowCount - 1
            If CType(RadGridView11a.Rows(ii).Cells("KontaktNr").Value, Integer) <> si Then
                If InStr(fil1, " " & RadGridView11a.Rows(ii).Cells("KontaktNr").Value.ToString & ",") = 0 Then
                    ianz = ianz + 1
                    fil1 = fil1 & " " & RadGridView11a.Rows(ii).Cells("KontaktNr").Value.ToString & ","
                    si = CType(RadGridView11a.Rows(ii).Cells("KontaktNr").Value, Integer)
                End If
            End If
        Next
        fil1 = fil1 & ")"
        fil1 = Replace(fil1, ",)", "")
        RadMenuItem6.Text = Trim(CType(ianz, String)) & " Serienbrief(e) drucken"

    End Sub

    ''' <summary>
    ''' Each change to the grid's filter recounts the contacts and rebinds the filtered binding
    ''' source.
    ''' </summary>
    Private Sub RadGridView11a_FilterChanged(sender As Object, e As GridViewCollectionChangedEventArgs) Handles RadGridView11a.FilterChanged
        Call Ausanzahl()
    End Sub

End Class
