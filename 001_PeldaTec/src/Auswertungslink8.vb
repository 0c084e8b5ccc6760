' Loads the exit list table into a borderless MDI child grid and lets the user export it to Excel
' or CSV. On load the form stays invisible while the adapter fills the dataset. The grid is then
' titled and passed to DBClasses with the current user and contact list. Both export handlers
' build their file name the same way, from configuration values read through the shared oDBClasses
' instance. Each name is the export path, the alias and a timestamp joined together.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Export

Public Class Auswertungslink8
    Private oDBClasses As New DBClasses
    Public Sub New()

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    Private Sub Auswertungslink8_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        Me.Width = 1430
        Me.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height2"))
        ' Opacity stays at zero until the end of the load, so the user never sees the grid half
        ' laid out or empty; it is reset to 1 at the end.
        Me.Opacity = 0.0#
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        MainForm1.Auswertung(8) = True
        Me.RadGridView17.Location = New Point(0, 27)
        Me.RadGridView17.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.RadGridView17.Width = 1429
        Me.RadGridView17.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height3"))
        Me.RadGridView17.AutoScroll = True
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        MainForm1.Kontaktbearbeitung = ""
        Me.AustrittslisteTableAdapter1.Fill(Me.PeldatecDataSet11.austrittsliste)
        ' The title is the configured alias followed by the row count in brackets, e.g. "Alias
        ' (42)". The count is read right after Fill.
        Me.RadGridView17.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink8'", "Alias_Inhalt") & " (" & Me.RadGridView17.RowCount.ToString() & ")"
        Me.RadGridView17.ClearSelection()
        Me.RadGridView17.CurrentRow = Nothing
        Me.RadGridView17.MasterTemplate.CaseSensitive = False
        Me.RadGridView17.TableElement.ScrollToRow(0)
        oDBClasses.TabmgrMySQL(RadGridView17, "Austrittsliste", MainForm1.User)
        oDBClasses.RemoveKontakteMySQL(RadGridView17, "Austrittsliste", MainForm1.splist, "KontaktID", "Auswertungslink8")

        Me.RadGridView17.Refresh()
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1.0#
    End Sub

    Private Sub RadGridView17_ViewCellFormatting1(ByVal sender As Object, ByVal e As CellFormattingEventArgs) Handles RadGridView17.ViewCellFormatting
        ' Only header and group cells turn light gray; data cells keep their default colors.
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click

        Me.Cursor = Cursors.WaitCursor

        Dim url As String

        ' The export folder is created if missing, so RunExport can write into it.
        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        ' Slashes and dots in the alias become underscores, so "A/B.C" gives "A_B_C". Spaces in
        ' the timestamp become underscores, and its dots, colons and slashes are removed. The path
        ' is joined without a separator, so docpath must end with one.
        url = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink8'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"

        Dim Export = New GridViewSpreadStreamExport((Me.RadGridView17))
        Export.ExportVisualSettings = True
        Export.RunExport(url, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " & url & " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click

        Dim exporter As New Telerik.WinControls.UI.Export.ExportToCSV(Me.RadGridView17)
        Dim url As String

        Me.Cursor = Cursors.WaitCursor

        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        ' No extension is added here; the exporter appends it from FileExtension, which is why the
        ' message adds ".csv" itself.
        url = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink8'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        ' Summary rows are left out of the CSV, so only data rows are written.
        exporter.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        exporter.FileExtension = "csv"
        exporter.Encoding = New System.Text.UTF8Encoding

        exporter.RunExport(url)
        MessageBox.Show("Der Export nach " & url & ".csv ist beendet!")
        Me.Cursor = Cursors.Default

    End Sub

End Class
