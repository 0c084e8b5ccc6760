' Shows all contacts from the Gesamtauswahl table in a Telerik grid inside the main MDI window,
' and offers exports, saved filters and a mail-merge start. The rows are limited to the user's
' Bereich unless that is ALLGEMEIN. The grid's filter drives the rest: Ausanzahl copies the filter
' expression into the form's BindingSource, counts the distinct KontaktNr values and puts that
' count into the print menu caption. It runs after the load and after every filter change. The
' print and address-export handlers rebuild the same comma-separated contact id list from the
' visible rows, for the letter dialog or for an IN clause against Kontaktliste.
Imports System.IO
Imports Devart.Data.MySql
Imports System.Data
Imports System.Text
Imports System.Windows.Forms.ListView
Imports System.Configuration
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Telerik.WinControls.Data
Imports System.ComponentModel
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI.Export
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class SerAuswahlGesamt
    Dim strSQL10a As String
    Dim DS_Counttext10a As String
    Dim dtCmd10a As New MySqlDataAdapter
    Dim dtSet10a As New DataSet
    Dim dataTable10a As New DataTable
    Dim cbldr10a As New MySqlCommandBuilder
    Dim oDBClasses As New DBClasses
    Dim oleConn1 As MySqlConnection
    Dim DFilter As String
    ''' <summary>
    ''' When set, this is joined with "and" in front of the grid's filter expression in Ausanzahl
    ''' and in the print handler. While it is set, saving a filter is refused.
    ''' </summary>
    Dim fil As String
    Dim jk As Integer
    ''' <summary>
    ''' Number of distinct contacts in the visible rows, set by Ausanzahl and by the saved-filter
    ''' loader. The print handler asks for confirmation when it is above 100.
    ''' </summary>
    Dim ianz As Integer
    Public GesamtauswahlTableAdapter1 As New MySqlDataAdapter
    ''' <summary>
    ''' Binding source behind the main grid; setting its Filter string is how the grid's filter
    ''' expression and loaded saved filters narrow the rows.
    ''' </summary>
    Public GesamtauswahlBindingSource1 As New BindingSource
    ''' <summary>
    ''' Hides the form with zero opacity and a wait cursor while the grid loads, then shows it once
    ''' sorting, counting and the per-user grid settings are in place.
    ''' </summary>
    Private Sub SerAuswahlGesamt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Height = ConfigurationManager.AppSettings("height2")
        Me.Width = 1423
        Me.Location = New Point(0, 0)
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        ' Sets slot 5 of the main form's SerW flags for this window.
        MainForm1.SerW(5) = True
        RadGridView10a.Location = New System.Drawing.Point(0, 30)
        RadGridView10a.Width = 1420
        RadGridView10a.Height = ConfigurationManager.AppSettings("height3")
        Me.FormBorderStyle = FormBorderStyle.None
        strSQL10a = "Select * FROM Gesamtauswahl"
        ' Outside ALLGEMEIN, only contacts whose sonstigedaten row has a Landesverband or
        ' Arbeitskreis equal to the Bereich are kept; UPPER on both sides makes the match
        ' case-insensitive.
        If UCase(MainForm1.Bereich) <> "ALLGEMEIN" Then
            strSQL10a = "Select * FROM Gesamtauswahl where KontaktNr IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "'))) "
        Else
            strSQL10a = "Select * FROM Gesamtauswahl"
        End If
        ' Fills the grid, the data table, the data set and the binding source through the shared
        ' loader, so the binding source used by later filters is the one bound here.
        oDBClasses.Load_RadDatagridMySql(strSQL10a, RadGridView10a, dataTable10a, dtSet10a, oleConn1, dtCmd10a, DS_Counttext10a, cbldr10a, GesamtauswahlBindingSource1)
        ' The title starts with the Alias_Inhalt value read from the Konfiguration row named
        ' Textverarbeitungslink7, followed by the current row count.
        RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink7'", "Alias_Inhalt") + "-Alle: Kontakte (" + RadGridView10a.RowCount.ToString() + ")"
        RadGridView10a.ClearSelection()
        RadGridView10a.CurrentRow = Nothing 'Keine Zeile ist selektiert.  
        RadGridView10a.MasterTemplate.CaseSensitive = False
        ' Clears any earlier sort before adding a descending sort on Name, so exactly one default
        ' sort is active.
        RadGridView10a.MasterTemplate.SortDescriptors.Clear() 'Sortierung löschen
        Dim sort As New SortDescriptor() 'Standardsortierung hinzufügen
        sort.PropertyName = "Name"
        sort.Direction = ListSortDirection.Descending
        RadGridView10a.MasterTemplate.SortDescriptors.Add(sort)
        ' Counts the contacts and sets the print caption before the per-user grid settings are
        ' applied below.
        Ausanzahl()
        RadGridView10a.TableElement.ScrollToRow(0)
        oDBClasses.TabmgrMySQL(RadGridView10a, "Gesamtauswahl", MainForm1.User) 'tabmgr Einstellungen lesen
        RadGridView10a.Refresh()
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
    End Sub
    ''' <summary>
    ''' Escapes a value for a single-quoted MySQL literal by doubling backslashes first and then
    ''' single quotes, so O'Neil becomes O''Neil and a\b becomes a\\b.
    ''' </summary>
    Private Function SqlText(value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function
    Private Sub RadGridView10a_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView10a.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub
    ''' <summary>
    ''' Gives every date column a day.month.year display format after each binding. The exact type
    ''' check skips any subclass of GridViewDateTimeColumn.
    ''' </summary>
    Private Sub RadGridView10a_DataBindingComplete(sender As Object, e As GridViewBindingCompleteEventArgs) Handles RadGridView10a.DataBindingComplete
        For i As Integer = 0 To RadGridView10a.Columns.Count - 1
            If RadGridView10a.Columns(i).GetType Is GetType(GridViewDateTimeColumn) Then
                CType(RadGridView10a.Columns(i), GridViewDateTimeColumn).FormatString = "{0:dd.MM.yyyy}"
            End If
        Next
    End Sub
    ''' <summary>
    ''' Exports the main grid with its visual settings to an .xlsx file in the configured export
    ''' folder, creating the folder first if needed.
    ''' </summary>
    Private Sub RadMenuItem12_Click(sender As Object, e As EventArgs) Handles RadMenuItem12.Click 'Alle Daten (ohne Filter) Excel
        Dim exportFile As String
        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink7'", "Alias_Inhalt") + "-Alle: Kontakte (" + RadGridView10a.RowCount.ToString() + ")"
        ' The file name is the export path, then the module label with slashes and dots turned
        ' into underscores, then _Alle_ and a timestamp from Now.ToString. In that timestamp
        ' spaces and slashes become underscores and dots and colons are dropped, so a dotted date
        ' with a space and a colon-separated time becomes digits joined by one underscore.
        exportFile = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink7'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_Alle_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") + ".xlsx"
        Dim spreadExport = New GridViewSpreadStreamExport(RadGridView10a)
        spreadExport.ExportVisualSettings = True
        spreadExport.RunExport(exportFile, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " + exportFile + " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Exports the main grid to UTF-8 CSV, summaries included, under the same naming scheme as the
    ''' Excel export.
    ''' </summary>
    Private Sub RadMenuItem14_Click(sender As Object, e As EventArgs) Handles RadMenuItem14.Click
        Dim exportToCSV = New Telerik.WinControls.UI.Export.ExportToCSV(RadGridView10a) ' Csv Export
        Dim exportFile As String
        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' No extension is added here because ExportToCSV appends one from FileExtension, which is
        ' also why the message below adds ".csv" by hand.
        exportFile = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink7'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_Alle_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_")
        exportToCSV.SummariesExportOption = SummariesOption.ExportAll
        exportToCSV.FileExtension = "csv"
        exportToCSV.Encoding = New System.Text.UTF8Encoding()
        exportToCSV.RunExport(exportFile)
        MessageBox.Show("Der Export nach " + exportFile + ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Starts the serial letter run. It reapplies the current filter, asks for confirmation above
    ''' 100 letters, builds the contact id list into MainForm1.fil1 and opens the letter dialog
    ''' modally.
    ''' </summary>
    Private Sub RadMenuItem6_Click(sender As Object, e As EventArgs) Handles RadMenuItem6.Click
        If RadGridView10a.FilterDescriptors.Expression <> "" Then
            If Not IsNothing(fil) Then
                GesamtauswahlBindingSource1.Filter = fil + " and " & RadGridView10a.FilterDescriptors.Expression
            Else
                GesamtauswahlBindingSource1.Filter = RadGridView10a.FilterDescriptors.Expression
            End If
            RadGridView10a.MasterTemplate.CaseSensitive = False
            RadGridView10a.DataSource = GesamtauswahlBindingSource1
            RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink7'", "Alias_Inhalt") + "-Alle: Kontakte (" + RadGridView10a.RowCount.ToString() + ")"
            RadGridView10a.Refresh()
            Ausanzahl()
        End If
        ' Only an answer of J, in either case, continues. Any other answer, or an empty one,
        ' cancels the print.
        If ianz > 100 Then
            Dim AntwVar As String = ""
            Dim MeldungText As String = "Achtung! " & ianz & " Briefe werden erzeugt. Wollen Sie fortfahren?"
            Dim MeldungResponse = JNInputBox.ShowDialog("Mit dem Druck fortfahren", MeldungText, "", AntwVar, True)
            Select Case UCase(AntwVar)
                Case Is = "J"
                Case Else
                    Exit Sub
            End Select
        End If
        ' Builds a list of distinct contact ids. Rows 5, 5, 7, 5 give " 5, 7,". A repeat in the
        ' next row is skipped through jk, and an earlier id is skipped through the search for "
        ' 5,". The leading space keeps " 5," from matching inside " 15,". A KontaktNr of 0 is
        ' never added because it equals the starting jk.
        Dim jk As Integer = 0
        Dim filListe As String = ""
        For i As Integer = 0 To RadGridView10a.RowCount - 1
            If Not CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value) = jk Then
                If InStr(filListe, " " & RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString() + ",") Then
                Else
                    filListe = filListe & " " & RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString() + ","
                    jk = CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value)
                End If
            End If
        Next
        ' Appending ")" and then removing ",)" strips the trailing comma, so " 5, 7," becomes " 5,
        ' 7". With no rows only ")" is left, and it becomes NULL, so an IN clause built from it
        ' matches no row.
        filListe = filListe + ")"
        filListe = Replace(filListe, ",)", "")
        If filListe = ")" Then filListe = "NULL"
        MainForm1.fil1 = filListe
        Me.Cursor = Cursors.WaitCursor
        SerWordForm1.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Saves the grid's current filter expression into Benutzerfilter under "module label - name".
    ''' It refuses when the form-level fil is set or when no filter is defined.
    ''' </summary>
    Private Sub RadMenuItem8_Click(sender As Object, e As EventArgs) Handles RadMenuItem8.Click
        If Not IsNothing(fil) Then
            RadMessageBox.Show("Das Filterformular kann nicht mit oder ohne Einzelfilter gespeichert werden!", "Information")
            Exit Sub
        End If
        Dim filter52 As String = RadGridView10a.FilterDescriptors.Expression
        Dim Modul = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink7'", "Alias_Inhalt")
        If filter52 = "" Then 'Kein Filter definiert
            RadMessageBox.Show("Keine Filterangaben vorhanden. Erstellen Sie einen neuen Filter!", "Information")
            Exit Sub
        End If
        Dim kkM As String = ""
        Dim filte6 As String
        Dim response As DialogResult
' Jump target for asking again when the chosen name already exists. An empty name ends the
' handler, so the loop stops only on a new name or on cancel.
GetKtoNrC:
        Dim MeldungText As String = "Bitte einen Filternamen eingeben (z. B. Weihnachten 2022 o.ä.):"
        response = InputBox.ShowDialog("Filtername", MeldungText, "", kkM, True)
        Select Case kkM
            Case Is = ""
                RadMessageBox.Show("Filtername nicht eingegeben!", "Information")
                Exit Sub
            Case Else
        End Select
        ' The lookup is done on the full prefixed name, so the same short name can exist once per
        ' module label. An empty id means no filter has that name yet.
        Dim id As String = oDBClasses.feldreadMySQL("Benutzerfilter", "Filtername", "'" + SqlText(Modul + " - " + kkM) + "'", "id")
        Select Case id
            Case Is = ""
                Dim sql = "INSERT Benutzerfilter (Filtername,Filter,Status) VALUES('" & SqlText(Modul & " - " & kkM) & "','" & SqlText(filter52) & "','aktiv')"
                ' The SQL helper's return value is read as an error text: a non-empty result is
                ' shown and nothing is confirmed.
                filte6 = oDBClasses.ExecSQLSQLMySql(sql)
                If Not filte6 = "" Then
                    RadMessageBox.Show(filte6, "Information")
                    Exit Sub
                Else
                    RadMessageBox.Show("Ihre Filterangaben wurden unter '" + Modul + " - " + kkM + "' gespeichert. Der Filter kann in der Verwaltung bearbeitet werden.", "Information")
                End If
            Case Else
                RadMessageBox.Show("Der Filtername '" & Modul & " - " & kkM & "' existiert bereits. Bitte einen neuen Namen vergeben.", "Information")
                GoTo GetKtoNrC
        End Select
    End Sub
    ''' <summary>
    ''' Lets the user pick a saved filter, applies its stored Filter text to the binding source,
    ''' recounts the distinct contacts, and disables the save-filter item afterwards.
    ''' </summary>
    Private Sub RadMenuItem10_Click(sender As Object, e As EventArgs) Handles RadMenuItem10.Click
        Dim filter As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink7'", "Alias_Inhalt")
        Dim kkM As String = ""
        Dim response As DialogResult
        Dim MeldungText As String = "Bitte wählen Sie einen Filternamen aus:"
        ' The picker gets the module label and returns the chosen Benutzerfilter id in kkM; an
        ' empty value means nothing was chosen.
        response = InputBoxFilter.ShowDialog("Filtername auswählen", MeldungText, filter, kkM, True)
        Select Case kkM
            Case Is = ""
                RadMessageBox.Show("Kein Filtername ausgewählt", "Information")
                Exit Sub
            Case Else
        End Select
        RadGridView10a.SuspendLayout()
        ' The stored expression replaces the binding source filter outright rather than being
        ' combined with the grid's own filter descriptors.
        GesamtauswahlBindingSource1.Filter = oDBClasses.feldreadMySQL("Benutzerfilter", "id", kkM, "Filter")
        RadGridView10a.MasterTemplate.CaseSensitive = False
        RadGridView10a.DataSource = GesamtauswahlBindingSource1
        RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink7'", "Alias_Inhalt") + "-Alle: Kontakte (" + RadGridView10a.RowCount.ToString() + ")"
        RadGridView10a.Refresh()
        Dim jk As Integer = 0
        Dim fil As String = ""
        ianz = 0
        For i As Integer = 0 To RadGridView10a.RowCount - 1
            If Not CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value) = jk Then
                If InStr(fil, " " & RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString() + ",") Then
                Else
                    ianz = ianz + 1
                    fil = fil & " " & RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString() + ","
                    jk = CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value)
                End If
            End If
        Next
        fil = fil + ")"
        fil = Replace(fil, ",)", "")
        RadMenuItem6.Text = Trim(ianz) + " Serienbrief(e) drucken"
        RadGridView10a.ResumeLayout()
        RadMenuItem8.Enabled = False
    End Sub
    ''' <summary>
    ''' Exports the addresses of the contacts shown in the main grid to Excel. It collects their ids
    ''' as in the print handler, queries Kontaktliste for those ids into the second grid, and
    ''' exports that grid.
    ''' </summary>
    Private Sub RadMenuItem13_Click(sender As Object, e As EventArgs) Handles RadMenuItem13.Click 'Adressenliste Excel
        Dim dataTable2a As New DataTable
        Dim dtCmd2a As New MySqlDataAdapter
        Dim dtSet2a As New DataSet
        Dim cbldr2a As New MySqlCommandBuilder
        Dim exportFile As String
        Dim jk As Integer
        Dim fil As String
        Dim strSQL52MySQL As String
        Dim DFilter As String
        ' This local binding source shadows the form field, so loading the address query leaves
        ' the main grid's binding untouched.
        Dim GesamtauswahlBindingSource1 As New BindingSource
        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        exportFile = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + "Adressenexport_Alle_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") + ".xlsx"
        jk = 0
        fil = ""
        For i As Integer = 0 To RadGridView10a.RowCount - 1
            If Not CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value) = jk Then
                If InStr(fil, " " & RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString() + ",") Then
                Else
                    fil = fil & " " & RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString() + ","
                    jk = CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value)
                End If
            End If
        Next
        fil = fil + ")"
        fil = Replace(fil, ",)", "")
        ' With no visible rows the list becomes NULL, giving "IN (NULL)", which returns no rows
        ' instead of failing as an empty IN list would.
        If fil = ")" Then fil = "NULL"
        strSQL52MySQL = "SELECT Anr_Titel as Anrede,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste WHERE id IN (" + fil + ") "
        ' The extra region restriction applies only when the license name is TORSATEC. For other
        ' licenses the ids are limited only by what the main grid loaded.
        If UCase(MainForm1.Bereich) <> "ALLGEMEIN" And MainForm1.Lizname = "TORSATEC" Then
            strSQL52MySQL = "SELECT Anr_Titel as Anrede,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste WHERE id IN (" + fil + ") And id IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "')))"
        End If
        DFilter = ""
        ' The address rows are loaded into RadGridView1, not the main grid, and that grid is the
        ' one exported.
        oDBClasses.Load_RadDatagridMySql(strSQL52MySQL, RadGridView1, dataTable2a, dtSet2a, oleConn1, dtCmd2a, DFilter, cbldr2a, GesamtauswahlBindingSource1)
        RadGridView1.Refresh()
        Dim spreadExport = New GridViewSpreadStreamExport(RadGridView1)
        spreadExport.ExportVisualSettings = True
        spreadExport.RunExport(exportFile, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Adressenexport nach " + exportFile + " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' CSV counterpart of the Excel address export. It also outputs the id column and lets the
    ''' exporter add the .csv extension.
    ''' </summary>
    Private Sub RadMenuItem15_Click(sender As Object, e As EventArgs) Handles RadMenuItem15.Click 'Adressenliste CSV
        Dim exportFile As String
        Dim dataTable2b As New DataTable
        Dim dtCmd2b As New MySqlDataAdapter
        Dim dtSet2b As New DataSet
        Dim cbldr2b As New MySqlCommandBuilder
        Dim jk As Integer
        Dim fil As String
        Dim strSQL52MySQL As String
        Dim filter52 As String
        Dim GesamtauswahlBindingSource1 As New BindingSource
        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        exportFile = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + "Adressenexport_Alle_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_")
        jk = 0
        fil = ""
        For i As Integer = 0 To RadGridView10a.RowCount - 1
            If Not CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value) = jk Then
                If InStr(fil, " " & RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString() + ",") Then
                Else
                    fil = fil & " " & RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString() + ","
                    jk = CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value)
                End If
            End If
        Next
        fil = fil + ")"
        fil = Replace(fil, ",)", "")
        If fil = ")" Then fil = "NULL"
        strSQL52MySQL = "SELECT id,Anr_Titel as Anrede,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste WHERE id IN (" + fil + ") "
        ' As in the Excel address export, the extra region check is added only for the one license
        ' name tested here.
        If UCase(MainForm1.Bereich) <> "ALLGEMEIN" And MainForm1.Lizname = "TORSATEC" Then
            strSQL52MySQL = "SELECT id,Anr_Titel as Anrede,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste WHERE id IN (" + fil + ") And id IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "')))"
        End If
        filter52 = ""
        oDBClasses.Load_RadDatagridMySql(strSQL52MySQL, RadGridView1, dataTable2b, dtSet2b, oleConn1, dtCmd2b, filter52, cbldr2b, GesamtauswahlBindingSource1)
        Dim exportToCSV = New Telerik.WinControls.UI.Export.ExportToCSV(RadGridView1) ' Csv Export
        exportToCSV.SummariesExportOption = SummariesOption.ExportAll
        exportToCSV.FileExtension = "csv"
        exportToCSV.Encoding = New System.Text.UTF8Encoding()
        exportToCSV.RunExport(exportFile)
        MessageBox.Show("Der Adressenexport nach " + exportFile + ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Reapplies the grid's filter expression to the binding source when one exists, then counts
    ''' the distinct KontaktNr values in the visible rows into ianz and writes that count into the
    ''' print menu caption.
    ''' </summary>
    Private Sub Ausanzahl()
        If RadGridView10a.FilterDescriptors.Expression <> "" Then
            If Not IsNothing(fil) Then
                GesamtauswahlBindingSource1.Filter = fil + " and " & RadGridView10a.FilterDescriptors.Expression
            Else
                GesamtauswahlBindingSource1.Filter = RadGridView10a.FilterDescriptors.Expression
            End If
            RadGridView10a.MasterTemplate.CaseSensitive = False
            RadGridView10a.DataSource = GesamtauswahlBindingSource1
            RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink7'", "Alias_Inhalt") + "-Alle: Kontakte (" + RadGridView10a.RowCount.ToString() + ")"
            RadGridView10a.Refresh()
        End If
        ' Same distinct-id scan as the print handler. Only ianz is used afterwards, and the
        ' assembled list stays local.
        Dim jk As Integer = 0
        Dim filListe As String = ""
        ianz = 0
        For i As Integer = 0 To RadGridView10a.RowCount - 1
            If Not CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value) = jk Then
                If InStr(filListe, " " & RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString() + ",") Then
                Else
                    ianz = ianz + 1
                    filListe = filListe & " " & RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString() + ","
                    jk = CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value)
                End If
            End If
        Next
        filListe = filListe + ")"
        filListe = Replace(filListe, ",)", "")
        RadMenuItem6.Text = Trim(ianz) + " Serienbrief(e) drucken"
    End Sub
    ''' <summary>
    ''' Keeps the letter count in the print caption current whenever the user changes a grid filter.
    ''' </summary>
    Private Sub RadGridView10a_FilterChanged(sender As Object, e As GridViewCollectionChangedEventArgs) Handles RadGridView10a.FilterChanged
        Ausanzahl()
    End Sub
End Class
