Imports System.Configuration
Imports Devart.Data.MySql
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Export
''' <summary>
''' Form listing the Spenderabfrage data in a grid, with an edit button per row, Excel and CSV
''' export, and filters that can be saved to, loaded from, or built against the Benutzerfilter and
''' Spenden tables. Every path that reloads or refilters the grid ends by rebuilding the title and
''' calling RemoveKontakteMySQL with MainForm1.splist.
''' </summary>
Public Class Auswertungslink2
    Dim oDBClasses As New DBClasses
    ''' <summary>
    ''' Created and opened in RadMenuItem4_Click, and also handed to Load_RadDatagridMySql after an
    ''' edit.
    ''' </summary>
    Private oleConn1 As MySqlConnection
    ''' <summary>
    ''' Condition text last returned by FilterBox. It is cleared when that condition matches no
    ''' Spenden rows.
    ''' </summary>
    Dim DFilter As String
    ''' <summary>
    ''' KontaktNr filter built by RadMenuItem4_Click. It is set only there and never reset, so once
    ''' set it blocks RadMenuItem6_Click from saving a filter for the rest of the form's life.
    ''' </summary>
    Dim fil As String
    ''' <summary>
    ''' Field used only as the loop counter in RadMenuItem4_Click.
    ''' </summary>
    Dim jk As Integer

    Public Sub New()
        InitializeComponent()
        ' Hooked here by hand because RadGridView11_CellFormatting has no Handles clause.
        AddHandler RadGridView11.CellFormatting, AddressOf RadGridView11_CellFormatting
    End Sub

    ''' <summary>
    ''' Sets up layout, data, sorting and the edit column while the form is fully transparent, then
    ''' shows it at the end so the half-built grid is never visible.
    ''' </summary>
    Private Sub Auswertungslink2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Location = New Point(0, 0)
        Width = 1430
        ' The AppSettings value is a string and relies on VB's implicit conversion to Integer. A
        ' missing or non-numeric entry fails here.
        Height = ConfigurationManager.AppSettings("height2")
        Opacity = 0.0#
        Cursor = Cursors.WaitCursor
        MdiParent = MainForm1
        MainForm1.Auswertung(2) = True
        RadGridView11.Location = New Point(0, 27)
        RadGridView11.Margin = New Padding(0, 0, 0, 0)
        RadGridView11.Width = 1429
        RadGridView11.Height = ConfigurationManager.AppSettings("height3")
        RadGridView11.AutoScroll = True
        FormBorderStyle = Windows.Forms.FormBorderStyle.None
        ' Cleared on open. The edit button later sets it to the row's KontaktNr before opening
        ' Kontaktsingle.
        MainForm1.Kontaktbearbeitung = ""
        Me.SpenderabfrageTableAdapter1.Fill(Me.PeldatecDataSet11.spenderabfrage)
        ' Title is the configured alias plus the current row count. For example, alias "Spender"
        ' with 120 rows gives "Spender (120)". It is rebuilt the same way after every refilter.
        RadGridView11.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink2'", "Alias_Inhalt") & " (" & RadGridView11.RowCount.ToString & ")"
        RadGridView11.ClearSelection()
        ' Leaves no row preselected after the fill.
        RadGridView11.CurrentRow = Nothing
        RadGridView11.MasterTemplate.CaseSensitive = False
        oDBClasses.TabmgrMySQL(RadGridView11, "Spenderabfrage", MainForm1.User)
        ' Cleared first so the only sort left is Tag_der_Zuwendung descending, newest first.
        RadGridView11.MasterTemplate.SortDescriptors.Clear()
        Dim sd As SortDescriptor = New SortDescriptor()
        sd.PropertyName = "Tag_der_Zuwendung"
        sd.Direction = System.ComponentModel.ListSortDirection.Descending
        RadGridView11.MasterTemplate.SortDescriptors.Add(sd)
        Dim commandColumn1 = New GridViewCommandColumn()
        commandColumn1.Name = "CommandColumn11_1"
        commandColumn1.UseDefaultText = True
        ' With UseDefaultText on and an empty text, the button shows only the edit image.
        commandColumn1.DefaultText = ""
        ' Image.FromFile throws if images/edit.png is missing under the startup folder, which
        ' aborts the load.
        commandColumn1.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
        commandColumn1.TextAlignment = ContentAlignment.MiddleCenter
        commandColumn1.ImageAlignment = ContentAlignment.MiddleCenter
        ' Binding the column to KontaktNr makes e.Value in RadGridView11_CommandCellClick the
        ' contact number.
        commandColumn1.FieldName = "KontaktNr"
        ' RadGridView11_CommandCellClick matches on this header text, so both must change
        ' together.
        commandColumn1.HeaderText = "Ändern"
        commandColumn1.Width = 50
        RadGridView11.MasterTemplate.Columns.Add(commandColumn1)
        RadGridView11.TableElement.ScrollToRow(0)
        oDBClasses.RemoveKontakteMySQL(RadGridView11, "Spenderabfrage", MainForm1.splist, "KontaktNr", "Auswertungslink2")
        RadGridView11.Refresh()
        Cursor = Cursors.Default
        Focus()
        Opacity = 1.0#
    End Sub

    ''' <summary>
    ''' Header and group cells are painted light gray, while ordinary cells are left as they are.
    ''' </summary>
    Private Sub RadGridView11_ViewCellFormatting1(ByVal sender As Object, ByVal e As CellFormattingEventArgs) Handles RadGridView11.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub
    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Cursor = Cursors.WaitCursor
        ' The export folder comes from the Konfiguration row named 'Exportpfad' and is created if
        ' missing. The file name is appended to it with no separator, so the stored path needs a
        ' trailing one.
        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' In the alias, "/" and "." become "_", so "A/B.C" becomes "A_B_C". The timestamp
        ' Now.ToString loses ".", ":" and "/" and has spaces turned into "_". Under a "dd.MM.yyyy
        ' HH:mm:ss" culture that yields "ddMMyyyy_HHmmss".
        Dim docpath As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink2'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" &
                            Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"
        Dim exportAsXlsx As New GridViewSpreadStreamExport(RadGridView11)
        ' Carries the grid's formatting into the workbook.
        exportAsXlsx.ExportVisualSettings = True
        exportAsXlsx.RunExport(docpath, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " & docpath & " ist beendet!")
        Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim exporter As New Telerik.WinControls.UI.Export.ExportToCSV(RadGridView11)
        Dim fileName As String
        Cursor = Cursors.WaitCursor
        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' Same naming scheme as the Excel export but without an extension. The exporter adds it
        ' through FileExtension, which is why the message below appends ".csv".
        fileName = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink2'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" &
                                       Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        exporter.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.ExportAll
        exporter.FileExtension = "csv"
        exporter.Encoding = New System.Text.UTF8Encoding
        exporter.RunExport(fileName)
        MessageBox.Show("Der Export nach " & fileName & ".csv ist beendet!")
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Doubles backslashes, then single quotes, for embedding in a quoted MySQL literal. For
    ''' example, a'b\c becomes a''b\\c.
    ''' </summary>
    Private Function SqlText(ByVal text As String) As String
        Return Replace(Replace(text, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Saves the grid's own filter expression under "alias - name", for example "Spender - Winter".
    ''' An existing name sends the user back to the prompt at Lab1, and an empty name ends the loop.
    ''' </summary>
    Private Sub RadMenuItem6_Click(sender As Object, e As EventArgs) Handles RadMenuItem6.Click
        If Not IsNothing(fil) Then
            RadMessageBox.Show("Das Spendenfilterformular kann nicht mit oder ohne Einzelfilter gespeichert werden!", "Information")
            Exit Sub
        End If
        Dim msg As String
        Dim msq As String
        ' The expression is empty when no column filter is set in the grid, and saving is refused
        ' then.
        Dim fl As String = RadGridView11.FilterDescriptors.Expression
        Dim afilt As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink2'", "Alias_Inhalt")
        If fl = "" Then
            RadMessageBox.Show("Keine Filterangaben vorhanden. Erstellen Sie einen neuen Filter!", "Information")
            Exit Sub
        End If
        Dim fin As String = ""
Lab1:   Dim Message As String = "Bitte einen Filternamen eingeben (z. B. Weihnachten 2022 o.ä.):"
        Dim Result1 As DialogResult = InputBox.ShowDialog("Filtername", Message, "", fin, True)
        If fin = "" Then
            RadMessageBox.Show("Filtername nicht eingegeben!", "Information")
            Exit Sub
        End If
        ' An empty id result is taken to mean the name is not in Benutzerfilter yet.
        If (oDBClasses.feldreadMySQL("Benutzerfilter", "Filtername", "'" & SqlText(afilt & " - " & fin) & "'", "id")) = "" Then
            msq = "INSERT Benutzerfilter (Filtername,Filter,Status) VALUES('" & SqlText(afilt & " - " & fin) & "','" & SqlText(fl) & "','" & "aktiv" & "')"
            msg = oDBClasses.ExecSQLSQLMySql(msq)
            ' A non-empty return from ExecSQLSQLMySql is treated as an error message and stops
            ' before the success notice.
            If msg <> "" Then
                RadMessageBox.Show(msg, "Information")
                Exit Sub
            End If
            RadMessageBox.Show("Ihre Filterangaben wurden unter '" & afilt & " - " & fin & "' gespeichert. Der Filter kann in der Verwaltung bearbeitet werden.", "Information")
        Else
            RadMessageBox.Show("Der Filtername '" & afilt & " - " & fin & "' existiert bereits. Bitte einen neuen Namen vergeben.", "Information")
            GoTo Lab1
        End If

    End Sub

    Private Sub RadMenuItem8_Click(sender As Object, e As EventArgs) Handles RadMenuItem8.Click
        Dim fin As String = ""
        Dim asfilt As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink2'", "Alias_Inhalt")
        Dim Message As String = "Bitte wählen Sie einen Filternamen aus:"
        Dim Result1 As DialogResult = InputBoxFilter.ShowDialog("Filtername auswählen", Message, asfilt, fin, True)
        ' The filter text is read from Benutzerfilter with fin, unquoted, as the id value. It is
        ' applied to the binding source, not the grid, so it uses DataView syntax.
        Select Case fin
            Case Is = ""
                RadMessageBox.Show("Kein Filtername ausgewählt", "Information")
            Case Else
                RadGridView11.SuspendLayout()
                SpenderabfrageBindingSource.Filter = oDBClasses.feldreadMySQL("Benutzerfilter", "id", fin, "Filter")
                RadGridView11.MasterTemplate.CaseSensitive = False
                RadGridView11.DataSource = SpenderabfrageBindingSource
                RadGridView11.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink2'", "Alias_Inhalt") & " (" & RadGridView11.RowCount.ToString & ")"
                oDBClasses.RemoveKontakteMySQL(RadGridView11, "Spenderabfrage", MainForm1.splist, "KontaktNr", "Auswertungslink2")
                RadGridView11.Refresh()
                RadGridView11.ResumeLayout()
                ' Saving is switched off after a stored filter has been loaded.
                RadMenuItem6.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Turns a FilterBox condition on Spenden into a list of contact numbers. It queries the
    ''' matching KontaktIDs, then filters the grid to KontaktNr in that list, with
    ''' MainForm1.DFilter1 appended. If nothing matches, the grid is left unchanged.
    ''' </summary>
    Private Sub RadMenuItem4_Click(sender As Object, e As EventArgs) Handles RadMenuItem4.Click
        Dim fin As String = ""
        Dim Message As String = "Bitte legen Sie die Filterbedingungen fest:"
        Dim Result1 As DialogResult = FilterBox.ShowDialog("Filter", Message, "", fin, True)
        DFilter = fin
        If fin = "" Then Exit Sub
        oleConn1 = Nothing
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()
        Dim ds As DataSet
        Dim da As MySqlDataAdapter
        Dim dtb As DataTable
        Dim SQL As String
#Disable Warning BC42016
        ' "ID IN" in the condition is rewritten to "KontaktID IN" so the same text can run against
        ' Spenden.
        SQL = "Select KontaktID from Spenden WHERE " & Replace(DFilter, "ID IN", "KontaktID IN") & " Union Select KontaktID from Spenden WHERE " & Replace(DFilter, "ID IN", "KontaktID IN")
#Enable Warning BC42016
        Try
            ' The adapter is built from the connection string, so it manages its own connection,
            ' and the Finally block only closes oleConn1.
            da = New MySqlDataAdapter(SQL, oleConn1.ConnectionString)
            ds = New DataSet
            da.Fill(ds)
        Finally
            oleConn1.Close()
        End Try
        dtb = New DataTable
        dtb = ds.Tables(0)
        If dtb.Rows.Count = 0 Then
            RadMessageBox.Show("Abfrage ergibt 0 Datensätze. Korrigieren Sie die Auswahl!", "Information")
            DFilter = ""
        Else
            ' Each KontaktID is trimmed and added with a comma after it, then the list is closed
            ' and DFilter1 is appended.
            fil = "( KontaktNr in ("
            For jk = 0 To dtb.Rows.Count - 1
                fil = fil & Trim(dtb.Rows(jk).Item("KontaktID").ToString) & ","
            Next
            fil = fil & ")" & MainForm1.DFilter1
            oleConn1.Close()
            SpenderabfrageBindingSource.Filter = fil
            RadGridView11.MasterTemplate.CaseSensitive = False
            RadGridView11.DataSource = SpenderabfrageBindingSource
            RadGridView11.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink2'", "Alias_Inhalt") & " (" & RadGridView11.RowCount.ToString & ")"
            oDBClasses.RemoveKontakteMySQL(RadGridView11, "Spenderabfrage", MainForm1.splist, "KontaktNr", "Auswertungslink2")
            RadGridView11.Refresh()
        End If


    End Sub

    ''' <summary>
    ''' The edit button stores the row's KontaktNr in MainForm1.Kontaktbearbeitung for
    ''' Kontaktsingle. Because ShowDialog is modal, the reload waits until the dialog closes. The
    ''' grid is then reloaded from the full Spenderabfrage column list so the edits show up.
    ''' </summary>
    Private Sub RadGridView11_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView11.CommandCellClick
        Dim SQL As String
        Dim hdel As String
        Dim commandBuilder As MySqlCommandBuilder = New MySqlCommandBuilder()
        Dim adapter As MySqlDataAdapter = New MySqlDataAdapter()
        Dim dtb As DataTable = New DataTable()
        ' Only the "Ändern" header set in the load handler does anything. Other command columns
        ' fall through with no action.
        Select Case e.Column.HeaderText
            Case Is = "Ändern"
                Cursor = Cursors.WaitCursor
                MainForm1.Kontaktbearbeitung = e.Value.ToString
#Disable Warning BC42016
                Kontaktsingle.ShowDialog()
#Enable Warning BC42016
                RadGridView11.SuspendLayout()
                hdel = ""
                SQL = "SELECT ID, KontaktNr, Anr_Titel, Name, Firma, Adresse, PLZ, Ort, Land, Betrag, Betrag_in_Worten, Bezahlt, Tag_der_Zuwendung, Zahlungsmethode, Kontoinhaber, IBAN, Spendenbesch_am, Bemerkungen, Bezeichnung, Spendenart, Zweck, Notiz, Email, Tel_gesch, Tel_priv, Mobil, Fax, Webseite, CuraPatNr, Angeh_Name, Kampagne, Einrichtung" &
                      " FROM Spenderabfrage"
                oDBClasses.Load_RadDatagridMySql(SQL, RadGridView11, dtb, PeldatecDataSet11, oleConn1, adapter, hdel, commandBuilder, SpenderabfrageBindingSource)
                oDBClasses.RemoveKontakteMySQL(RadGridView11, "Spenderabfrage", MainForm1.splist, "KontaktNr", "Auswertungslink2")
                RadGridView11.Refresh()
                RadGridView11.ResumeLayout()
                Cursor = Cursors.Default
            Case Else

        End Select
    End Sub
    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView11_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
