' Shows the records of the Personalauswahl table in a filterable grid and turns the rows left
' after filtering into serial letters, spreadsheet or CSV exports, or address exports. Ausanzahl
' runs on load and after every filter change. It copies the grid's filter expression onto
' PersonalauswahlBindingSource1, recounts the distinct ids into ianz and writes that count into
' the print menu label. Each action builds its own comma-separated id list from the grid rows. The
' print action hands this list to MainForm1.fil1, and the address exports use it in an IN clause
' on Kontaktliste. Named filters are saved to and read back from the Benutzerfilter table.
Imports System.IO
Imports System.Configuration
Imports Telerik.WinControls
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI.Export
Imports Telerik.WinControls.ExportFormat
Imports Devart.Data.MySql
Imports System.Text
Public Class SerAuswahlPers
    Dim strSQL10a As String
    Dim DS_Counttext10a As String
    ''' <summary>
    ''' The adapter, data set, table, command builder and connection fields are passed together to
    ''' Load_RadDatagridMySql as the single data set behind RadGridView10a.
    ''' </summary>
    Dim dtCmd10a As New MySqlDataAdapter
    Dim dtSet10a As New DataSet
    Dim dataTable10a As New DataTable
    Dim cbldr10a As New MySqlCommandBuilder
    Dim oDBClasses As New DBClasses
    Dim oleConn1 As MySqlConnection
    ''' <summary>
    ''' When fil is not Nothing, it is joined with the grid's filter expression using "and" in
    ''' Ausanzahl and RadMenuItem6, and RadMenuItem8 then refuses to save a filter.
    ''' </summary>
    Dim DFilter As String
    Dim fil As String
    Dim jk As Integer
    ''' <summary>
    ''' Number of distinct ids found by the last counting pass; RadMenuItem6 compares it with 100
    ''' before producing letters.
    ''' </summary>
    Dim ianz As Integer
    Public PersonalauswahlTableAdapter1 As New MySqlDataAdapter
    ''' <summary>
    ''' Every filter change is applied through this binding source, which is then bound to the grid
    ''' again so that RowCount reflects the filtered rows.
    ''' </summary>
    Public PersonalauswahlBindingSource1 As New BindingSource

    Private Sub SerAuswahlPers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The heights come from the appSettings strings height2 and height3 and are converted to
        ' integers implicitly; a missing or non-numeric key fails here.
        Height = ConfigurationManager.AppSettings("height2")
        Width = 1423
        Location = New Point(0, 0)
        ' The form stays invisible with opacity 0 while the grid is loaded, sorted and counted,
        ' and becomes visible at the end.
        Opacity = 0
        Cursor = Cursors.WaitCursor
        MdiParent = MainForm1
        MainForm1.Auswertung(1) = True
        RadGridView10a.Location = New Point(0, 30)
        RadGridView10a.Width = 1420
        RadGridView10a.Height = ConfigurationManager.AppSettings("height3")
        FormBorderStyle = FormBorderStyle.None

        strSQL10a = "Select id,Anr_Titel,Name,Vorname,Adresse,PLZ,Ort,Land,Notiz,Email,Tel_gesch,Tel_priv,Mobil,Anredetext,PersNr,Geburtsdatum,Alter,Betriebsjahre,Kategorie1,Kategorie2,Taetigkeit FROM Personalauswahl"
        oDBClasses.Load_RadDatagridMySql(strSQL10a, RadGridView10a, dataTable10a, dtSet10a, oleConn1, dtCmd10a, DS_Counttext10a, cbldr10a, PersonalauswahlBindingSource1)
        ' The title is the configured alias from Konfiguration followed by the row count, for
        ' example "Alias-Alle: Person(en) (42)". The same title is rebuilt after each rebinding.
        RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") + "-Alle: Person(en) (" + RadGridView10a.RowCount.ToString + ")"
        RadGridView10a.ClearSelection()
        RadGridView10a.CurrentRow = Nothing
        RadGridView10a.MasterTemplate.CaseSensitive = False
        ' The sort descriptors are cleared before the Name sort is added, so that loading the form
        ' again does not stack a second descriptor.
        RadGridView10a.MasterTemplate.SortDescriptors.Clear()
        Dim desc As New Telerik.WinControls.Data.SortDescriptor
        desc.PropertyName = "Name"
        desc.Direction = System.ComponentModel.ListSortDirection.Descending
        RadGridView10a.MasterTemplate.SortDescriptors.Add(desc)
        ' Ausanzahl runs before ScrollToRow so that the print menu label shows the count as soon
        ' as the form opens.
        Ausanzahl()
        RadGridView10a.TableElement.ScrollToRow(0)
        ' Passes the grid, the table name and the current user from MainForm1 to TabmgrMySQL after
        ' the grid is loaded and sorted.
        oDBClasses.TabmgrMySQL(RadGridView10a, "Personalauswahl", MainForm1.User)
        RadGridView10a.Refresh()
        Cursor = Cursors.Default
        Focus()
        Opacity = 1
    End Sub

    ''' <summary>
    ''' Gives header cells and group-row content cells a light gray background; data cells keep
    ''' their default look.
    ''' </summary>
    Private Sub RadGridView10a_ViewCellFormatting1(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles RadGridView10a.ViewCellFormatting
        If TypeOf e.CellElement Is Telerik.WinControls.UI.GridHeaderCellElement OrElse TypeOf e.CellElement Is Telerik.WinControls.UI.GridGroupContentCellElement Then
            e.CellElement.BackColor = System.Drawing.Color.LightGray
        End If
    End Sub

    ''' <summary>
    ''' After each binding, the display format of every date column is set to day.month.year,
    ''' because the columns are recreated whenever the grid binds.
    ''' </summary>
    Private Sub RadGridView10a_DataBindingComplete(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewBindingCompleteEventArgs) Handles RadGridView10a.DataBindingComplete
        For spalte As Integer = 0 To RadGridView10a.Columns.Count - 1
            If RadGridView10a.Columns(spalte).GetType() Is GetType(Telerik.WinControls.UI.GridViewDateTimeColumn) Then
                CType(RadGridView10a.Columns(spalte), Telerik.WinControls.UI.GridViewDateTimeColumn).FormatString = "{0:dd.MM.yyyy}"
            End If
        Next
    End Sub
    Private Sub RadMenuItem12_Click(sender As Object, e As EventArgs) Handles RadMenuItem12.Click
        Cursor = Cursors.WaitCursor
        ' The export directory is read from the docpath column of the Konfiguration row
        ' 'Exportpfad' and is created if it does not exist, so that RunExport has a folder to
        ' write into.
        If IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") + "-Alle: Person(en) (" + RadGridView10a.RowCount.ToString + ")"
        ' The file name is the export path, then the alias with "/" and "." replaced by "_", then
        ' "_Alle_", then the current time with spaces turned into "_", dots and colons removed and
        ' slashes turned into "_". For example, a time part "09:15:00" becomes "091500".
        Dim sfile As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_Alle_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") + ".xlsx"
        Dim oGridViewSpreadStreamExport As New GridViewSpreadStreamExport(RadGridView10a)
        ' ExportVisualSettings carries the grid's cell styling, including the gray headers, into
        ' the xlsx file.
        oGridViewSpreadStreamExport.ExportVisualSettings = True
        oGridViewSpreadStreamExport.RunExport(sfile, New SpreadStreamExportRenderer)
        MessageBox.Show("Der Export nach " + sfile + " ist beendet!")
        Cursor = Cursors.Default
    End Sub
    Private Sub RadMenuItem14_Click(sender As Object, e As EventArgs) Handles RadMenuItem14.Click
        Dim exporter As New ExportToCSV(RadGridView10a)
        Cursor = Cursors.WaitCursor
        If IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' The name has no extension because the exporter adds one from FileExtension; for the same
        ' reason the message below appends ".csv" itself.
        Dim sfile As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_Alle_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_")
        ' Summary rows are left out so that the CSV holds only data rows.
        exporter.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        exporter.FileExtension = "csv"
        exporter.Encoding = New UTF8Encoding()
        exporter.RunExport(sfile)
        MessageBox.Show("Der Export nach " + sfile + ".csv ist beendet!")
        Cursor = Cursors.Default
    End Sub
    Private Sub RadMenuItem6_Click(sender As Object, e As EventArgs) Handles RadMenuItem6.Click
        ' The grid's current filter is reapplied before counting, in the same way as in Ausanzahl,
        ' so that ianz and the id list cover the rows the user sees.
        If RadGridView10a.FilterDescriptors.Expression <> "" Then
            If Not IsNothing(fil) Then
                PersonalauswahlBindingSource1.Filter = fil + " and " + RadGridView10a.FilterDescriptors.Expression
            Else
                PersonalauswahlBindingSource1.Filter = RadGridView10a.FilterDescriptors.Expression
            End If
            RadGridView10a.MasterTemplate.CaseSensitive = False
            RadGridView10a.DataSource = PersonalauswahlBindingSource1
            RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") + "-Alle: Person(en) (" + RadGridView10a.RowCount.ToString + ")"
            RadGridView10a.Refresh()
            Ausanzahl()
        End If
        ' More than 100 letters require confirmation. Only the answer "J" in either case
        ' continues; any other answer, including an empty one, cancels.
        If ianz > 100 Then
            Dim oErgebnis As String = ""
            Dim s1 As String = "Achtung! " & ianz & " Briefe werden erzeugt. Wollen Sie fortfahren?"
            Dim answer As DialogResult = JNInputBox.ShowDialog("Mit dem Druck fortfahren", s1, "", oErgebnis, True)
            Select Case UCase(oErgebnis)
                Case "J"
                Case Else
                    Exit Sub
            End Select
        End If
        Dim ii As Integer = 0
        Dim oIDFilter As String = ""
        ' Collects each distinct id once, in the form " 3, 5, 9,". ii skips a row that repeats the
        ' previous id without searching the string. The InStr check for " id," catches repeats
        ' that are not adjacent; the leading space stops " 1," from matching " 11,".
        For i As Integer = 0 To RadGridView10a.RowCount - 1
            If CType(RadGridView10a.Rows(i).Cells("id").Value, Integer) <> ii Then ' Doppelte Adressen ausschließen
                If InStr(oIDFilter, " " + RadGridView10a.Rows(i).Cells("id").Value.ToString + ",") = 0 Then
                    oIDFilter += " " + RadGridView10a.Rows(i).Cells("id").Value.ToString + ","
                    ii = CType(RadGridView10a.Rows(i).Cells("id").Value, Integer)
                End If
            End If
        Next
        ' Appending ")" and then removing ",)" strips the trailing comma, so " 3, 5," becomes " 3,
        ' 5". If no rows are left, only ")" remains and is replaced by NULL.
        oIDFilter += ")"
        oIDFilter = Replace(oIDFilter, ",)", "")
        If oIDFilter = ")" Then oIDFilter = "NULL"
        ' The id list reaches the letter dialog only through MainForm1.fil1, so it must be set
        ' before SerWordForm1 is shown.
        MainForm1.fil1 = oIDFilter
        Cursor = Cursors.WaitCursor
        SerWordForm1.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the grid's current filter expression under a name that the user enters, prefixed with
    ''' the configured alias.
    ''' </summary>
    Private Sub RadMenuItem8_Click(sender As Object, e As EventArgs) Handles RadMenuItem8.Click
        If Not IsNothing(fil) Then
            RadMessageBox.Show("Das Filterformular kann nicht mit oder ohne Einzelfilter gespeichert werden!", "Information")
            Exit Sub
        End If
        Dim ostr As String
        Dim sFilter As String = RadGridView10a.FilterDescriptors.Expression
        Dim sdb As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt")
        ' An empty expression means no column filter is set, so there is nothing to save.
        If sFilter = "" Then
            RadMessageBox.Show("Keine Filterangaben vorhanden. Erstellen Sie einen neuen Filter!", "Information")
        Else
            Dim oErgebnis As String = ""
            ' Keeps asking until the user enters a name that is not yet taken, or leaves the name
            ' empty, which cancels.
            Do
                Dim s1 As String = "Bitte einen Filternamen eingeben (z. B. Weihnachten 2022 o.ä.):"
                Dim answer As DialogResult = InputBox.ShowDialog("Filtername", s1, "", oErgebnis, True)
                If oErgebnis = "" Then
                    RadMessageBox.Show("Filtername nicht eingegeben!", "Information")
                    Exit Sub
                End If
                ' Builds the stored name as "alias - input". Backslashes are doubled first and
                ' single quotes second so that the name can be placed inside a quoted MySQL string
                ' literal; the filter text is escaped the same way in the INSERT.
                Dim sName As String = Replace(Replace(sdb + " - " + oErgebnis, "\", "\\"), "'", "''")
                Dim Filt As String
                Filt = oDBClasses.feldreadMySQL("Benutzerfilter", "Filtername", "'" + sName + "'", "id") 'Gibt es den Eintrag mit diesem Namen schon?
                ' An empty result from feldreadMySQL means that no Benutzerfilter row has this
                ' name, so a new row is inserted with status 'aktiv'.
                If Filt = "" Then
                    Dim sSQL1 As String
                    sSQL1 = "INSERT Benutzerfilter (Filtername,Filter,Status) VALUES(" + "'" + sName + "','" + Replace(Replace(sFilter, "\", "\\"), "'", "''") + "','aktiv')"
                    ostr = oDBClasses.ExecSQLSQLMySql(sSQL1)
                    ' A non-empty return value from ExecSQLSQLMySql is shown as the message; an
                    ' empty one is treated as success.
                    If ostr <> "" Then
                        RadMessageBox.Show(ostr, "Information")
                    Else
                        RadMessageBox.Show("Ihre Filterangaben wurden unter '" + sdb + " - " + oErgebnis + "' gespeichert. Der Filter kann in der Verwaltung bearbeitet werden.", "Information")
                    End If
                    Exit Sub
                Else
                    ' When the name exists, nothing is written and the loop asks for another name.
                    RadMessageBox.Show("Der Filtername '" + sdb + " - " + oErgebnis + "' existiert bereits. Bitte einen neuen Namen vergeben.", "Information")
                End If
            Loop
        End If
    End Sub
    ''' <summary>
    ''' Loads a stored filter chosen in InputBoxFilter, which receives the alias and returns the
    ''' chosen Benutzerfilter id in oErgebnis.
    ''' </summary>
    Private Sub RadMenuItem10_Click(sender As Object, e As EventArgs) Handles RadMenuItem10.Click ' Filter abrufen
        Dim sdb As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt")
        Dim oErgebnis As String = ""
        Dim s1 As String = "Bitte wählen Sie einen Filternamen aus:"
        Dim answer As DialogResult = InputBoxFilter.ShowDialog("Filtername auswählen", s1, sdb, oErgebnis, True)
        Select Case oErgebnis
            Case ""
                RadMessageBox.Show("Kein Filtername ausgewählt", "Information")
            Case Else
                ' Layout is suspended while the filter, data source and title change, and resumed
                ' after the recount.
                RadGridView10a.SuspendLayout()
                ' The stored expression replaces the binding source filter completely and is not
                ' combined with fil.
                PersonalauswahlBindingSource1.Filter = oDBClasses.feldreadMySQL("Benutzerfilter", "id", oErgebnis, "Filter")
                RadGridView10a.MasterTemplate.CaseSensitive = False
                RadGridView10a.DataSource = PersonalauswahlBindingSource1
                RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") + "-Alle: Person(en) (" + RadGridView10a.RowCount.ToString + ")"
                RadGridView10a.Refresh()
                Dim ii As Integer = 0
                Dim oIDFilter As String = ""
                ' Counts the distinct ids in the same way as Ausanzahl so that the print label
                ' matches the loaded filter.
                ianz = 0
                For i As Integer = 0 To RadGridView10a.RowCount - 1
                    If CType(RadGridView10a.Rows(i).Cells("id").Value, Integer) <> ii Then ' Doppelte Adressen ausschließen
                        If InStr(oIDFilter, " " + RadGridView10a.Rows(i).Cells("id").Value.ToString + ",") = 0 Then
                            ianz = ianz + 1
                            oIDFilter += " " + RadGridView10a.Rows(i).Cells("id").Value.ToString + ","
                            ii = CType(RadGridView10a.Rows(i).Cells("id").Value, Integer)
                        End If
                    End If
                Next
                oIDFilter += ")"
                oIDFilter = Replace(oIDFilter, ",)", "")
                RadMenuItem6.Text = Trim(CType(ianz, String)) + " Serienbrief(e) drucken"
                RadGridView10a.ResumeLayout()
                ' Saving is disabled once a stored filter has been loaded.
                RadMenuItem8.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Exports the addresses in Kontaktliste whose ID is among the ids of the visible rows, as an
    ''' xlsx file.
    ''' </summary>
    Private Sub RadMenuItem13_Click(sender As Object, e As EventArgs) Handles RadMenuItem13.Click
        Dim oAdapter As New MySqlDataAdapter
        Dim oDataSet As New DataSet
        Dim oDataTable As New DataTable
        Dim cbldr As New MySqlCommandBuilder
        Dim BindingSource1 As New BindingSource
        Cursor = Cursors.WaitCursor
        If IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' The file name prefix is the fixed text "Adressenexport_Alle_" instead of the alias; the
        ' timestamp is cleaned in the same way as in the other exports.
        Dim sfile As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + "Adressenexport_Alle_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") + ".xlsx"
        Dim ii As Integer = 0
        Dim oIDFilter As String = ""
        For i As Integer = 0 To RadGridView10a.RowCount - 1
            If CType(RadGridView10a.Rows(i).Cells("id").Value, Integer) <> ii Then ' Doppelte Adressen ausschließen
                If InStr(oIDFilter, " " + RadGridView10a.Rows(i).Cells("id").Value.ToString + ",") = 0 Then
                    oIDFilter += " " + RadGridView10a.Rows(i).Cells("id").Value.ToString + ","
                    ii = CType(RadGridView10a.Rows(i).Cells("id").Value, Integer)
                End If
            End If
        Next
        oIDFilter += ")"
        oIDFilter = Replace(oIDFilter, ",)", "")
        ' With no visible rows the query becomes "IN (NULL)", which returns no rows, so an empty
        ' file is exported and the SQL is still valid.
        If oIDFilter = ")" Then oIDFilter = "NULL"

        Dim sSQL As String = "SELECT Anr_Titel as Anrede,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste" + _
        " WHERE ID IN (" + oIDFilter + ") "

        Dim strField As String = ""
        ' The address rows are loaded into RadGridView1 with local adapter, data set and binding
        ' source objects, so the main grid's data stays untouched, and that grid is exported.
        oDBClasses.Load_RadDatagridMySql(sSQL, RadGridView1, oDataTable, oDataSet, oleConn1, oAdapter, strField, cbldr, BindingSource1)
        RadGridView1.Refresh()
        Dim oGridViewSpreadStreamExport As New GridViewSpreadStreamExport(RadGridView1)
        oGridViewSpreadStreamExport.ExportVisualSettings = True
        oGridViewSpreadStreamExport.RunExport(sfile, New SpreadStreamExportRenderer)
        MessageBox.Show("Der Adressenexport nach " + sfile + " ist beendet!")
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same as the xlsx address export, but writes CSV through ExportToCSV and also selects the ID
    ''' column.
    ''' </summary>
    Private Sub RadMenuItem15_Click(sender As Object, e As EventArgs) Handles RadMenuItem15.Click
        Dim oAdapter As New MySqlDataAdapter
        Dim oDataSet As New DataSet
        Dim oDataTable As New DataTable
        Dim cbldr As New MySqlCommandBuilder
        Dim BindingSource1 As New BindingSource
        Cursor = Cursors.WaitCursor
        If IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' No extension is added here because the CSV exporter appends it from FileExtension.
        Dim sfile As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + "Adressenexport_Alle_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_")
        Dim ii As Integer = 0
        Dim oIDFilter As String = ""
        For i As Integer = 0 To RadGridView10a.RowCount - 1
            If CType(RadGridView10a.Rows(i).Cells("id").Value, Integer) <> ii Then ' Doppelte Adressen ausschließen
                If InStr(oIDFilter, " " + RadGridView10a.Rows(i).Cells("id").Value.ToString + ",") = 0 Then
                    oIDFilter += " " + RadGridView10a.Rows(i).Cells("id").Value.ToString + ","
                    ii = CType(RadGridView10a.Rows(i).Cells("id").Value, Integer)
                End If
            End If
        Next
        oIDFilter += ")"
        oIDFilter = Replace(oIDFilter, ",)", "")
        If oIDFilter = ")" Then oIDFilter = "NULL"

        Dim sSQL As String = "SELECT ID,Anr_Titel as Anrede,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste" + _
        " WHERE ID IN (" + oIDFilter + ") "

        Dim strField As String = ""
        oDBClasses.Load_RadDatagridMySql(sSQL, RadGridView1, oDataTable, oDataSet, oleConn1, oAdapter, strField, cbldr, BindingSource1)
        Dim exporter As New ExportToCSV(RadGridView1)
        exporter.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        exporter.FileExtension = "csv"
        exporter.Encoding = New UTF8Encoding()
        exporter.RunExport(sfile)
        MessageBox.Show("Der Adressenexport nach " + sfile + ".csv ist beendet!")
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Keeps PersonalauswahlBindingSource1 in step with the grid filter, then counts the distinct
    ''' ids into ianz for the print label.
    ''' </summary>
    Private Sub Ausanzahl()
        ' With a grid filter set, it is combined with fil when fil is not Nothing. Without one,
        ' the binding source goes back to fil, and it is rebound only if its filter differs, which
        ' avoids a needless rebind.
        If RadGridView10a.FilterDescriptors.Expression <> "" Then
            If Not IsNothing(fil) Then
                PersonalauswahlBindingSource1.Filter = fil + " and " + RadGridView10a.FilterDescriptors.Expression
            Else
                PersonalauswahlBindingSource1.Filter = RadGridView10a.FilterDescriptors.Expression
            End If
            RadGridView10a.MasterTemplate.CaseSensitive = False
            RadGridView10a.DataSource = PersonalauswahlBindingSource1
            RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") + "-Alle: Person(en) (" + RadGridView10a.RowCount.ToString + ")"
            RadGridView10a.Refresh()
        ElseIf PersonalauswahlBindingSource1.Filter <> fil Then
            PersonalauswahlBindingSource1.Filter = fil
            RadGridView10a.DataSource = PersonalauswahlBindingSource1
            RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") + "-Alle: Person(en) (" + RadGridView10a.RowCount.ToString + ")"
            RadGridView10a.Refresh()
        End If
        Dim ii As Integer = 0
        Dim oIDFilter As String = ""
        ' ianz is reset before counting; otherwise a second call would add to the previous count.
        ianz = 0
        For i As Integer = 0 To RadGridView10a.RowCount - 1
            If CType(RadGridView10a.Rows(i).Cells("id").Value, Integer) <> ii Then
                If InStr(oIDFilter, " " + RadGridView10a.Rows(i).Cells("id").Value.ToString + ",") = 0 Then
                    ianz = ianz + 1
                    oIDFilter += " " + RadGridView10a.Rows(i).Cells("id").Value.ToString + ","
                    ii = CType(RadGridView10a.Rows(i).Cells("id").Value, Integer)
                End If
            End If
        Next
        oIDFilter += ")"
        oIDFilter = Replace(oIDFilter, ",)", "")
        ' For example, 7 distinct ids make the label "7 Serienbrief(e) drucken".
        RadMenuItem6.Text = Trim(CType(ianz, String)) + " Serienbrief(e) drucken"
    End Sub

    ''' <summary>
    ''' Every filter change in the grid recounts, so the print label and the 100-letter check follow
    ''' what the user sees.
    ''' </summary>
    Private Sub RadGridView10a_FilterChanged(sender As Object, e As Telerik.WinControls.UI.GridViewCollectionChangedEventArgs) Handles RadGridView10a.FilterChanged
        Ausanzahl()
    End Sub

End Class
