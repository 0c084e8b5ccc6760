' Shows the rows of the Spendenaufrufe table in a Telerik grid inside the main MDI window, and
' lets the user open a contact for editing, export the grid to XLSX or CSV, save the current grid
' filter under a name, and reload the table with a saved filter. The form-level adapter, data set,
' table, command builder, connection and binding source are handed together to
' DBClasses.Load_RadDatagridMySql on load, after a saved filter is chosen and after a contact is
' edited, so every reload goes through the same instances. After each load the grid is passed to
' RemoveKontakteMySQL along with MainForm1.splist. SetFormatting_RadGridView24 addresses columns
' by field name, so it must run after a load.
Imports System.Configuration
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Partial Public Class Auswertungslink15
    Dim strSQL24 As String
    Dim DS_Counttext24 As String
    Dim dtCmd24 As New Devart.Data.MySql.MySqlDataAdapter
    Dim dtSet24 As New DataSet()
    Dim dataTable24 As New DataTable
    Dim cbldr24 As New Devart.Data.MySql.MySqlCommandBuilder
    Dim oleConn1 As Devart.Data.MySql.MySqlConnection
    Dim bSource As New BindingSource()
    ''' <summary>
    ''' Array bounds in VB are inclusive, so this holds 51 rows of 3 strings each: header caption,
    ''' display value for nulls, and a type name.
    ''' </summary>
    Dim defaultdata(50, 2) As String
    Dim oDBClasses As New DBClasses

    Public Sub New()
        InitializeComponent()
        ' The per-cell padding handler is attached here in code rather than with Handles, so it is
        ' active from construction onward.
        AddHandler RadGridView24.CellFormatting, AddressOf RadGridView24_CellFormatting
    End Sub

    Private Sub Auswertungslink15_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        Me.Width = 1430
        Me.Height = ConfigurationManager.AppSettings("height2")
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        ' Marks slot 15 of MainForm1.Auswertung as open; nothing in this class resets it.
        MainForm1.Auswertung(15) = True
        RadGridView24.Location = New Point(0, 27)
        RadGridView24.Margin = New Padding(0, 0, 0, 0)
        RadGridView24.Width = 1429
        RadGridView24.Height = ConfigurationManager.AppSettings("height3")
        RadGridView24.AutoScroll = True
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        ' Cleared here because CommandCellClick puts the clicked KontaktID into it before opening
        ' Kontaktsingle.
        MainForm1.Kontaktbearbeitung = ""

        RadGridView24.SuspendLayout()

        strSQL24 = "Select * from Spendenaufrufe"
        oDBClasses.Load_RadDatagridMySql(strSQL24, RadGridView24, dataTable24, dtSet24, oleConn1, dtCmd24, DS_Counttext24, cbldr24, bSource)

        ' The quotes are part of the argument, so the lookup value reaches the query as a string
        ' literal; the same Konfiguration lookup also prefixes export file names and saved filter
        ' names.
        RadGridView24.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink15'", "Alias_Inhalt")

        RadGridView24.ClearSelection()
        RadGridView24.CurrentRow = Nothing

        RadGridView24.MasterTemplate.CaseSensitive = False

        oDBClasses.TabmgrMySQL(RadGridView24, "Spendenaufrufe", MainForm1.User)

        ' Formatting runs after the load because it looks columns up by name; a column missing
        ' from the loaded data would make those lookups fail.
        SetFormatting_RadGridView24()

        ' Existing sort descriptors are cleared first so that newest-first by Datum is the only
        ' sort order.
        RadGridView24.MasterTemplate.SortDescriptors.Clear()
        Dim sort1 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor With {
            .PropertyName = "Datum",
            .Direction = System.ComponentModel.ListSortDirection.Descending
        }
        RadGridView24.MasterTemplate.SortDescriptors.Add(sort1)

        Dim cCol As New Telerik.WinControls.UI.GridViewCommandColumn
        With cCol
            .Name = "CommandColumn24_1"
            .UseDefaultText = True
            .DefaultText = ""
            ' The image is read from images/edit.png below the program folder, so that file must
            ' be present when the form loads.
            .Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
            .TextAlignment = ContentAlignment.MiddleCenter
            .ImageAlignment = ContentAlignment.MiddleCenter
            .FieldName = "KontaktID"
            .HeaderText = "Ändern"
            .Width = 50
        End With
        RadGridView24.MasterTemplate.Columns.Add(cCol)

        RadGridView24.TableElement.ScrollToRow(0)

        oDBClasses.RemoveKontakteMySQL(RadGridView24, "Spendenaufrufe", MainForm1.splist, "KontaktID", "Auswertungslink15")
        RadGridView24.Refresh()

        RadGridView24.Refresh()
        RadGridView24.ResumeLayout()

        Me.Cursor = Cursors.Default

        Me.Focus()
        Me.Opacity = 1
    End Sub
    Private Sub SetFormatting_RadGridView24()

        Dim y, z As Integer
        ' Resets every entry, including the unfilled rows 9 to 50, before the first nine rows are
        ' filled below.
        For y = 0 To 50
            For z = 0 To 2
                defaultdata(y, z) = ""
            Next
        Next

        defaultdata(0, 0) = "Lfd-Nr"
        defaultdata(0, 1) = "0"
        defaultdata(0, 2) = "System.Int32"

        defaultdata(1, 0) = "Spendendatum"
        ' Nothing as the null value leaves empty dates blank instead of showing a placeholder.
        defaultdata(1, 1) = Nothing
        defaultdata(1, 2) = "System.DateTime"

        defaultdata(2, 0) = "KontaktID"
        defaultdata(2, 1) = "0"
        defaultdata(2, 2) = "System.Int32"

        defaultdata(3, 0) = "Titel"
        defaultdata(3, 1) = ""
        defaultdata(3, 2) = "System.String"

        defaultdata(4, 0) = "Name"
        defaultdata(4, 1) = ""
        defaultdata(4, 2) = "System.String"

        defaultdata(5, 0) = "Vorname"
        defaultdata(5, 1) = ""
        defaultdata(5, 2) = "System.String"

        defaultdata(6, 0) = "Verwendungszweck"
        defaultdata(6, 1) = ""
        defaultdata(6, 2) = "System.String"

        defaultdata(7, 0) = "Spende"
        ' The null text for amounts uses a comma as decimal separator.
        defaultdata(7, 1) = "0,00"
        defaultdata(7, 2) = "System.Double"

        defaultdata(8, 0) = "Einrichtung"
        defaultdata(8, 1) = ""
        defaultdata(8, 2) = "System.String"

        ' Row indices map to fields as follows: 0 to id, 1 to Datum, 2 to KontaktID, 4 to Name, 6
        ' to Bemerkungen, 7 to Betrag and 8 to Einrichtung. The header therefore comes from the
        ' row, not the field, e.g. Bemerkungen is titled Verwendungszweck and Betrag is titled
        ' Spende.
        With RadGridView24
            .Columns("id").NullValue = defaultdata(0, 1)
            .Columns("id").Width = 120
            .Columns("id").IsVisible = False
            .Columns("id").HeaderText = defaultdata(0, 0)
            .Columns("id").TextAlignment = ContentAlignment.MiddleLeft
            .Columns("id").HeaderTextAlignment = ContentAlignment.MiddleCenter

            .Columns("Datum").NullValue = defaultdata(1, 1)
            .Columns("Datum").Width = 80
            .Columns("Datum").IsVisible = True
            .Columns("Datum").FormatString = "{0:dd.MM.yyyy}"
            .Columns("Datum").TextAlignment = ContentAlignment.MiddleLeft
            .Columns("Datum").HeaderText = defaultdata(1, 0)
            .Columns("Datum").HeaderTextAlignment = ContentAlignment.MiddleCenter

            .Columns("KontaktID").NullValue = defaultdata(2, 1)
            .Columns("KontaktID").Width = 120
            .Columns("KontaktID").IsVisible = False
            .Columns("KontaktID").HeaderText = defaultdata(2, 0)
            .Columns("KontaktID").TextAlignment = ContentAlignment.MiddleLeft
            .Columns("KontaktID").HeaderTextAlignment = ContentAlignment.MiddleCenter

            .Columns("Name").NullValue = defaultdata(4, 1)
            .Columns("Name").Width = 150
            .Columns("Name").IsVisible = True
            .Columns("Name").HeaderText = defaultdata(4, 0)
            .Columns("Name").TextAlignment = ContentAlignment.MiddleLeft
            .Columns("Name").HeaderTextAlignment = ContentAlignment.MiddleCenter

            .Columns("Bemerkungen").NullValue = defaultdata(6, 1)
            .Columns("Bemerkungen").Width = 400
            .Columns("Bemerkungen").IsVisible = True
            .Columns("Bemerkungen").HeaderText = defaultdata(6, 0)
            .Columns("Bemerkungen").TextAlignment = ContentAlignment.MiddleLeft
            .Columns("Bemerkungen").HeaderTextAlignment = ContentAlignment.MiddleCenter

            .Columns("Betrag").NullValue = defaultdata(7, 1)
            .Columns("Betrag").Width = 100
            .Columns("Betrag").IsVisible = True
            ' C2 formats amounts as currency with two decimals in the current culture.
            .Columns("Betrag").FormatString = "{0:C2}"
            .Columns("Betrag").HeaderText = defaultdata(7, 0)
            .Columns("Betrag").TextAlignment = ContentAlignment.MiddleRight
            .Columns("Betrag").HeaderTextAlignment = ContentAlignment.MiddleCenter

            .Columns("Einrichtung").NullValue = defaultdata(8, 1)
            .Columns("Einrichtung").Width = 140
            .Columns("Einrichtung").IsVisible = True
            .Columns("Einrichtung").HeaderText = defaultdata(8, 0)
            .Columns("Einrichtung").TextAlignment = ContentAlignment.MiddleRight
            .Columns("Einrichtung").HeaderTextAlignment = ContentAlignment.MiddleCenter

        End With

        ' With Fill mode the widths set above act as proportions stretched to the grid width, and
        ' rows grow to fit wrapped text.
        RadGridView24.AutoGenerateColumns = False
        RadGridView24.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        RadGridView24.AutoSizeRows = True

    End Sub

    Private Sub RadGridView24_ViewCellFormatting1(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles RadGridView24.ViewCellFormatting
        ' Header and group cells are painted light grey; all other cell types keep their default
        ' colour.
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Dim strPFad As String
        ' Export XLSX
        Me.Cursor = Cursors.WaitCursor

        ' The export folder is the docpath of the Konfiguration row Exportpfad and is created if
        ' absent. The file name is appended without a separator, so docpath must end with one.
        If Not IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' The name is the folder, then the grid title with "/" and "." turned into "_", then "_"
        ' and the current time text with spaces turned into "_" and dots, colons and slashes
        ' removed. Under a German culture, text of the form dd.MM.yyyy HH:mm:ss becomes
        ' ddMMyyyy_HHmmss.
        strPFad = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink15'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"

        Dim export As New Telerik.WinControls.Export.GridViewSpreadStreamExport(RadGridView24)
        export.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        ' Summary rows are left out, while the grid's colours and formatting are carried into the
        ' workbook.
        export.ExportVisualSettings = True
        export.RunExport(strPFad, New Telerik.WinControls.Export.SpreadStreamExportRenderer())

        MessageBox.Show("Der Export nach " & strPFad & " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        ' Export CSV
        Dim strPFad As String

        Dim export As New Telerik.WinControls.UI.Export.ExportToCSV(RadGridView24)
        Me.Cursor = Cursors.WaitCursor

        If Not IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        strPFad = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink15'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")

        export.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        export.FileExtension = "csv"
        ' The parameterless UTF8Encoding constructor is configured not to emit a byte order mark.
        export.Encoding = New System.Text.UTF8Encoding
        export.RunExport(strPFad)

        MessageBox.Show("Der Export nach " & strPFad & ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles both RowsChanged and FilterChanged, and ChildRows counts only rows left after
    ''' filtering, so 42 visible rows give the caption "Datenexport (42)".
    ''' </summary>
    Private Sub RadGridView24_RowsChanged(sender As Object, e As GridViewCollectionChangedEventArgs) Handles RadGridView24.RowsChanged, RadGridView24.FilterChanged
        RadMenuItem1.Text = "Datenexport (" & RadGridView24.ChildRows.Count.ToString & ")"
    End Sub
    Private Sub RadMenuItem4_Click(sender As Object, e As EventArgs) Handles RadMenuItem4.Click
        Dim strFilter, strFiltername As String
        Dim strSQL, strResult, strID, strNameSql As String

        ' The grid's filter expression text is what gets stored; an empty expression means no
        ' filter is set.
        strFilter = RadGridView24.FilterDescriptors.Expression
        strFiltername = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink15'", "Alias_Inhalt")

        If strFilter = "" Then
            RadMessageBox.Show("Keine Filterangaben vorhanden. Erstellen Sie einen neuen Filter!", "Information")
        Else

            Dim strResultFiltername As String = ""
            ' The loop repeats only when the name already exists; an empty name, a successful
            ' insert and an insert error all leave it.
            Do
                Dim strPromptText As String = "Bitte einen Filternamen eingeben (z. B. Spendenfall XYZ o.ä.):"
                ' The entered name comes back through strResultFiltername; the dialog result is
                ' not checked, so cancelling behaves like entering nothing.
                Dim drEingabe As DialogResult = InputBox.ShowDialog("Filtername", strPromptText, "", strResultFiltername, True)
                If strResultFiltername = "" Then
                    RadMessageBox.Show("Filtername nicht eingegeben!", "Information")
                    Exit Do
                Else
                    ' The stored name is the grid title, " - " and the user's text, with single
                    ' quotes doubled for the SQL literal: title Spenden and input O'Brien give
                    ' Spenden - O''Brien.
                    strNameSql = Replace(strFiltername & " - " & strResultFiltername, "'", "''")
                    strID = oDBClasses.feldreadMySQL("Benutzerfilter", "Filtername", "'" & strNameSql & "'", "id")
                End If
                ' An empty id means no Benutzerfilter row carries that name yet.
                If strID = "" Then
                    strSQL = "INSERT Benutzerfilter (Filtername,Filter,Status) VALUES('" & strNameSql & "','" & Replace(strFilter, "'", "''") & "','" & "aktiv" & "')"
                    strResult = oDBClasses.ExecSQLSQLMySql(strSQL)
                    ' An empty result from ExecSQLSQLMySql is taken as success; any other text is
                    ' shown to the user as is.
                    If strResult = "" Then
                        RadMessageBox.Show("Ihre Filterangaben wurden unter '" & strFiltername & " - " & strResultFiltername & "' gespeichert. Der Filter kann in der Verwaltung bearbeitet werden.", "Information")
                        Exit Do
                    Else
                        RadMessageBox.Show(strResult, "Information")
                        Exit Do
                    End If
                Else
                    RadMessageBox.Show("Der Filtername '" & strFiltername & " - " & strResultFiltername & "' existiert bereits. Bitte einen neuen Namen vergeben.", "Information")
                End If
            Loop
        End If
    End Sub
    Private Sub RadMenuItem5_Click(sender As Object, e As EventArgs) Handles RadMenuItem5.Click
        Dim strResult, strFiltername, strPromptText As String
        Dim strResultFiltername As String = ""

        strFiltername = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink15'", "Alias_Inhalt")
        strPromptText = "Bitte wählen Sie einen Filternamen aus:"


        Dim dr As System.Windows.Forms.DialogResult
        ' The grid title is passed as the third argument, and the chosen value comes back through
        ' strResultFiltername.
        dr = InputBoxFilter.ShowDialog("Filtername auswählen", strPromptText, strFiltername, strResultFiltername, True)

        strResult = strResultFiltername

        If strResult = "" Then
            RadMessageBox.Show("Kein Filtername ausgewählt", "Information")
        Else
            RadGridView24.SuspendLayout()

            strSQL24 = "Select * from Spendenaufrufe"
            oDBClasses.Load_RadDatagridMySql(strSQL24, RadGridView24, dataTable24, dtSet24, oleConn1, dtCmd24, DS_Counttext24, cbldr24, bSource)
            ' The chosen value is looked up as a Benutzerfilter id without quotes, and the stored
            ' expression becomes the binding source filter after the reload.
            bSource.Filter = oDBClasses.feldreadMySQL("Benutzerfilter", "id", strResult, "Filter")

            RadGridView24.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink15'", "Alias_Inhalt")
            RadGridView24.ClearSelection()
            RadGridView24.CurrentRow = Nothing
            RadGridView24.MasterTemplate.CaseSensitive = False

            SetFormatting_RadGridView24()

            oDBClasses.RemoveKontakteMySQL(RadGridView24, "Spendenaufrufe", MainForm1.splist, "KontaktID", "Auswertungslink15")
            RadGridView24.Refresh()
            RadGridView24.ResumeLayout()

            ' Saving is disabled once a stored filter is active.
            RadMenuItem4.Enabled = False

        End If

    End Sub
    Private Sub RadGridView24_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView24.CommandCellClick

        ' Only the command column titled "Ändern" reacts; other command cells are ignored.
        If e.Column.HeaderText = "Ändern" Then

            Me.Cursor = Cursors.WaitCursor

            ' The contact id reaches Kontaktsingle through MainForm1.Kontaktbearbeitung, and the
            ' modal call below blocks until that dialog closes.
            MainForm1.Kontaktbearbeitung = e.Value.ToString

            Kontaktsingle.ShowDialog()

            RadGridView24.SuspendLayout()

            strSQL24 = "Select * from Spendenaufrufe"
            ' The table is reloaded after the dialog closes so that edits made there show in the
            ' grid.
            oDBClasses.Load_RadDatagridMySql(strSQL24, RadGridView24, dataTable24, dtSet24, oleConn1, dtCmd24, DS_Counttext24, cbldr24, bSource)

            RadGridView24.Columns("commandColumn24_1").Width = 50

            oDBClasses.RemoveKontakteMySQL(RadGridView24, "Spendenaufrufe", MainForm1.splist, "KontaktID", "Auswertungslink15")

            RadGridView24.Refresh()
            RadGridView24.ResumeLayout()
            Me.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView24_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
