' Shows the rows of the veranstaltungsteilnehmerabfrage query in a Telerik grid inside MainForm1.
' On load, the table adapter fills the dataset. The grid is then titled with a configured alias
' plus the row count and sorted by VeranstaltungsID. An edit column is added, and the grid is
' handed to TabmgrMySQL with the user. The edit button passes the row's KontaktID to Kontaktsingle
' through MainForm1.Kontaktbearbeitung, then reloads the grid. Two menu items export the grid to
' xlsx or csv in a folder read from the Konfiguration table.
Imports Telerik.WinControls.UI
Imports System.Configuration 'aus Konfigurationsdatei
Imports System.Data.OleDb
Imports System.IO
Imports TelerikData
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI.Export
Imports System.Text
Imports Devart.Data.MySql

Public Class Auswertungslink3
    Dim oDBClasses As New DBClasses
    ''' <summary>
    ''' Passed to Load_RadDatagridMySql on each reload; this class never assigns it itself.
    ''' </summary>
    Dim oleConn1 As MySqlConnection

    Public Sub New()
        InitializeComponent()
        ' Wired with AddHandler instead of a Handles clause; the handler sets the cell padding.
        AddHandler RadGridView12.CellFormatting, AddressOf RadGridView12_CellFormatting
    End Sub

    Private Sub Auswertungslink3_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        Me.Width = 1430
        ' height2 and height3 come from the app config as strings and are converted implicitly to
        ' integers.
        Me.Height = ConfigurationManager.AppSettings("height2")
        ' The form stays invisible behind a wait cursor while the grid is built; opacity returns
        ' to 1 at the end of Load.
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        MainForm1.Auswertung(3) = True

        RadGridView12.Location = New Point(0, 27)
        RadGridView12.Margin = New Padding(0, 0, 0, 0)
        RadGridView12.Width = 1429
        RadGridView12.Height = ConfigurationManager.AppSettings("height3")
        RadGridView12.AutoScroll = True
        Me.FormBorderStyle = FormBorderStyle.None

        ' Clears any contact ID left from an earlier edit; CommandCellClick sets it again before
        ' Kontaktsingle opens.
        MainForm1.Kontaktbearbeitung = ""

        VeranstaltungsteilnehmerabfrageTableAdapter1.Fill(PeldatecDataSet11.veranstaltungsteilnehmerabfrage)
        ' RowCount is read right after Fill, so an alias "Teilnehmer" with 42 rows gives the title
        ' "Teilnehmer (42)".
        RadGridView12.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink3'", "Alias_Inhalt") & " (" & RadGridView12.RowCount.ToString & ")"

        RadGridView12.ClearSelection()
        RadGridView12.CurrentRow = Nothing
        RadGridView12.MasterTemplate.CaseSensitive = False
        ' Existing sort descriptors are removed, so only the descending VeranstaltungsID sort
        ' applies and higher IDs come first.
        RadGridView12.MasterTemplate.SortDescriptors.Clear
        Dim SortDescriptor As New Telerik.WinControls.Data.SortDescriptor
        SortDescriptor.PropertyName = "VeranstaltungsID"
        SortDescriptor.Direction = System.ComponentModel.ListSortDirection.Descending
        RadGridView12.MasterTemplate.SortDescriptors.Add(SortDescriptor)

        Dim commandColumn12_1 As New Telerik.WinControls.UI.GridViewCommandColumn
        commandColumn12_1.Name = "CommandColumn12_1"
        commandColumn12_1.UseDefaultText = True
        commandColumn12_1.DefaultText = ""
        ' Image.FromFile throws if images/edit.png is missing under the startup folder.
        commandColumn12_1.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
        commandColumn12_1.TextAlignment = ContentAlignment.MiddleCenter
        commandColumn12_1.ImageAlignment = ContentAlignment.MiddleCenter
        ' Binding to KontaktID makes e.Value in CommandCellClick the contact ID of the clicked
        ' row.
        commandColumn12_1.FieldName = "KontaktID"
        ' CommandCellClick tests this header text, so changing it here disables the edit action.
        commandColumn12_1.HeaderText = "Ändern"
        commandColumn12_1.Width = 50
        RadGridView12.MasterTemplate.Columns.Add(commandColumn12_1)

        RadGridView12.TableElement.ScrollToRow(0)
        ' Called after the command column is added, so TabmgrMySQL sees that column too.
        oDBClasses.TabmgrMySQL(RadGridView12, "Veranstaltungsteilnehmerabfrage", MainForm1.User)
        RadGridView12.Refresh()
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
    End Sub
    ''' <summary>
    ''' Header cells and group rows get a light gray background.
    ''' </summary>
    Private Sub RadGridView12_ViewCellFormatting1(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles RadGridView12.ViewCellFormatting
        If TypeOf e.CellElement Is Telerik.WinControls.UI.GridHeaderCellElement Then
            e.CellElement.BackColor = Color.LightGray
        ElseIf TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub
    Private Sub RadMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles RadMenuItem2.Click
        Me.Cursor = Cursors.WaitCursor
        ' The folder is created if missing. docpath is joined to the file name with no separator,
        ' so it must end with one.
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' Slashes and dots in the alias become underscores, so "A.B/C" becomes "A_B_C". In the
        ' timestamp, spaces become underscores and dots, colons and slashes are removed.
        Dim fileNameXLSX As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink3'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"

        Dim exporter As New Telerik.WinControls.Export.GridViewSpreadStreamExport(RadGridView12)

        Dim exportRenderer = New Telerik.WinControls.Export.SpreadStreamExportRenderer()

        ' Keeps the grid's visual formatting, including the gray headers, in the spreadsheet.
        exporter.ExportVisualSettings = True

        exporter.RunExport(fileNameXLSX, exportRenderer)

        MessageBox.Show("Der Export nach " & fileNameXLSX & " ist beendet!")

        Me.Cursor = Cursors.Default 'aus Sanduhr beenden
    End Sub
    Private Sub RadMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles RadMenuItem3.Click
        Dim exporter As New ExportToCSV(RadGridView12)
        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' This name has no extension; the exporter appends FileExtension, which is why the message
        ' adds ".csv" itself.
        Dim filenameCSV As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink3'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        exporter.SummariesExportOption = Export.SummariesOption.DoNotExport
        exporter.FileExtension = "csv"
        ' The parameterless UTF8Encoding writes no byte order mark.
        exporter.Encoding = New UTF8Encoding
        exporter.RunExport(filenameCSV)
        MessageBox.Show("Der Export nach " & filenameCSV & ".csv ist beendet!")

        Me.Cursor = Cursors.Default 'aus Sanduhr beenden
    End Sub

    Private Sub RadGridView12_CommandCellClick(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView12.CommandCellClick
        Dim oleAdapter As New MySqlDataAdapter
        Dim oletabSD1 As New DataTable
        Dim oleCmdBuilder As New MySqlCommandBuilder
        Dim AuswertungslinkSQL, SuchstringFilter As String

        If e.Column.HeaderText = "Ändern" Then
            Me.Cursor = Cursors.WaitCursor
            ' e.Value holds the KontaktID through the column's FieldName; it is handed over as a
            ' string.
            MainForm1.Kontaktbearbeitung = e.Value.ToString
            ' ShowDialog blocks until the edit form closes, so the reload below sees the saved
            ' changes.
            Kontaktsingle.ShowDialog()

            ' Layout stays suspended during the reload to avoid redrawing the grid partway
            ' through.
            RadGridView12.SuspendLayout()
            SuchstringFilter = ""

            ' The reload uses this fixed column list rather than the table adapter used in Load;
            ' SuchstringFilter is passed empty.
            AuswertungslinkSQL = "SELECT Anmeldedatum, Bemerkungen, Vorname, Name, Veranstaltung, Beginn, Ende, KursNr, Anr_Titel, KontaktID, RENR, Teilnahmebesch_am, VeranstaltungsID, ID FROM Veranstaltungsteilnehmerabfrage"
            oDBClasses.Load_RadDatagridMySql(AuswertungslinkSQL, RadGridView12, oletabSD1, PeldatecDataSet11, oleConn1, oleAdapter, SuchstringFilter, oleCmdBuilder, VeranstaltungsteilnehmerabfrageBindingSource)

            RadGridView12.Refresh()
            RadGridView12.ResumeLayout()
            Me.Cursor = Cursors.Default

        End If
    End Sub
    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView12_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
