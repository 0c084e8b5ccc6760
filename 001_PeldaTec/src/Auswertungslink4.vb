Imports System.ComponentModel
Imports System.Configuration
Imports System.IO
Imports System.Text
Imports Devart.Data.MySql
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export

''' <summary>Rechnungsliste: every invoice with its recipient, amount and payment state, newest first.</summary>
Public Class Auswertungslink4
    Dim oDBClasses As New DBClasses
    ''' <summary>
    ''' Opened in Load and kept open for the form's lifetime; CommandCellClick reuses it for every
    ''' reload, and the Disposed handler releases it.
    ''' </summary>
    Dim oleConn1 As MySqlConnection

    ''' <summary>
    ''' CellFormatting is wired here with AddHandler, while the other grid and menu events are wired
    ''' with Handles; both forms of wiring end up firing the handlers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler RadGridView13.CellFormatting, AddressOf RadGridView13_CellFormatting
    End Sub

    ''' <summary>
    ''' The order here matters: size and hide the form, open the connection, fill the grid, apply
    ''' the user's layout, then sort, add the command column and call RemoveKontakteMySQL before the
    ''' form is shown.
    ''' </summary>
    Private Sub Auswertungslink4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim objDataAdapter As New MySqlDataAdapter
        Dim objDataSet As New DataSet
        Dim objDataTable As New DataTable
        Dim objcommandbuilder As New MySqlCommandBuilder
        Dim strsql, strsql1 As String

        Me.Location = New Point(0, 0)
        Me.Width = 1430
        ' The app setting is read as a string and converted to an Integer by implicit conversion
        ' when it is assigned.
        Me.Height = ConfigurationManager.AppSettings("height2")
        ' The form stays invisible with a wait cursor until loading ends and Opacity returns to 1.
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        ' Sets element 4 of MainForm1.Auswertung, the index this report uses, to True.
        MainForm1.Auswertung(4) = True
        ' The grid starts 27 pixels down, so the top strip of the form stays free.
        RadGridView13.Location = New Point(0, 27)
        RadGridView13.Margin = New Padding(0, 0, 0, 0)
        RadGridView13.Width = 1429
        RadGridView13.Height = ConfigurationManager.AppSettings("height3")
        RadGridView13.AutoScroll = True
        FormBorderStyle = FormBorderStyle.None

        ' Cleared so no contact ID from an earlier edit stays set.
        MainForm1.Kontaktbearbeitung = ""

        ' The stored connection string holds the markers XXX, YYY, ZZZ and PPP, which are replaced
        ' by the server, database name, port and password taken from LoginForm1.
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()

        ' This column list must match the designer column FieldNames and the query repeated in
        ' CommandCellClick.
        strsql = "SELECT KontaktID, RENR, Datum, Bezahlt, Bezahlt_am, Rechnungsbetrag, Projekt, ReEmpf, PLZ, Ort FROM Rechnungsliste"
        ' Passed empty to Load_RadDatagridMySql, the same as strchar in the reload in
        ' CommandCellClick.
        strsql1 = ""
        ' The fresh adapter, data set, table and command builder are handed over together with
        ' RechnungslisteBindingSource, and the loader fills RadGridView13 through them.
        oDBClasses.Load_RadDatagridMySql(strsql, RadGridView13, objDataTable, objDataSet, oleConn1, objDataAdapter, strsql1, objcommandbuilder, RechnungslisteBindingSource)
        ' Title is the configured alias plus the row count, e.g. "Rechnungsliste (42)".
        RadGridView13.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink4'", "Alias_Inhalt") + " (" + RadGridView13.RowCount.ToString + ")"
        ' With no selection and no current row, no invoice starts highlighted; CaseSensitive False
        ' makes the grid's text comparisons ignore case.
        RadGridView13.ClearSelection()
        RadGridView13.CurrentRow = Nothing
        RadGridView13.MasterTemplate.CaseSensitive = False

        ' Applies the stored per-user layout for the "Rechnungsliste" table; the sort descriptors
        ' below are cleared and set afterwards whatever that layout holds.
        oDBClasses.TabmgrMySQL(RadGridView13, "Rechnungsliste", MainForm1.User)

        ' Newest invoices first, then by number.
        RadGridView13.MasterTemplate.SortDescriptors.Clear()
        Dim descriptor As New SortDescriptor()
        descriptor.PropertyName = "Datum"
        descriptor.Direction = ListSortDirection.Descending
        RadGridView13.MasterTemplate.SortDescriptors.Add(descriptor)
        ' The second key only orders invoices that share a Datum, e.g. RENR 1007 is listed above
        ' 1006 on the same day.
        Dim descriptor2 As New SortDescriptor()
        descriptor2.PropertyName = "RENR"
        descriptor2.Direction = ListSortDirection.Descending
        RadGridView13.MasterTemplate.SortDescriptors.Add(descriptor2)

        ' The command column is added in code after loading. It binds KontaktID, so each button
        ' carries the row's contact id, not the invoice number.
        Dim gcc As GridViewCommandColumn = New GridViewCommandColumn()
        gcc.Name = "CommandColumn13_1"
        gcc.UseDefaultText = True
        gcc.DefaultText = ""
        ' The icon is read from images/edit.png under the program folder; Image.FromFile throws if
        ' that file is absent.
        gcc.Image = Image.FromFile(Application.StartupPath + "/images/edit.png")
        gcc.TextAlignment = ContentAlignment.MiddleCenter
        gcc.ImageAlignment = ContentAlignment.MiddleCenter
        gcc.FieldName = "KontaktID"
        ' CommandCellClick checks this exact header text, so renaming it disables the edit action.
        gcc.HeaderText = "Ändern"
        gcc.Width = 50
        RadGridView13.MasterTemplate.Columns.Add(gcc)

        RadGridView13.TableElement.ScrollToRow(0)
        ' Gets the grid, the table name, MainForm1.splist, the key field KontaktID and this form's
        ' name; it runs last here and again after each reload.
        oDBClasses.RemoveKontakteMySQL(RadGridView13, "Rechnungsliste", MainForm1.splist, "KontaktID", "Auswertungslink4")
        RadGridView13.Refresh()
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Header and group cells are painted light gray on every formatting pass.
    ''' </summary>
    Private Sub RadGridView13_ViewCellFormatting1(ByVal sender As Object, ByVal e As CellFormattingEventArgs) Handles RadGridView13.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    ''' <summary>
    ''' Exports the grid as it is shown to an .xlsx file, with the grid's visual settings included.
    ''' </summary>
    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Dim objFileStream As String
        Dim exporter As GridViewSpreadStreamExport
        Dim renderer As Telerik.WinControls.ISpreadStreamExportRenderer
        Me.Cursor = Cursors.WaitCursor
        ' The stored docpath is joined straight to the name with nothing in between, so it needs
        ' its own trailing separator. Its value is read from Konfiguration up to three times in
        ' this method.
        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then _
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        ' Name is the export path, then the report alias with "/" and "." turned into "_", then
        ' the current time with spaces as "_" and dots and colons dropped.
        objFileStream = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink4'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString(), " ", "_"), ".", ""), ":", ""), "/", "") + ".xlsx"
        ' For example, a time part "14:07:09" becomes "140709" in the file name, because the
        ' colons are removed.
        exporter = New GridViewSpreadStreamExport(RadGridView13)
        exporter.ExportVisualSettings = True
        renderer = New SpreadStreamExportRenderer()
        ' RunExport finishes before the message box appears, so the message confirms a written
        ' file.
        exporter.RunExport(objFileStream, renderer)
        MessageBox.Show("Der Export nach " + objFileStream + " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the same path as the Excel export but without an extension, because ExportToCSV adds
    ''' one.
    ''' </summary>
    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim objExporter As New ExportToCSV(RadGridView13)
        Dim objFileStream As String

        Me.Cursor = Cursors.WaitCursor
        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        objFileStream = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink4'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString(), " ", "_"), ".", ""), ":", ""), "/", "")
        ' Summary rows are left out so the CSV holds only invoice rows.
        objExporter.SummariesExportOption = SummariesOption.DoNotExport
        ' The exporter appends the extension, so the message adds ".csv" itself.
        objExporter.FileExtension = "csv"
        ' The parameterless UTF8Encoding constructor writes no byte order mark.
        objExporter.Encoding = New UTF8Encoding()
        objExporter.RunExport(objFileStream)
        MessageBox.Show("Der Export nach " + objFileStream + ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Command cells hold the contact id. After the modal dialog closes, the whole list is queried
    ''' again with new adapter objects on the still-open oleConn1, so changes made in the dialog
    ''' show up.
    ''' </summary>
    Private Sub RadGridView13_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView13.CommandCellClick
        Dim oleDBCommandBuilder1 As New MySqlCommandBuilder
        Dim oleDBDataAdapter1 As New MySqlDataAdapter
        Dim oDataTable1 As New DataTable
        Dim oDataSet1 As New DataSet
        Dim strsql, strchar As String

        ' The command column is recognised by its header text.
        If e.Column.HeaderText = "Ändern" Then
            Me.Cursor = Cursors.WaitCursor
            ' e.Value is the KontaktID, because the command column binds that field.
            MainForm1.Kontaktbearbeitung = e.Value.ToString
            ' ShowDialog blocks, so the reload below runs only after the edit dialog closes.
            Kontaktsingle.ShowDialog()
            ' SuspendLayout and ResumeLayout bracket the reload, so the grid lays itself out once
            ' instead of once per step.
            RadGridView13.SuspendLayout()

            strchar = ""
            strsql = "SELECT KontaktID, RENR, Datum, Bezahlt, Bezahlt_am, Rechnungsbetrag, Projekt, ReEmpf, PLZ, Ort FROM Rechnungsliste"
            ' The reload follows the same steps as Load but skips the layout, sort and
            ' command-column setup, which stay on the grid.
            oDBClasses.Load_RadDatagridMySql(strsql, RadGridView13, oDataTable1, oDataSet1, oleConn1, oleDBDataAdapter1, strchar, oleDBCommandBuilder1, RechnungslisteBindingSource)
            oDBClasses.RemoveKontakteMySQL(RadGridView13, "Rechnungsliste", MainForm1.splist, "KontaktID", "Auswertungslink4")
            RadGridView13.Refresh()
            RadGridView13.ResumeLayout()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView13_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

    ''' <summary>
    ''' Setting the field to Nothing after Dispose means a second call finds nothing to release.
    ''' </summary>
    Private Sub Auswertungslink4_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        If oleConn1 IsNot Nothing Then
            oleConn1.Dispose()
            oleConn1 = Nothing
        End If
    End Sub

End Class
