Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports Telerik.WinControls.Export
Imports System.ComponentModel
Imports System.Configuration
Imports Devart.Data.MySql
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports System.Text
''' <summary>
''' Loads company donation records from MySQL into a Telerik grid, sorted newest donation first and,
''' for any area other than "ALLGEMEIN", limited to contacts whose Landesverband or Arbeitskreis
''' matches the user's area. Rows can be narrowed three ways: a filter dialog whose WHERE clause is
''' turned into a contact-number list held in fil, the grid's own filter descriptors, and saved
''' filters read from the Benutzerfilter table. Ausanzahl merges fil with the grid filter into the
''' binding source filter and counts distinct contacts into ianz, which labels the print menu and
''' drives the warning before mass letters. Printing hands the distinct contact list to SerWordForm1
''' through MainForm1.fil1. Exports write the grid itself, or the addresses of its contacts, as xlsx
''' or csv into the configured export directory.
''' </summary>
Public Class SerAuswahl1

    ''' <summary>
    ''' Shared helper used here for single-value configuration lookups (feldreadMySQL), SQL
    ''' execution, grid state handling and loading the address grid for exports.
    ''' </summary>
    Private oDBClasses As New DBClasses
    ''' <summary>
    ''' Opened on load and reopened by the filter dialog handler; the address exports also hand it
    ''' to Load_RadDatagridMySql.
    ''' </summary>
    Private oleConn1 As MySqlConnection
    ''' <summary>
    ''' DFilter keeps the raw WHERE clause from the filter dialog. fil stays Nothing until that
    ''' dialog yields at least one contact; once set, it is ANDed with every grid filter and blocks
    ''' saving filters.
    ''' </summary>
    Dim DFilter, fil As String
    ''' <summary>
    ''' jk is only a loop index; ianz is the distinct contact count from the last recount and is
    ''' checked against 100 before printing.
    ''' </summary>
    Dim jk, ianz As Integer
    ''' <summary>
    ''' Fills the "firmenspenderauswahl" table of PeldatecDataSet11 during load.
    ''' </summary>
    Public FirmenspenderauswahlabfrageTableAdapter1 As New MySqlDataAdapter

    Public FirmenspenderauswahlabfrageBindingSource1 As New BindingSource

    ''' <summary>
    ''' Prepares a value for a single-quoted MySQL literal by doubling backslashes and doubling
    ''' single quotes, e.g. Nord'Ost becomes Nord''Ost.
    ''' </summary>
    Private Function SqlText(ByVal wert As String) As String
        Return Replace(Replace(wert, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Runs once on opening: it sizes and hides the form, opens the connection, loads the data,
    ''' sets title and sort, does the first recount, applies stored grid settings, and only then
    ''' makes the form visible.
    ''' </summary>
    Private Sub SerAuswahl1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Location = New System.Drawing.Point(0, 0)
        Me.Width = 1430
        ' The height comes from the "height2" app setting as a string; a missing or non-numeric
        ' value makes this assignment throw.
        Me.Height = ConfigurationManager.AppSettings.Item("height2")
        ' The form stays invisible at opacity 0 while loading and is set back to 1 as the last
        ' step.
        Me.Opacity = 0

        Me.Cursor = Cursors.WaitCursor

        Me.MdiParent = MainForm1

        MainForm1.SerW(1) = True

        Me.RadGridView10a.Location = New System.Drawing.Point(0, 27)

        Me.RadGridView10a.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.RadGridView10a.Width = 1429
        Me.RadGridView10a.Height = ConfigurationManager.AppSettings.Item("height3")
        Me.RadGridView10a.AutoScroll = True
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None

        Me.RadGridView10a.AllowEditRow = False

        RadGridView10a.MasterTemplate.CaseSensitive = False ' Dadurch wird die Suche case-insensitive

        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None

        Me.FormElement.TitleBar.Visibility = ElementVisibility.Collapsed
        Me.FormElement.TitleBar.BorderPrimitive.Visibility = ElementVisibility.Collapsed
        Me.FormElement.TitleBar.MaxSize = New System.Drawing.Size(0, 0)

        ' Öffnen der Connection
        oleConn1 = Nothing
        ' The connection string setting holds placeholders XXX, YYY, ZZZ and PPP, which are
        ' replaced by the server, database name, port and password kept on LoginForm1.
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()

        ' Area comparison is case-insensitive on both sides; the area text is trimmed and escaped
        ' with SqlText before being embedded twice in the subquery.
        If UCase(MainForm1.Bereich) <> "ALLGEMEIN" Then
            FirmenspenderauswahlabfrageTableAdapter1.SelectCommand = New MySqlCommand("SELECT * FROM firmenspenderauswahl where KontaktNr IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "'))) ", oleConn1)
        Else
            FirmenspenderauswahlabfrageTableAdapter1.SelectCommand = New MySqlCommand("SELECT * FROM firmenspenderauswahl", oleConn1)
        End If
        ' Loads the rows into the dataset table that the binding source below is then pointed at,
        ' starting with no filter.
        FirmenspenderauswahlabfrageTableAdapter1.Fill(Me.PeldatecDataSet11, "firmenspenderauswahl")

        FirmenspenderauswahlabfrageBindingSource1.DataMember = "firmenspenderauswahl"
        FirmenspenderauswahlabfrageBindingSource1.DataSource = Me.PeldatecDataSet11
        FirmenspenderauswahlabfrageBindingSource1.Filter = Nothing


        ' Title is the configured alias text followed by "-Firmen: Spenden(r) (" and the grid row
        ' count, e.g. alias "Verein" with 42 rows gives "Verein-Firmen: Spenden(r) (42)"; each
        ' filter change rebuilds it the same way.
        RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") + "-Firmen: Spenden(r) (" + Me.RadGridView10a.RowCount.ToString + ")"
        ' Clearing selection and the current row leaves no record preselected when the form opens.
        RadGridView10a.ClearSelection()
        RadGridView10a.CurrentRow = Nothing

        RadGridView10a.MasterTemplate.CaseSensitive = False ' Dadurch wird die Suche case-insensitive

        ' Any earlier sort is removed so that only the descending sort on Tag_der_Zuwendung
        ' applies.
        RadGridView10a.MasterTemplate.SortDescriptors.Clear()

        Dim sortDescriptor10 As New [SortDescriptor]()
        sortDescriptor10.PropertyName = "Tag_der_Zuwendung"
        sortDescriptor10.Direction = ListSortDirection.Descending

        RadGridView10a.MasterTemplate.SortDescriptors.Add(sortDescriptor10)

        ' First recount so the print menu shows the contact count from the start.
        Ausanzahl()

        RadGridView10a.TableElement.ScrollToRow(0)
        ' Called after the sort is set, passing the grid, the key "Firmenspenderauswahl" and the
        ' current user.
        oDBClasses.TabmgrMySQL(RadGridView10a, "Firmenspenderauswahl", MainForm1.User)
        RadGridView10a.Refresh()
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Paints header cells and group header cells light gray; data cells keep their normal look.
    ''' </summary>
    Private Sub RadGridView10a_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView10a.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is Telerik.WinControls.UI.GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    ''' <summary>
    ''' After each data binding, every column whose exact type is GridViewDateTimeColumn is shown as
    ''' day.month.year without a time part.
    ''' </summary>
    Private Sub RadGridView10a_DataBindingComplete(sender As Object, e As GridViewBindingCompleteEventArgs) Handles RadGridView10a.DataBindingComplete
        Dim z As Integer
        For z = 0 To RadGridView10a.Columns.Count - 1
            If RadGridView10a.Columns(z).GetType = GetType(Telerik.WinControls.UI.GridViewDateTimeColumn) Then
                CType(RadGridView10a.Columns(z), GridViewDateTimeColumn).FormatString = "{0:dd.MM.yyyy}"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Exports the grid as currently filtered and sorted to an xlsx file. The file name is docpath
    ''' plus the alias with "/" and "." turned into "_", then "_Firmen_" and the current time with
    ''' spaces turned into "_", dots and colons removed and slashes turned into "_". docpath is
    ''' concatenated directly, so it has to end with a path separator.
    ''' </summary>
    Private Sub RadMenuItem12_Click(sender As Object, e As EventArgs) Handles RadMenuItem12.Click

        Me.Cursor = Cursors.WaitCursor

        ' The export directory is created first when it does not exist yet, so the export can
        ' write into it.
        If Not IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' The title is refreshed before exporting so the file carries the current row count.
        RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") + "-Firmen: Spenden(r) (" + Me.RadGridView10a.RowCount.ToString + ")"
        Dim pfad As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_Firmen_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") + ".xlsx"

        'Grid to Stream.
        Dim exporter As New GridViewSpreadStreamExport(RadGridView10a)
        ' Keeps the grid's colors and formatting in the spreadsheet.
        exporter.ExportVisualSettings = True

        'Run stream export
        exporter.RunExport(pfad, New SpreadStreamExportRenderer())

        MessageBox.Show("Der Export nach " + pfad + " ist beendet!")

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem14_Click(sender As Object, e As EventArgs) Handles RadMenuItem14.Click
        ' CSV

        Dim exporter As New ExportToCSV(RadGridView10a)
        ' pfad is built without an extension because the exporter adds it from FileExtension; this
        ' is why the message appends ".csv" itself.
        Dim pfad As String

        Me.Cursor = Cursors.WaitCursor

        If Not IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        pfad = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_Firmen_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_")

        ' Summary rows are written too, and the file is encoded as UTF-8.
        exporter.SummariesExportOption = SummariesOption.ExportAll
        exporter.FileExtension = "csv"
        exporter.Encoding = New UTF8Encoding()
        exporter.RunExport(pfad)
        MessageBox.Show("Der Export nach " + pfad + ".csv ist beendet!")
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Applies a filter built in FilterBox. The returned WHERE clause is run against Spenden to
    ''' collect contact IDs, which become the fil expression on the binding source. Cancel or an
    ''' empty clause exits and keeps the current filter. An empty result clears DFilter but leaves
    ''' fil as it was.
    ''' </summary>
    Private Sub RadMenuItem5_Click(sender As Object, e As EventArgs) Handles RadMenuItem5.Click

        Dim XspenderauswahlabfrageTableAdapter1 As MySqlDataAdapter
        Dim XspenderauswahlabfrageBindingSource1 As BindingSource
        Dim dsZ As DataSet
        Dim dtaZ As DataTable

        Dim Titel As String
        Dim Befehl As String

        Dim Hilfsstring As String = ""
        Titel = "Bitte legen Sie die Filterbedingungen fest:"

        Select Case FilterBox.ShowDialog("Filter", Titel, "", Hilfsstring, True)
            Case System.Windows.Forms.DialogResult.OK
            Case System.Windows.Forms.DialogResult.Cancel
                Exit Sub
        End Select

        DFilter = Hilfsstring
        If Hilfsstring = "" Then Exit Sub
        If oleConn1 IsNot Nothing Then oleConn1.Close()

        ' Öffnen der Connection 
        oleConn1 = Nothing
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()

        ' "ID IN" in the dialog clause is rewritten to "KontaktID IN" to fit the Spenden column.
        ' Both halves of the UNION are identical, and UNION drops duplicate rows, so each
        ' KontaktID comes back once.
        Befehl = "Select KontaktID from Spenden WHERE " + Replace(DFilter, "ID IN", "KontaktID IN") + " Union Select KontaktID from Spenden WHERE " + Replace(DFilter, "ID IN", "KontaktID IN")

        ' The adapter receives only the connection string, so Fill opens and closes its own
        ' connection instead of using oleConn1.
        XspenderauswahlabfrageTableAdapter1 = New MySqlDataAdapter(Befehl, oleConn1.ConnectionString)

        dsZ = New DataSet
        XspenderauswahlabfrageTableAdapter1.Fill(dsZ)

        dtaZ = New DataTable

        dtaZ = dsZ.Tables(0)

        If dtaZ.Rows.Count = 0 Then
            RadMessageBox.Show("Abfrage ergibt 0 Datensätze. Korrigieren Sie die Auswahl!", "Information")
            DFilter = ""
            oleConn1.Close()
            Exit Sub
        End If

        ' Example: KontaktIDs 5 and 9 give "( KontaktNr in (5,9," and then, after TrimEnd and the
        ' closing parenthesis, "( KontaktNr in (5,9)", followed by MainForm1.DFilter1.
        fil = "( KontaktNr in ("

        For jk = 0 To dtaZ.Rows.Count - 1
            fil += Trim(dtaZ.Rows(jk).Item("KontaktID").ToString) + ","
        Next
        fil = fil.TrimEnd(","c) + ")" + MainForm1.DFilter1

        oleConn1.Close()

        ' The contact filter replaces any previous binding source filter; rebinding the grid then
        ' makes RowCount and the title reflect it.
        Me.FirmenspenderauswahlBindingSource.Filter = fil
        RadGridView10a.MasterTemplate.CaseSensitive = False ' Dadurch wird die Suche case-insensitive
        RadGridView10a.DataSource = FirmenspenderauswahlBindingSource

        RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") + "-Firmen: Spenden(r) (" + Me.RadGridView10a.RowCount.ToString + ")"
        RadGridView10a.Refresh()

        ' Ausanzahl adds any active grid filter to fil and recounts the distinct contacts.
        Ausanzahl()

    End Sub

    ''' <summary>
    ''' Starts serial letters for the distinct contacts currently shown. The binding filter is first
    ''' brought in line with the grid filter as in Ausanzahl. More than 100 letters need the answer
    ''' "J" (any case) to continue. The contact list goes to MainForm1.fil1 before SerWordForm1
    ''' opens modally.
    ''' </summary>
    Private Sub RadMenuItem6_Click(sender As Object, e As EventArgs) Handles RadMenuItem6.Click

        If RadGridView10a.FilterDescriptors.Expression <> "" Then
            If Not IsNothing(fil) Then
                Me.FirmenspenderauswahlBindingSource.Filter = fil & " and " & Me.RadGridView10a.FilterDescriptors.Expression
            Else
                Me.FirmenspenderauswahlBindingSource.Filter = Me.RadGridView10a.FilterDescriptors.Expression
            End If

            Me.RadGridView10a.MasterTemplate.CaseSensitive = False ' Dadurch wird die Suche case-insensitive
            Me.RadGridView10a.DataSource = Me.FirmenspenderauswahlBindingSource
            RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") + "-Firmen: Spenden(r) (" + Me.RadGridView10a.RowCount.ToString + ")"
            RadGridView10a.Refresh()

            Ausanzahl()

        End If


        If ianz > 100 Then
            Dim Resp As DialogResult
            Dim Hilfsstring As String = ""
            Dim Titel, Befehl As String

            Titel = "Achtung! " & ianz & " Briefe werden erzeugt. Wollen Sie fortfahren?"
            Resp = JNInputBox.ShowDialog("Mit dem Druck fortfahren", Titel, "", Hilfsstring, True)

            Befehl = Hilfsstring
            Select Case UCase(Befehl)
                Case "J"
                    'fortfahren
                Case Else
                    Exit Sub ' jetzt nix machen
            End Select
        End If


        Dim ik As Integer = 0, li As String = ""
        For i = 0 To (RadGridView10a.RowCount - 1)
            ' Dedup works in two steps: comparing with ik skips a contact equal to the one added
            ' last, and the InStr search for " n," catches repeats that are not adjacent. The
            ' leading space and trailing comma keep 5 from matching inside " 15,".
            If CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value) <> ik Then
                If InStr(li, " " & RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString & ",") = 0 Then
                    li = li & " " & RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString & ","
                    ik = RadGridView10a.Rows(i).Cells("KontaktNr").Value
                End If
            End If
        Next

        ' Appending ")" and removing ",)" strips the last comma, e.g. " 5, 9," becomes " 5, 9";
        ' with no rows li is ")" and becomes "NULL".
        li = li + ")"
        li = Replace(li, ",)", "")
        If li = ")" Then li = "NULL"

        MainForm1.fil1 = li


        Me.Cursor = Cursors.WaitCursor
        SerWordForm1.ShowDialog()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Saves the grid's current filter expression under a name in Benutzerfilter with status
    ''' 'aktiv'. It refuses when a dialog-based filter (fil) is active or when the grid has no
    ''' filter. It asks again until the name is new; an empty name cancels.
    ''' </summary>
    Private Sub RadMenuItem8_Click(sender As Object, e As EventArgs) Handles RadMenuItem8.Click

        If Not IsNothing(fil) Then
            RadMessageBox.Show("Das Spendenfilterformular kann nicht mit oder ohne Einzelfilter gespeichert werden!", "Information")
            Exit Sub
        End If

        Dim Hilfsstring, Titel As String
        Dim Befehl, resp, feldin, filtername, wert As String

        filtername = RadGridView10a.FilterDescriptors.Expression
        wert = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt")

        If filtername = "" Then
            RadMessageBox.Show("Keine Filterangaben vorhanden. Erstellen Sie einen neuen Filter!", "Information")
            Exit Sub
        End If

        Dim Resp2 As DialogResult
        Dim Hilfsstring2 As String = ""

        While 1 = 1

            Titel = "Bitte einen Filternamen eingeben (z. B. Weihnachten 2022 o.ä.):"
            Resp2 = InputBox.ShowDialog("Filtername", Titel, "", Hilfsstring2, True)
            Befehl = Hilfsstring2

            If Befehl = "" Then
                RadMessageBox.Show("Filtername nicht eingegeben!", "Information")
                Exit Sub
            End If

            ' The stored name is the alias plus " - " plus the entered name; an empty id back from
            ' the lookup means no filter of that name exists yet.
            feldin = oDBClasses.feldreadMySQL("Benutzerfilter", "Filtername", "'" + SqlText(wert + " - " + Befehl) + "'", "id")
            If feldin = "" Then
                Befehl = "INSERT Benutzerfilter (Filtername,Filter,Status) VALUES('" + SqlText(wert + " - " + Befehl) + "','" + SqlText(filtername) + "','aktiv')"
                resp = oDBClasses.ExecSQLSQLMySql(Befehl)
                ' A non-empty string from ExecSQLSQLMySql is shown as the error, and the insert
                ' counts as failed.
                If resp <> "" Then
                    RadMessageBox.Show(resp, "Information")
                    Exit Sub
                End If
                RadMessageBox.Show("Ihre Filterangaben wurden unter '" + wert + " - " + Hilfsstring2 + "' gespeichert. Der Filter kann in der Verwaltung bearbeitet werden.", "Information")
                Exit While
            Else
                RadMessageBox.Show("Der Filtername '" + wert + " - " + Befehl + "' existiert bereits. Bitte einen neuen Namen vergeben.", "Information")
            End If
        End While


    End Sub

    ''' <summary>
    ''' Loads a saved filter: InputBoxFilter returns the chosen record id, whose Filter text
    ''' replaces the binding source filter as it stands; fil itself stays as it was. Layout is
    ''' suspended while the grid is rebound and the distinct contacts are counted, using the same
    ''' method as Ausanzahl.
    ''' </summary>
    Private Sub RadMenuItem10_Click(sender As Object, e As EventArgs) Handles RadMenuItem10.Click

        Dim Befehl As String
        Dim Titel As String
        Dim wert As String
        Dim Resp As DialogResult
        Dim Hilfsstring As String = ""


        wert = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt")
        Titel = "Bitte wählen Sie einen Filternamen aus:"
        Resp = InputBoxFilter.ShowDialog("Filtername auswählen", Titel, wert, Hilfsstring, True)

        Befehl = Hilfsstring
        If Befehl = "" Then
            RadMessageBox.Show("Kein Filtername ausgewählt", "Information")
            Exit Sub
        End If

        Me.RadGridView10a.SuspendLayout()

        Me.FirmenspenderauswahlBindingSource.Filter = oDBClasses.feldreadMySQL("Benutzerfilter", "id", Befehl, "Filter")
        RadGridView10a.MasterTemplate.CaseSensitive = False ' Dadurch wird die Suche case-insensitive
        RadGridView10a.DataSource = FirmenspenderauswahlBindingSource
        RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") + "-Firmen: Spenden(r) (" + Me.RadGridView10a.RowCount.ToString + ")"
        RadGridView10a.Refresh()

        Dim ik As Integer = 0, li As String = ""
        ianz = 0
        For i = 0 To (RadGridView10a.RowCount - 1)
            If CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value) <> ik Then
                If InStr(li, " " & RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString & ",") = 0 Then
                    ianz += 1
                    li = li & " " & RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString & ","
                    ik = RadGridView10a.Rows(i).Cells("KontaktNr").Value
                End If
            End If
        Next

        li = li + ")"
        li = Replace(li, ",)", "")

        ' ianz is an Integer; Trim turns it into text for the menu label, e.g. 3 gives "3
        ' Serienbrief(e) drucken".
        RadMenuItem6.Text = Trim(ianz) & " Serienbrief(e) drucken"

        Me.RadGridView10a.ResumeLayout()

        'Der Button für das Abspeichern ist zunächst geschlossen. Ein Einzelfilter kann gespeichert werden, wenn nachweisbar bei Gefahr gearbeitet wird (Sterbefälle o.ä.). 
        RadMenuItem8.Enabled = False

    End Sub

    ''' <summary>
    ''' Exports name and address fields from Kontaktliste for the distinct contacts in the grid to
    ''' xlsx. The data is loaded into RadGridView1 through Load_RadDatagridMySql, and that grid is
    ''' what gets exported.
    ''' </summary>
    Private Sub RadMenuItem13_Click(sender As Object, e As EventArgs) Handles RadMenuItem13.Click

        Dim sql2, pfad, li As String
        Dim ik As Integer
        Dim exporter As GridViewSpreadStreamExport
        Dim I As Integer

        Dim PeldatecDataSet11 As New DataSet
        Dim FirmenspenderauswahlTableAdapter1 As New MySqlDataAdapter
        Dim Firmenspenderauswahldt As New DataTable
        Dim FirmenspenderauswahlBindingSource As New BindingSource

        Dim Firmenspenderauswahlcbd As New MySqlCommandBuilder

        Dim sql3 As String

        Me.Cursor = Cursors.WaitCursor

        If Not IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        pfad = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + "Adressenexport_Firmen_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") + ".xlsx"

        ik = 0
        li = ""
        For I = 0 To (RadGridView10a.RowCount - 1)
            If CInt(RadGridView10a.Rows(I).Cells("KontaktNr").Value) <> ik Then
                If InStr(li, " " & RadGridView10a.Rows(I).Cells("KontaktNr").Value.ToString & ",") = 0 Then
                    li = li & " " & RadGridView10a.Rows(I).Cells("KontaktNr").Value.ToString & ","
                    ik = RadGridView10a.Rows(I).Cells("KontaktNr").Value
                End If
            End If
        Next

        ' With no rows, " NULL," becomes " NULL", so the query reads "ID IN ( NULL)", which
        ' matches no row and still runs.
        If li = "" Then li = " NULL,"
        li = li + ")"
        li = Replace(li, ",)", "")

        sql2 = "SELECT Anr_Titel as Anrede,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste WHERE ID IN (" + li + ") "

        ' The extra area restriction applies only when the area is not "ALLGEMEIN" and the license
        ' name equals this specific value; otherwise only the ID list limits the rows.
        If UCase(MainForm1.Bereich) <> "ALLGEMEIN" And MainForm1.Lizname = "TORSATEC" Then
            sql2 = "SELECT Anr_Titel as Anrede,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste WHERE ID IN (" + li + ") And id IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "')))"
        End If


        sql3 = ""

        ' sql3 is passed as an empty string and the adapter, command builder and binding source
        ' are fresh locals, so only RadGridView1 keeps the loaded addresses.
        oDBClasses.Load_RadDatagridMySql(sql2, RadGridView1, Firmenspenderauswahldt, PeldatecDataSet11, oleConn1, FirmenspenderauswahlTableAdapter1, sql3, Firmenspenderauswahlcbd, FirmenspenderauswahlBindingSource)

        exporter = New GridViewSpreadStreamExport(RadGridView1)
        exporter.ExportVisualSettings = True

        'Run stream export
        exporter.RunExport(pfad, New SpreadStreamExportRenderer())

        MessageBox.Show("Der Adressenexport nach " + pfad + " ist beendet!")
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' CSV version of the address export; unlike the xlsx version its query also returns the ID
    ''' column, and pfad has no extension because the exporter appends "csv".
    ''' </summary>
    Private Sub RadMenuItem15_Click(sender As Object, e As EventArgs) Handles RadMenuItem15.Click
        ' CSV
        Dim pfad, li As String
        Dim ik As Integer

        Dim exporter As ExportToCSV
        Dim I As Integer

        Dim PeldatecDataSet11 As New DataSet
        Dim FirmenspenderauswahlTableAdapter1 As New MySqlDataAdapter
        Dim Firmenspenderauswahldt As New DataTable
        Dim FirmenspenderauswahlBindingSource As New BindingSource

        Dim Firmenspenderauswahlcbd As New MySqlCommandBuilder

        Dim sql2, sql3 As String

        Me.Cursor = Cursors.WaitCursor

        If Not IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        pfad = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + "Adressenexport_Firmen_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_")


        ik = 0
        li = ""
        For I = 0 To (RadGridView10a.RowCount - 1)
            If CInt(RadGridView10a.Rows(I).Cells("KontaktNr").Value) <> ik Then
                If InStr(li, " " & RadGridView10a.Rows(I).Cells("KontaktNr").Value.ToString & ",") = 0 Then
                    li = li & " " & RadGridView10a.Rows(I).Cells("KontaktNr").Value.ToString & ","
                    ik = RadGridView10a.Rows(I).Cells("KontaktNr").Value
                End If
            End If
        Next

        If li = "" Then li = " NULL,"
        li = li + ")"
        li = Replace(li, ",)", "")

        sql2 = "SELECT ID,Anr_Titel as Anrede,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste WHERE ID IN (" + li + ") "

        If UCase(MainForm1.Bereich) <> "ALLGEMEIN" And MainForm1.Lizname = "TORSATEC" Then
            sql2 = "SELECT ID,Anr_Titel as Anrede,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz as `Adr-Zusatz`,PLZ,Ort,Land,Email from Kontaktliste WHERE ID IN (" + li + ") And id IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "')))"
        End If

        sql3 = ""

        oDBClasses.Load_RadDatagridMySql(sql2, RadGridView1, Firmenspenderauswahldt, PeldatecDataSet11, oleConn1, FirmenspenderauswahlTableAdapter1, sql3, Firmenspenderauswahlcbd, FirmenspenderauswahlBindingSource)

        'CSV
        exporter = New ExportToCSV(RadGridView1)

        exporter.SummariesExportOption = SummariesOption.ExportAll
        exporter.FileExtension = "csv"
        exporter.Encoding = New UTF8Encoding()
        exporter.RunExport(pfad)
        MessageBox.Show("Der Adressenexport nach " + pfad + ".csv ist beendet!")

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Syncs the binding source filter with the grid's filter descriptors, ANDed with fil when that
    ''' is set, and recomputes ianz and the print menu label. When the grid has no filter
    ''' expression, the binding source filter is left as it was and only the count is redone over
    ''' the rows shown.
    ''' </summary>
    Private Sub Ausanzahl()

        If RadGridView10a.FilterDescriptors.Expression <> "" Then
            If Not IsNothing(fil) Then
                Me.FirmenspenderauswahlBindingSource.Filter = fil + " and " + Me.RadGridView10a.FilterDescriptors.Expression
            Else
                Me.FirmenspenderauswahlBindingSource.Filter = Me.RadGridView10a.FilterDescriptors.Expression
            End If
            Me.RadGridView10a.MasterTemplate.CaseSensitive = False ' Dadurch wird die Suche case-insensitive
            Me.RadGridView10a.DataSource = Me.FirmenspenderauswahlBindingSource
            RadGridView10a.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt") + "-Firmen: Spenden(r) (" + Me.RadGridView10a.RowCount.ToString + ")"
            RadGridView10a.Refresh()
        End If

        ' ianz is reset before counting, so the label always reflects the rows visible now; li is
        ' built only to detect duplicates.
        Dim ik As Integer = 0, li As String = ""
        ianz = 0
        For i = 0 To (RadGridView10a.RowCount - 1)
            If CInt(RadGridView10a.Rows(i).Cells("KontaktNr").Value) <> ik Then
                If InStr(li, " " & RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString & ",") = 0 Then
                    ianz += 1
                    li = li & " " & RadGridView10a.Rows(i).Cells("KontaktNr").Value.ToString & ","
                    ik = RadGridView10a.Rows(i).Cells("KontaktNr").Value
                End If
            End If
        Next

        li = li + ")"
        li = Replace(li, ",)", "")
        RadMenuItem6.Text = Trim(ianz) & " Serienbrief(e) drucken"

    End Sub

    ''' <summary>
    ''' Every change to the grid's filters triggers a recount, so the title and print label follow
    ''' what the user sees.
    ''' </summary>
    Private Sub RadGridView10a_FilterChanged(sender As Object, e As GridViewCollectionChangedEventArgs) Handles RadGridView10a.FilterChanged
        Ausanzahl()
    End Sub

End Class
