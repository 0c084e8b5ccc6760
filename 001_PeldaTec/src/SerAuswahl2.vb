Imports System.ComponentModel
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI.Export
Imports System.IO
Imports System.Configuration
Imports Devart.Data.MySql

''' <summary>
''' Shows all donation records from the Allespenderauswahl view in a grid and lets the user narrow
''' them down, export them, save or load named filters, and start a serial-letter run for the
''' contacts shown. The load handler fills the grid through the shared BindingSource, and every
''' later filter step sets that BindingSource's Filter instead of querying again. The form-level fil
''' holds the contact list from the donation filter dialog, and Ausanzahl merges it with the grid's
''' own filter expression. Ausanzahl also recounts the distinct contacts into ianz, which the print
''' handler uses to ask for confirmation on large runs.
''' </summary>
Public Class SerAuswahl2
    Dim strSQL10a As String
    Dim DS_Counttext10a As String
    ''' <summary>
    ''' These four objects and the connection field are filled by Load_RadDatagridMySql during Load
    ''' and are kept for the life of the form.
    ''' </summary>
    Dim dtCmd10a As New MySqlDataAdapter
    Dim dtSet10a As New DataSet
    Dim dataTable10a As New DataTable
    Dim cbldr10a As New MySqlCommandBuilder
    Dim oDBClasses As New DBClasses
    Dim oleConn1 As MySqlConnection
    ''' <summary>
    ''' DFilter keeps the raw text from the filter dialog. fil keeps the contact clause built from
    ''' it and stays Nothing until that dialog returns rows, which is how the other handlers tell
    ''' whether a donation filter is active.
    ''' </summary>
    Dim DFilter, fil As String
    ''' <summary>
    ''' ianz holds the number of distinct KontaktNr values counted by the last Ausanzahl run.
    ''' </summary>
    Dim jk, ianz As Integer
    Public AllespenderauswahlTableAdapter1 As New MySqlDataAdapter
    ''' <summary>
    ''' Every filter in this form is applied to this BindingSource, so the grid narrows without a
    ''' new database query.
    ''' </summary>
    Public AllespenderauswahlBindingSource1 As New BindingSource
    Private Sub SerAuswahl2_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Location = New Point(0, 0)
        Me.Width = 1430
        Me.Height = ConfigurationManager.AppSettings("height2")
        ' The form stays fully transparent while the grid loads and is sorted, and is shown only
        ' at the end of this handler.
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1

        MainForm1.SerW(3) = True

        RadGridView10a.Location = New Point(0, 27)
        RadGridView10a.Margin = New Padding(0, 0, 0, 0)
        RadGridView10a.Width = 1429
        RadGridView10a.Height = ConfigurationManager.AppSettings("height3")
        RadGridView10a.AutoScroll = True
        Me.FormBorderStyle = FormBorderStyle.None

        RadGridView10a.AllowEditRow = False
        RadGridView10a.MasterTemplate.CaseSensitive = False

        Me.FormBorderStyle = FormBorderStyle.None
        Me.FormElement.TitleBar.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.BorderPrimitive.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.MaxSize = New Size(0, 0)

        strSQL10a = "Select id,KontaktNr,Firma,Anr_Titel,Name,Adresse,PLZ,Ort,Land,Betrag,Tag_der_Zuwendung,Bemerkungen,Bezeichnung,Spendenart,Zweck,Notiz,Email,Tel_gesch,Tel_priv,Mobil,Fax,Anredetext,CuraPatNr,Angeh_Name,Kampagne,Einrichtung,Kategorie1,Kategorie2 FROM Allespenderauswahl"
        ' When Bereich is not ALLGEMEIN and the license name matches this value, only contacts are
        ' shown whose sonstigedaten Landesverband or Arbeitskreis equals Bereich, compared without
        ' regard to case. Single quotes in Bereich are doubled so the value stays inside its SQL
        ' literal.
        If UCase(MainForm1.Bereich) <> "ALLGEMEIN" And MainForm1.Lizname = "TORSATEC" Then strSQL10a = "Select id,KontaktNr,Firma,Anr_Titel,Name,Adresse,PLZ,Ort,Land,Betrag,Tag_der_Zuwendung,Bemerkungen,Bezeichnung,Spendenart,Zweck,Notiz,Email,Tel_gesch,Tel_priv,Mobil,Fax,Anredetext,CuraPatNr,Angeh_Name,Kampagne,Einrichtung,Kategorie1,Kategorie2 FROM Allespenderauswahl where KontaktNr IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & Replace(Trim(UCase(MainForm1.Bereich)), "'", "''") & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & Replace(Trim(UCase(MainForm1.Bereich)), "'", "''") & "'))) "
        oDBClasses.Load_RadDatagridMySql(strSQL10a, RadGridView10a, dataTable10a, dtSet10a, oleConn1, dtCmd10a, DS_Counttext10a, cbldr10a, AllespenderauswahlBindingSource1)

        ' The title is the Alias_Inhalt text of the Konfiguration row named
        ' Textverarbeitungslink6, followed by the current row count. The handlers below rebuild it
        ' the same way after each change.
        RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") & "-Alle: Spenden(r) (" & RadGridView10a.RowCount.ToString & ")"
        RadGridView10a.ClearSelection()
        RadGridView10a.CurrentRow = Nothing
        RadGridView10a.MasterTemplate.CaseSensitive = False
        ' Any sort left from the binding is cleared, so newest donations by Tag_der_Zuwendung
        ' always come first.
        RadGridView10a.MasterTemplate.SortDescriptors.Clear()
        Dim sd As New SortDescriptor
        sd.PropertyName = "Tag_der_Zuwendung"
        sd.Direction = ListSortDirection.Descending
        RadGridView10a.MasterTemplate.SortDescriptors.Add(sd)
        ' Sets the menu caption to the initial count of distinct contacts before the form is
        ' shown.
        Ausanzahl()

        RadGridView10a.TableElement.ScrollToRow(0)
        oDBClasses.TabmgrMySQL(RadGridView10a, "Allespenderauswahl", MainForm1.User)

        RadGridView10a.Refresh()
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1

    End Sub

    Private Sub RadGridView10a_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView10a.ViewCellFormatting
        ' Header cells and group rows get a light gray background. All other cells keep the theme
        ' colours.
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub
    Private Sub RadGridView10a_DataBindingComplete(sender As Object, e As GridViewBindingCompleteEventArgs) Handles RadGridView10a.DataBindingComplete
        ' Runs after every rebind, so date columns keep the dd.MM.yyyy format even after
        ' DataSource is reassigned by the filter handlers.
        For i As Integer = 0 To RadGridView10a.Columns.Count - 1
            If RadGridView10a.Columns(i).GetType = GetType(GridViewDateTimeColumn) Then CType(RadGridView10a.Columns(i), GridViewDateTimeColumn).FormatString = "{0:dd.MM.yyyy}"
        Next
    End Sub

    Private Sub RadMenuItem12_Click(sender As Object, e As EventArgs) Handles RadMenuItem12.Click
        Me.Cursor = Cursors.WaitCursor
        ' The export folder is read from the docpath of the Konfiguration row Exportpfad and is
        ' created if missing. The file name is added to it with no separator, so the configured
        ' path must end in one.
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))

        RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") & "-Alle: Spenden(r) (" & RadGridView10a.RowCount.ToString & ")"
        ' The module alias has slashes and dots turned into underscores. In the timestamp from
        ' Now, spaces and slashes become underscores and dots and colons are removed, so a form
        ' like dd.MM.yyyy HH:mm:ss becomes ddMMyyyy_HHmmss.
        Dim strXLSXFilename As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_Alle_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") & ".xlsx"
        Dim spreadExporter As ISpreadStreamExportRenderer = New SpreadStreamExportRenderer()
        Dim gridSpreadExport As New GridViewSpreadStreamExport(RadGridView10a)
        ' Grid styling, such as the gray headers set in ViewCellFormatting, is carried into the
        ' spreadsheet.
        gridSpreadExport.ExportVisualSettings = True
        gridSpreadExport.RunExport(strXLSXFilename, spreadExporter)
        MessageBox.Show("Der Export nach " & strXLSXFilename & " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem14_Click(sender As Object, e As EventArgs) Handles RadMenuItem14.Click
        Dim exporter As ExportToCSV = New ExportToCSV(RadGridView10a)
        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        ' Built without an extension, because the exporter adds FileExtension. The message below
        ' appends .csv to show the real name.
        Dim strCSVFilename As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_Alle_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_")

        ' Summary rows are left out, so the CSV holds data rows only.
        exporter.SummariesExportOption = SummariesOption.DoNotExport

        exporter.FileExtension = "csv"
        exporter.Encoding = New System.Text.UTF8Encoding()
        exporter.RunExport(strCSVFilename)
        MessageBox.Show("Der Export nach " & strCSVFilename & ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem5_Click(sender As Object, e As EventArgs) Handles RadMenuItem5.Click
        Dim Filter, meldung As String
        Filter = ""
        meldung = "Bitte legen Sie die Filterbedingungen fest:"
        Dim answer As DialogResult = FilterBox.ShowDialog("Filter", meldung, "", Filter, True)
        ' The dialog text is kept even when empty, so cancelling also clears DFilter.
        DFilter = Filter
        If Filter = "" Then
            Exit Sub
        End If
        oleConn1 = Nothing
        oleConn1 = New MySqlConnection(My.Settings.PELDATECConnectionString1.Replace("XXX", LoginForm1.Servername).Replace("YYY", LoginForm1.DBPeldaTecName).Replace("ZZZ", LoginForm1.Port).Replace("PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()

        ' The filter is written against contact IDs, so "ID IN" is rewritten to "KontaktID IN" for
        ' the Spenden table. UNION returns each KontaktID once.
        Dim strSQL As String = "Select KontaktID from Spenden WHERE " & Replace(DFilter, "ID IN", "KontaktID IN") & " Union Select KontaktID from Spenden WHERE " & Replace(DFilter, "ID IN", "KontaktID IN")
        ' The adapter is given only the connection string and so opens its own connection for
        ' Fill. oleConn1 is closed in Finally either way.
        Dim oleAdp0 As New MySqlDataAdapter(strSQL, oleConn1.ConnectionString)
        Dim DsSet0 As New DataSet
        Try
            oleAdp0.Fill(DsSet0)
        Finally
            oleConn1.Close()
        End Try
        Dim DataTable0 As New DataTable
        DataTable0 = DsSet0.Tables(0)
        ' An empty result leaves fil and the current grid filter unchanged. Only DFilter is reset.
        If DataTable0.Rows.Count = 0 Then
            RadMessageBox.Show("Abfrage ergibt 0 Datensätze. Korrigieren Sie die Auswahl!", "Information")
            DFilter = ""
            Exit Sub
        End If
        fil = "( KontaktNr in ("

        For jk = 0 To DataTable0.Rows.Count - 1
            fil = fil & Trim(DataTable0.Rows(jk)("KontaktID").ToString) & ","
        Next


        ' For IDs 12 and 34 the loop gives "( KontaktNr in (12,34,". The trailing comma is
        ' trimmed, a bracket is added, and MainForm1.DFilter1 is appended directly after it.
        fil = fil.TrimEnd(","c) & ")" & MainForm1.DFilter1
        oleConn1.Close()

        AllespenderauswahlBindingSource1.Filter = fil
        RadGridView10a.MasterTemplate.CaseSensitive = False
        RadGridView10a.DataSource = AllespenderauswahlBindingSource1
        RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") & "-Alle: Spenden(r) (" & RadGridView10a.RowCount.ToString & ")"
        RadGridView10a.Refresh()
        ' Ausanzahl adds any grid filter expression to fil and recounts the contacts.
        Ausanzahl()


    End Sub

    Private Sub RadMenuItem6_Click(sender As Object, e As EventArgs) Handles RadMenuItem6.Click
        ' This repeats the first half of Ausanzahl, so the letters are based on the donation
        ' filter and the grid's own filter combined.
        If RadGridView10a.FilterDescriptors.Expression <> "" Then
            If Not IsNothing(fil) Then
                AllespenderauswahlBindingSource1.Filter = fil & " and " & RadGridView10a.FilterDescriptors.Expression
            Else
                AllespenderauswahlBindingSource1.Filter = RadGridView10a.FilterDescriptors.Expression
            End If

            RadGridView10a.MasterTemplate.CaseSensitive = False
            RadGridView10a.DataSource = AllespenderauswahlBindingSource1
            RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") & "-Alle: Spenden(r) (" & RadGridView10a.RowCount.ToString & ")"
            RadGridView10a.Refresh()
            Ausanzahl()
        End If

        ' ianz comes from the last Ausanzahl run. Above 100 contacts the run goes on only if the
        ' user answers J, in any case.
        If ianz > 100 Then
            Dim ANTWORT2 As DialogResult
            Dim MELDUNG2 As String
            Dim titel2, JN As String
            JN = ""
            MELDUNG2 = "Achtung! " & ianz & " Briefe werden erzeugt. Wollen Sie fortfahren?"
            ANTWORT2 = JNInputBox.ShowDialog("Mit dem Druck fortfahren", MELDUNG2, "", JN, True)
            titel2 = JN
            If Not UCase(titel2) = "J" Then Exit Sub
        End If

        Dim KontaktNr2 As Integer = 0
        Dim fil2 As String
        fil2 = ""
        For i = 0 To RadGridView10a.RowCount - 1
            ' The first check skips a row whose contact is the same as the row just added. The
            ' InStr check catches repeats that are not next to each other. The search text has a
            ' leading space and a trailing comma, so " 5," is never found inside " 15,".
            If Not CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value) = KontaktNr2 Then
                If InStr(fil2, " " + RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString + ",") = 0 Then
                    fil2 = fil2 & " " + RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString + ","
                    KontaktNr2 = CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value)
                End If
            End If
        Next
        ' For contacts 5, 7, 5 the list is " 5, 7,". Appending ")" and then removing ",)" leaves "
        ' 5, 7", ready to be wrapped in IN (...) by the reader.
        fil2 = fil2 & ")"
        fil2 = Replace(fil2, ",)", "")
        ' With no rows the list is just ")". It becomes NULL instead, so a clause like IN (NULL)
        ' matches nothing.
        If fil2 = ")" Then fil2 = "NULL"
        MainForm1.fil1 = fil2

        Me.Cursor = Cursors.WaitCursor
        ' The contact list is handed over only through MainForm1.fil1, so it must be set before
        ' the letter form opens.
        SerWordForm1.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem8_Click(sender As Object, e As EventArgs) Handles RadMenuItem8.Click
        ' A grid filter added on top of the contact list from the filter dialog is refused. Only a
        ' pure grid filter expression can be saved.
        If Not IsNothing(fil) Then
            RadMessageBox.Show("Das Spendenfilterformular kann nicht mit oder ohne Einzelfilter gespeichert werden!", "Information")
            Exit Sub
        End If
        Dim Filter As String
        Filter = RadGridView10a.FilterDescriptors.Expression
        Dim anz As String
        Dim strModul As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt")

        If Filter = "" Then
            RadMessageBox.Show("Keine Filterangaben vorhanden. Erstellen Sie einen neuen Filter!", "Information")
            Exit Sub
        End If
        Dim meldung1 As String
        Dim Filtername As String = ""
        ' The prompt repeats after a duplicate name, and ends on an empty name, after an insert,
        ' or after an insert error.
        Do
            meldung1 = "Bitte einen Filternamen eingeben (z. B. Weihnachten 2022 o.ä.):"
            Dim answer As DialogResult = InputBox.ShowDialog("Filtername", meldung1, "", Filtername, True)
            If Filtername = "" Then
                RadMessageBox.Show("Filtername nicht eingegeben!", "Information")
                Exit Do
            End If
            ' Saved names are stored with the module alias and " - " in front, so the same short
            ' name can exist once per module. An empty lookup result means the name is new.
            Dim anzahl As String = oDBClasses.feldreadMySQL("Benutzerfilter", "Filtername", "'" & Replace(strModul & " - " & Filtername, "'", "''") & "'", "id")
            If anzahl = "" Then
                Dim strSQL As String = "INSERT Benutzerfilter (Filtername,Filter,Status) VALUES('" & Replace(strModul & " - " & Filtername, "'", "''") & "','" & Replace(Filter, "'", "''") & "','aktiv')"
                ' ExecSQLSQLMySql returns an empty string on success. Any other text is shown to
                ' the user as the error.
                anz = oDBClasses.ExecSQLSQLMySql(strSQL)
                If anz <> "" Then
                    RadMessageBox.Show(anz, "Information")
                Else
                    RadMessageBox.Show("Ihre Filterangaben wurden unter '" & strModul & " - " & Filtername & "' gespeichert. Der Filter kann in der Verwaltung bearbeitet werden.", "Information")

                End If
                Exit Do
            Else
                RadMessageBox.Show("Der Filtername '" & strModul & " - " & Filtername & "' existiert bereits. Bitte einen neuen Namen vergeben.", "Information")
            End If
        Loop
    End Sub

    Private Sub RadMenuItem10_Click(sender As Object, e As EventArgs) Handles RadMenuItem10.Click
        Dim answer As DialogResult
        Dim strTitel, titel As String
        strTitel = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt")
        titel = ""
        Dim meldung As String = "Bitte wählen Sie einen Filternamen aus:"
        answer = InputBoxFilter.ShowDialog("Filtername auswählen", meldung, strTitel, titel, True)
        Dim Filtername As String = titel
        If Filtername = "" Then
            RadMessageBox.Show("Kein Filtername ausgewählt", "Information")
            Exit Sub
        End If

        RadGridView10a.SuspendLayout()
        ' The value picked in the dialog is looked up against the id column of Benutzerfilter, and
        ' the stored Filter text replaces the BindingSource filter as a whole.
        AllespenderauswahlBindingSource1.Filter = oDBClasses.feldreadMySQL("Benutzerfilter", "id", Filtername, "Filter")
        RadGridView10a.MasterTemplate.CaseSensitive = False
        RadGridView10a.DataSource = AllespenderauswahlBindingSource1

        RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") & "-Alle: Spenden(r) (" & RadGridView10a.RowCount.ToString & ")"
        RadGridView10a.Refresh()

        Dim KontaktNr2 As Integer = 0
        ' This local fil hides the form field, so loading a saved filter leaves the dialog contact
        ' list in the field untouched.
        Dim fil As String
        fil = ""
        ianz = 0
        ' Same distinct-contact count as in Ausanzahl, so the print menu caption shows the number
        ' of letters for the loaded filter.
        For i = 0 To RadGridView10a.RowCount - 1
            If Not CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value) = KontaktNr2 Then
                If InStr(fil, " " + RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString + ",") = 0 Then
                    ianz = ianz + 1
                    fil = fil & " " + RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString + ","
                    KontaktNr2 = CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value)
                End If
            End If
        Next
        fil = fil & ")"
        fil = Replace(fil, ",)", "")
        RadMenuItem6.Text = Trim(CType(ianz, String)) & " Serienbrief(e) drucken"
        RadGridView10a.ResumeLayout()
        ' Saving is turned off once a stored filter has been loaded.
        RadMenuItem8.Enabled = False
    End Sub

    Private Sub RadMenuItem13_Click(sender As Object, e As EventArgs) Handles RadMenuItem13.Click
        Dim spreadExporter As ISpreadStreamExportRenderer = New SpreadStreamExportRenderer()
        ' These locals hide the form fields with the same names, so loading the address query into
        ' RadGridView1 does not change the main grid's binding.
        Dim AllespenderauswahlTableAdapter1 As New MySqlDataAdapter
        Dim AllespenderauswahlDataSet1 As New DataSet
        Dim AllespenderauswahlTable As New DataTable
        Dim cmb As New MySqlCommandBuilder
        Dim AllespenderauswahlBindingSource1 As New BindingSource
        Dim strSQL As String
        Dim DS_Counttext As String
        Dim KontaktNr As Integer
        Dim i As Integer
        Dim fil As String
        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))

        Dim strXLSXFilename As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & "Adressenexport_Alle_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") & ".xlsx"

        KontaktNr = 0
        fil = ""
        ' Collects the distinct KontaktNr values of the rows shown in the main grid, using the
        ' same two checks as the print handler.
        For i = 0 To RadGridView10a.RowCount - 1
            If Not CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value) = KontaktNr Then
                If InStr(fil, " " + RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString + ",") = 0 Then
                    fil = fil & " " + RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString + ","
                    KontaktNr = CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value)
                End If
            End If
        Next

        fil = fil & ")"
        fil = Replace(fil, ",)", "")
        ' With no rows the query becomes WHERE ID IN (NULL) and returns no addresses.
        If fil = ")" Then fil = "NULL"
        strSQL = "SELECT Anr_Titel as Anrede,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste WHERE ID IN (" & fil & ") "
        ' Applies the same Bereich restriction as the load query, now on the contact IDs.
        If UCase(MainForm1.Bereich) <> "ALLGEMEIN" And MainForm1.Lizname = "TORSATEC" Then strSQL = "SELECT Anr_Titel as Anrede,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste WHERE ID IN (" & fil & ") And id IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & Replace(Trim(UCase(MainForm1.Bereich)), "'", "''") & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & Replace(Trim(UCase(MainForm1.Bereich)), "'", "''") & "')))"

        DS_Counttext = "" ' Anzahl der Seriendsatzatze

        ' The addresses are loaded into the second grid, and that grid is exported rather than the
        ' donation grid.
        oDBClasses.Load_RadDatagridMySql(strSQL, RadGridView1, AllespenderauswahlTable, AllespenderauswahlDataSet1, oleConn1, AllespenderauswahlTableAdapter1, DS_Counttext, cmb, AllespenderauswahlBindingSource1)
        RadGridView1.Refresh()
        Dim gridSpreadExport2 As New GridViewSpreadStreamExport(RadGridView1)
        gridSpreadExport2.ExportVisualSettings = True
        gridSpreadExport2.RunExport(strXLSXFilename, spreadExporter)


        MessageBox.Show("Der Adressenexport nach " & strXLSXFilename & " ist beendet!")
        Me.Cursor = Cursors.Default

        Exit Sub

    End Sub

    Private Sub RadMenuItem15_Click(sender As Object, e As EventArgs) Handles RadMenuItem15.Click
        ' Locals hide the form fields, as in the XLSX address export, so the main grid keeps its
        ' own binding.
        Dim AllespenderauswahlTableAdapter1 As New MySqlDataAdapter
        Dim AllespenderauswahlDataSet1 As New DataSet
        Dim AllespenderauswahlTable As New DataTable
        Dim cmb As New MySqlCommandBuilder
        Dim AllespenderauswahlBindingSource1 As New BindingSource

        Dim strSQL As String
        Dim DS_Counttext As String
        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))

        Dim strCSVFilename As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & "Adressenexport_Alle_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_")


        Dim KontaktNr As Integer = 0
        Dim fil As String
        Dim i As Integer
        fil = ""
        For i = 0 To RadGridView10a.RowCount - 1
            If Not CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value) = KontaktNr Then
                If InStr(fil, " " + RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString + ",") = 0 Then
                    fil = fil & " " + RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString + ","
                    KontaktNr = CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value)
                End If
            End If
        Next

        fil = fil & ")"
        fil = Replace(fil, ",)", "")
        ' Unlike the XLSX address export, this query also returns the contact ID column.
        strSQL = "SELECT ID,Anr_Titel as Anrede,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste WHERE ID IN (" & fil & ") "
        If UCase(MainForm1.Bereich) <> "ALLGEMEIN" And MainForm1.Lizname = "TORSATEC" Then strSQL = "SELECT ID,Anr_Titel as Anrede,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste WHERE ID IN (" & fil & ") And id IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & Replace(Trim(UCase(MainForm1.Bereich)), "'", "''") & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & Replace(Trim(UCase(MainForm1.Bereich)), "'", "''") & "')))"

        DS_Counttext = "" ' Anzahl der Seriendsatzatze

        oDBClasses.Load_RadDatagridMySql(strSQL, RadGridView1, AllespenderauswahlTable, AllespenderauswahlDataSet1, oleConn1, AllespenderauswahlTableAdapter1, DS_Counttext, cmb, AllespenderauswahlBindingSource1)

        Dim exporter As ExportToCSV = New ExportToCSV(RadGridView1)
        exporter.SummariesExportOption = SummariesOption.DoNotExport

        exporter.FileExtension = "csv"
        exporter.Encoding = New System.Text.UTF8Encoding()
        exporter.RunExport(strCSVFilename)
        MessageBox.Show("Der Adressenexport nach " & strCSVFilename & ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Ausanzahl()
        ' With a grid filter expression, it is joined to the contact list from the filter dialog
        ' with "and", or used alone when fil is Nothing. Without one, fil is assigned directly,
        ' which clears the filter while fil is Nothing.
        If RadGridView10a.FilterDescriptors.Expression <> "" Then
            If Not IsNothing(fil) Then
                AllespenderauswahlBindingSource1.Filter = fil & " and " & RadGridView10a.FilterDescriptors.Expression
            Else
                AllespenderauswahlBindingSource1.Filter = RadGridView10a.FilterDescriptors.Expression
            End If

            RadGridView10a.MasterTemplate.CaseSensitive = False
            RadGridView10a.DataSource = AllespenderauswahlBindingSource1
            RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") & "-Alle: Spenden(r) (" & RadGridView10a.RowCount.ToString & ")"
            RadGridView10a.Refresh()

        Else
            AllespenderauswahlBindingSource1.Filter = fil
            RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") & "-Alle: Spenden(r) (" & RadGridView10a.RowCount.ToString & ")"
        End If
        Dim KontaktNr2 As Integer = 0
        Dim fil2 As String
        fil2 = ""
        ianz = 0
        ' Each distinct KontaktNr adds one to ianz. For rows 5, 5, 7, 5 the first 5 counts, the
        ' second is skipped as a neighbour repeat, 7 counts, and the last 5 is found by InStr, so
        ' ianz is 2.
        For i = 0 To RadGridView10a.RowCount - 1
            If Not CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value) = KontaktNr2 Then
                If InStr(fil2, " " + RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString + ",") = 0 Then
                    ianz = ianz + 1
                    fil2 = fil2 & " " + RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString + ","
                    KontaktNr2 = CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value)
                End If
            End If
        Next
        fil2 = fil2 & ")"
        fil2 = Replace(fil2, ",)", "")
        ' The print menu caption shows how many letters would be produced.
        RadMenuItem6.Text = Trim(CType(ianz, String)) & " Serienbrief(e) drucken"
    End Sub
    Private Sub RadGridView10a_FilterChanged(sender As Object, e As GridViewCollectionChangedEventArgs) Handles RadGridView10a.FilterChanged
        ' Each change to the grid filter reapplies the combined filter and updates the letter
        ' count.
        Ausanzahl()
    End Sub

End Class
