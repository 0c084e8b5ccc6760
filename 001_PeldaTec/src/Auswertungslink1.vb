Imports System.Configuration
Imports Telerik.ReportViewer.WinForms
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data
Imports Telerik.WinControls.UI.Export
Imports Devart.Data
Imports Devart.Data.MySql
Imports sev.Lock
Imports System.Data.OleDb
Imports System.Text
Public Class Auswertungslink1

    ''' <summary>
    ''' Shared helper for every database read, write and grid setup in this form; each configuration
    ''' value (the title alias, the export path) is fetched again at each use.
    ''' </summary>
    Dim oDBClasses As New DBClasses
    ''' <summary>
    ''' Assigned only in RadMenuItem5_Click, so it is Nothing until a condition filter has been run,
    ''' including when the command-cell handler passes it on.
    ''' </summary>
    Private oleConn1 As MySqlConnection
    ''' <summary>
    ''' Last condition text from the filter dialog; it is reset to empty when that condition matches
    ''' no donations.
    ''' </summary>
    Dim DFilter As String
    ''' <summary>
    ''' Contact-number filter built by RadMenuItem5_Click; once it is set, RadMenuItem6_Click
    ''' refuses to save a filter, since nothing in this form sets it back to Nothing.
    ''' </summary>
    Dim fil As String
    Dim jk As Integer

    ''' <summary>
    ''' The CellFormatting handler is attached here with AddHandler because
    ''' RadGridView10_CellFormatting has no Handles clause.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        AddHandler RadGridView10.CellFormatting, AddressOf RadGridView10_CellFormatting

    End Sub

    Private Sub Auswertungslink1_Load(sender As Object, e As EventArgs) Handles Me.Load

        'Formatgröße
        Me.Location = New Point(0, 0)
        Me.Width = 1430
        Me.Height = CInt(ConfigurationManager.AppSettings("height2"))
        ' The form stays invisible and shows a wait cursor while the grid is filled and
        ' configured; opacity returns to 1 at the end of Load.
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        MainForm1.Auswertung(1) = True
        RadGridView10.Location = New Point(0, 27)
        RadGridView10.Margin = New Padding(0, 0, 0, 0)
        RadGridView10.Width = 1429
        RadGridView10.Height = CInt(ConfigurationManager.AppSettings("height3"))
        RadGridView10.AutoScroll = True
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        ' Cleared so that no contact number from an earlier edit is left over; the command-cell
        ' handler sets it before opening the contact dialog.
        MainForm1.Kontaktbearbeitung = ""
        ' The data must be loaded before the title line, because the title shows the row count.
        Me.FirmenspenderabfrageTableAdapter1.Fill(Me.PELDATECDataSet1.firmenspenderabfrage)
        'Titel
        RadGridView10.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink1'", "Alias_Inhalt") & " (" & RadGridView10.RowCount.ToString & ")"
        ' Together with the next line, this makes the grid start with no selected and no current
        ' row.
        RadGridView10.ClearSelection()
        RadGridView10.CurrentRow = Nothing
        RadGridView10.MasterTemplate.CaseSensitive = False
        oDBClasses.TabmgrMySQL(RadGridView10, "Firmenspenderabfrage", MainForm1.User)
        ' Existing sort descriptors are cleared, so the donation date, in descending order, is the
        ' only sort key.
        RadGridView10.MasterTemplate.SortDescriptors.Clear()
        Dim sort1 As New Telerik.WinControls.Data.SortDescriptor()
        sort1.PropertyName = "Tag_der_Zuwendung"
        sort1.Direction = System.ComponentModel.ListSortDirection.Descending
        RadGridView10.MasterTemplate.SortDescriptors.Add(sort1)
        ' An edit button column is added at run time. Its field is KontaktNr, so e.Value in
        ' CommandCellClick is the row's contact number.
        Dim grp As New Telerik.WinControls.UI.GridViewCommandColumn()
        grp.Name = "CommandColumn10_1"
        grp.UseDefaultText = True
        grp.DefaultText = ""
        grp.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
        grp.TextAlignment = ContentAlignment.MiddleCenter
        grp.ImageAlignment = ContentAlignment.MiddleCenter
        grp.FieldName = "KontaktNr"
        grp.HeaderText = "Ändern"
        grp.Width = 50
        RadGridView10.MasterTemplate.Columns.Add(grp)
        RadGridView10.TableElement.ScrollToRow(0)
        ' The same RemoveKontakteMySQL call follows every reload in this form (Load, both filter
        ' handlers and the edit handler), so it is always applied to the newly bound rows.
        oDBClasses.RemoveKontakteMySQL(RadGridView10, "Firmenspenderabfrage", MainForm1.splist, "KontaktNr", "Auswertungslink1")
        RadGridView10.Refresh()
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1

    End Sub
    Private Sub RadGridView10_ViewCellFormatting1(ByVal sender As Object, ByVal e As CellFormattingEventArgs) Handles RadGridView10.ViewCellFormatting

        ' Only header and group cells are shaded; data cells keep their normal color.
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If

    End Sub

    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click

        Cursor = Cursors.WaitCursor
        ' The export folder is created when it is missing, so RunExport can write into it.
        If Not IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' The file name is built from the export path, the configured title with slashes and dots
        ' turned into underscores, and the current time with spaces turned into underscores and
        ' dots, colons and slashes removed, then ".xlsx".
        Dim pathString As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink1'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"
        ' ExportVisualSettings carries the grid's cell styling over into the spreadsheet.
        Dim gridexcelExporter As New Telerik.WinControls.Export.GridViewSpreadStreamExport(RadGridView10) With {
            .ExportVisualSettings = True
        }
        gridexcelExporter.RunExport(pathString, New Telerik.WinControls.Export.SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " & pathString & " ist beendet!")
        Cursor = Cursors.Default

    End Sub
    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim export As New Telerik.WinControls.UI.Export.ExportToCSV(RadGridView10)
        Dim pathString As String
        Cursor = Cursors.WaitCursor
        If Not IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' This is the same path as the Excel export but has no extension; the message below shows
        ' it with ".csv" added, matching FileExtension.
        pathString = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink1'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        ' Summary rows are left out, so the CSV holds only data rows.
        export.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        export.FileExtension = "csv"
        'Eingefügt, weil sonst Umlaute nicht korrekt gehandhabt werden
        export.Encoding = New UTF8Encoding()
        export.RunExport(pathString)
        MessageBox.Show("Der Export nach " & pathString & ".csv ist beendet!")
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the grid's run-time filter expression under a new, unique name in Benutzerfilter with
    ''' the status 'aktiv'.
    ''' </summary>
    Private Sub RadMenuItem6_Click(sender As Object, e As EventArgs) Handles RadMenuItem6.Click

        Dim Err, sql, flt, whz As String

        'Speicherung des aktuellen Filters
        If Not IsNothing(fil) Then
            Telerik.WinControls.RadMessageBox.Show("Das Spendenfilterformular kann nicht mit oder ohne Einzelfilter gespeichert werden!", "Information")
            Exit Sub
        End If

        ' Grid Spenden

        'Prüfung, ob außer Standardfilter noch ein Filter gesetzt ist (Runtim-Filter)
        flt = RadGridView10.FilterDescriptors.Expression
        whz = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink1'", "Alias_Inhalt")
        If flt = "" Then
            Telerik.WinControls.RadMessageBox.Show("Keine Filterangaben vorhanden. Erstellen Sie einen neuen Filter!", "Information")
            Exit Sub
        End If
        Dim FilterName As String = ""
' The loop returns here after a duplicate name and ends when the name is new or the entered name
' is empty.
Start_a:
        'Aufruf der Eingabemaske Filtername
        Dim message As String = "Bitte einen Filternamen eingeben (z. B. Weihnachten 2022 o.ä.):"
        Dim title As String = "Filtername"
        Dim result As DialogResult = InputBox.ShowDialog(title, message, "", FilterName, True)
        If FilterName = "" Then
            Telerik.WinControls.RadMessageBox.Show("Filtername nicht eingegeben!", "Information")
            Exit Sub
        End If
        ' Backslashes and single quotes are doubled so the value fits inside a single-quoted MySQL
        ' literal. The stored name is the title plus " - " plus the entry, so "Weihnachten" under
        ' a title "Firmenspender" is looked up as "Firmenspender - Weihnachten".
        Dim idx As String = oDBClasses.feldreadMySQL("Benutzerfilter", "Filtername", "'" & Replace(Replace(whz & " - " & FilterName, "\", "\\"), "'", "''") & "'", "id")
        ' An empty id means no filter with that name exists yet, so it is inserted; otherwise the
        ' user is asked for another name.
        If idx = "" Then
            sql = "INSERT Benutzerfilter (Filtername,Filter,Status) VALUES('" & Replace(Replace(whz & " - " & FilterName, "\", "\\"), "'", "''") & "','" & Replace(Replace(flt, "\", "\\"), "'", "''") & "','aktiv')"
            ' ExecSQLSQLMySql returns an error text, and an empty result is treated as success.
            Err = oDBClasses.ExecSQLSQLMySql(sql)
            If Err <> "" Then
                Telerik.WinControls.RadMessageBox.Show(Err, "Information")
            Else
                Telerik.WinControls.RadMessageBox.Show("Ihre Filterangaben wurden unter '" & whz & " - " & FilterName & "' gespeichert. Der Filter kann in der Verwaltung bearbeitet werden.", "Information")
            End If
        Else
            Telerik.WinControls.RadMessageBox.Show("Der Filtername '" & whz & " - " & FilterName & "' existiert bereits. Bitte einen neuen Namen vergeben.", "Information")
            GoTo Start_a
        End If

    End Sub

    Private Sub RadMenuItem8_Click(sender As Object, e As EventArgs) Handles RadMenuItem8.Click
        Dim message As String
        Dim title As String
        Dim filtereintrag As String
        Dim filter As String
        Dim cVar As String

        filtereintrag = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink1'", "Alias_Inhalt")
        cVar = ""
        message = "Bitte wählen Sie einen Filternamen aus:"
        title = "Filtername auswählen"
        ' The chosen entry is read back from cVar. The list is offered under the current
        ' configured title, which matches the prefix RadMenuItem6_Click puts on the names it
        ' saves.
        Dim result As DialogResult = InputBoxFilter.ShowDialog(title, message, filtereintrag, cVar, True)
        filter = cVar
        If filter = "" Then
            Telerik.WinControls.RadMessageBox.Show("Kein Filtername ausgewählt", "Information")
            Exit Sub
        End If
        RadGridView10.SuspendLayout()
        ' cVar is passed straight in as the id key, so the stored Filter text is looked up by id
        ' and used as the BindingSource filter expression.
        FirmenspenderabfrageBindingSource.Filter = oDBClasses.feldreadMySQL("Benutzerfilter", "id", filter, "Filter")
        RadGridView10.MasterTemplate.CaseSensitive = False
        RadGridView10.DataSource = FirmenspenderabfrageBindingSource
        RadGridView10.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink1'", "Alias_Inhalt") & " (" & RadGridView10.RowCount.ToString & ")"
        oDBClasses.RemoveKontakteMySQL(RadGridView10, "Firmenspenderabfrage", MainForm1.splist, "KontaktNr", "Auswertungslink1")
        RadGridView10.Refresh()
        RadGridView10.ResumeLayout()
        ' Saving is switched off after a saved filter is loaded.
        RadMenuItem6.Enabled = False
    End Sub

    Private Sub RadMenuItem5_Click(sender As Object, e As EventArgs) Handles RadMenuItem5.Click

        Dim message As String
        Dim title As String
        Dim filtereintrag As String
        Dim sql As String

        filtereintrag = ""
        message = "Bitte legen Sie die Filterbedingungen fest:"
        title = "Filter"
        Dim result As DialogResult = FilterBox.ShowDialog(title, message, "", filtereintrag, True)
        ' DFilter keeps the dialog result even when it is empty, and an empty result cancels the
        ' handler before any query runs.
        DFilter = filtereintrag
        If filtereintrag = "" Then
            Exit Sub
        End If
        Dim rs As DataSet
        Dim oleDbD As MySqlDataAdapter

        oleConn1 = Nothing
        ' The connection string contains the placeholders XXX, YYY, ZZZ and PPP, which are
        ' replaced by the server, database name, port and password from LoginForm1.
        oleConn1 = New MySqlConnection(
                         Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))

        oleConn1.Open()
        Try

        ' Conditions written as "ID IN" are rewritten to "KontaktID IN" because the query selects
        ' from Spenden by KontaktID. UNION returns each KontaktID only once.
        sql = "Select KontaktID from Spenden WHERE " & Replace(DFilter, "ID IN", "KontaktID IN") &
                  " Union Select KontaktID from Spenden WHERE " & Replace(DFilter, "ID IN", "KontaktID IN")

        ' This constructor takes a connection string, so the adapter uses its own connection and
        ' not the oleConn1 instance that was opened above.
        oleDbD = New MySqlDataAdapter(sql, oleConn1.ConnectionString)
        rs = New DataSet
        oleDbD.Fill(rs)
        Dim dt As New DataTable
        dt = rs.Tables(0)
        ' When no donation matches, DFilter is reset and the grid keeps its current filter; the
        ' Finally block also runs on this Exit Sub.
        If dt.Rows.Count = 0 Then
            Telerik.WinControls.RadMessageBox.Show("Abfrage ergibt 0 Datensätze. Korrigieren Sie die Auswahl!", "Information")
            DFilter = ""
            oleConn1.Close()
            Exit Sub
        End If

        ' Each matching KontaktID is appended followed by a comma; after the list, ")" and
        ' MainForm1.DFilter1 are added, and the result becomes the BindingSource filter.
        fil = "( KontaktNr in ("
        ' The form-level field jk is used as the loop counter.
        For jk = 0 To dt.Rows.Count - 1
            fil = fil & Trim(dt.Rows(jk).Item("KontaktID").ToString) & ","
        Next

        fil = fil & ")" & MainForm1.DFilter1

        Finally
            oleConn1.Close()
        End Try
        ' The filter is applied only after the Try block, so a failure in the query leaves the
        ' previous filter in place.
        FirmenspenderabfrageBindingSource.Filter = fil
        RadGridView10.MasterTemplate.CaseSensitive = False
        RadGridView10.DataSource = FirmenspenderabfrageBindingSource
        RadGridView10.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink1'", "Alias_Inhalt") & " (" & RadGridView10.RowCount.ToString & ")"

        oDBClasses.RemoveKontakteMySQL(RadGridView10, "Firmenspenderabfrage", MainForm1.splist, "KontaktNr", "Auswertungslink1")
        RadGridView10.Refresh()

    End Sub
    Private Sub RadGridView10_CommandCellClick(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView10.CommandCellClick

        Dim commandBuilderDV As New MySqlCommandBuilder
        Dim dA4 As New MySqlDataAdapter
        Dim dtt As New DataTable
        Dim Err, Sql As String

        ' Only clicks in the "Ändern" column act; other command cells are ignored.
        If e.Column.HeaderText = "Ändern" Then
            Cursor = Cursors.WaitCursor
            ' The contact number is handed over through MainForm1, and ShowDialog blocks until
            ' Kontaktsingle closes, so the reload below sees any edits made there.
            MainForm1.Kontaktbearbeitung = e.Value.ToString
            Kontaktsingle.ShowDialog()
            RadGridView10.SuspendLayout()
            Err = ""
            ' After the edit, the grid is refilled from Firmenspenderabfrage with this explicit
            ' column list through the form's BindingSource and dataset.
            Sql = "SELECT ID, KontaktNr, Firma, Anr_Titel, Name, Adresse, PLZ, Ort, Land, Betrag, Betrag_in_Worten, Bezahlt, Tag_der_Zuwendung, Zahlungsmethode, Kontoinhaber, IBAN, Spendenbesch_am, Bemerkungen, Bezeichnung, Spendenart, Zweck, Notiz, Email, Tel_gesch, Tel_priv, Mobil, Fax, Webseite, CuraPatNr, Angeh_Name, Kampagne, Einrichtung FROM Firmenspenderabfrage"
            oDBClasses.Load_RadDatagridMySql(Sql, RadGridView10, dtt, Me.PELDATECDataSet1, oleConn1, dA4, Err, commandBuilderDV, FirmenspenderabfrageBindingSource)
            oDBClasses.RemoveKontakteMySQL(RadGridView10, "Firmenspenderabfrage", MainForm1.splist, "KontaktNr", "Auswertungslink1")
            RadGridView10.Refresh()
            RadGridView10.ResumeLayout()
            Me.Cursor = Cursors.Default
        Else

        End If

    End Sub

    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView10_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
