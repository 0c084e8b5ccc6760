' Shows the dauerspendenliste table in a borderless, full-width MDI child grid and lets the user
' export that grid to an Excel or CSV file. Loading fills the typed dataset through the table
' adapter, titles the grid from the Konfiguration table with the row count appended, and passes
' the grid, table name and current user to TabmgrMySQL. Both export handlers read the export
' folder and the title alias from Konfiguration, create the folder when it is missing and build a
' timestamped file name. The load step and the exports therefore depend on the same Konfiguration
' rows.
Imports Telerik.WinControls.Export
Imports System.ComponentModel
Imports System.Configuration
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports System.Text
Imports Telerik.WinControls.Data

Public Class Auswertungslink12
    ''' <summary>
    ''' Single helper instance used by the load step and both export handlers for database lookups
    ''' and grid setup.
    ''' </summary>
    Dim oDBClasses As New DBClasses

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub Auswertungslink12_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        Me.Width = 1430
        ' AppSettings returns a string that is converted implicitly to the integer height, so a
        ' non-numeric height2 value makes this assignment fail.
        Me.Height = ConfigurationManager.AppSettings("height2")
        ' The form stays invisible while it is positioned and filled, and opacity returns to 1 at
        ' the end of this handler.
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor                              'Mauszeiger zum Warten
        Me.MdiParent = MainForm1                                    'Zuweisung des Mutterformulars
        ' Sets entry 12 of MainForm1.Auswertung to True whenever this form loads.
        MainForm1.Auswertung(12) = True
        RadGridView21.Location = New Point(0, 27)
        RadGridView21.Margin = New Padding(0, 0, 0, 0)
        RadGridView21.Width = 1429
        RadGridView21.Height = ConfigurationManager.AppSettings("height3")
        RadGridView21.AutoScroll = True
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None     'Kein ShowTitle
        MainForm1.Kontaktbearbeitung = ""                           'Bestätigungsfeld "Kontaktdatenbearbeitung" leeren
        ' The fill must come before the title is built so that RowCount reflects the loaded rows;
        ' for example, 250 rows gives a title such as alias (250).
        Me.DauerspendenlisteTableAdapter1.Fill(Me.PeldatecDataSet11.dauerspendenliste)

        ' The key value is passed already wrapped in single quotes, as every Konfiguration lookup
        ' in this class does.
        RadGridView21.TitleText = oDBClasses.feldreadMySQL("Konfiguration",
                                                           "Name",
                                                           "'Auswertungslink12'",
                                                           "Alias_Inhalt") & " (" & RadGridView21.RowCount.ToString & ")"
        'Tabelle sortieren
        RadGridView21.ClearSelection()
        ' With no current row, nothing is highlighted when the list opens.
        RadGridView21.CurrentRow = Nothing
        RadGridView21.MasterTemplate.CaseSensitive = False          'Suchfunktion nicht case sensitive
        RadGridView21.TableElement.ScrollToRow(0)                   'Tabelle auf den Anfang scrollen
        oDBClasses.TabmgrMySQL(RadGridView21, "Dauerspendenliste", MainForm1.User)  'Routine zur Sortierung

        RadGridView21.Refresh()                                     'grid aktualisieren 
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1

    End Sub

    Private Sub RadGridView21_ViewCellFormatting1(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles RadGridView21.ViewCellFormatting
        ' Only header cells and group header cells are recolored, and data cells keep their
        ' default look.
        If (TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement) Then
            e.CellElement.BackColor = Color.LightGray
        End If

    End Sub
    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Dim path As String

        Me.Cursor = Cursors.WaitCursor

        ' docpath is concatenated directly with the file name below, so it must end with a path
        ' separator for the file to land inside that folder.
        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL(
                                          "Konfiguration",
                                          "Name",
                                          "'Exportpfad'",
                                          "docpath")) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL(
                                          "Konfiguration",
                                          "Name",
                                          "'Exportpfad'",
                                          "docpath"))
        End If

        ' Slashes and dots in the alias become underscores and the current time is flattened: an
        ' alias Spenden 1.2/3 becomes Spenden 1_2_3, and a culture-formatted time like dd.MM.yyyy
        ' HH:mm:ss becomes ddMMyyyy_HHmmss. The result is docpath followed by Spenden
        ' 1_2_3_ddMMyyyy_HHmmss.xlsx. Spaces inside the alias are kept.
        path = oDBClasses.feldreadMySQL(
                                          "Konfiguration",
                                          "Name",
                                          "'Exportpfad'",
                                          "docpath") &
                                          Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration",
                                                                                   "Name",
                                                                                   "'Auswertungslink12'",
                                                                                   "Alias_Inhalt"),
                                                          "/",
                                                          "_"),
                                                  ".",
                                                  "_") & "_" &
                                                  Replace(Replace(Replace(Replace(Now.ToString(),
                                                                          " ",
                                                                          "_"),
                                                                  ".",
                                                                  ""),
                                                          ":",
                                                          ""), "/", "") & ".xlsx"
        Dim exporter = New GridViewSpreadStreamExport(RadGridView21)
        ' Exports cell styling along with the cell values, not only the raw data.
        exporter.ExportVisualSettings = True
        ' The renderer writes the .xlsx file to path, and the confirmation message only appears
        ' after RunExport returns.
        exporter.RunExport(path, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " & path & " ist beendet!")

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim exportToCSVHolderSorted As New Telerik.WinControls.UI.Export.ExportToCSV(Me.RadGridView21)
        Dim path As String

        Me.Cursor = Cursors.WaitCursor

        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL(
                                          "Konfiguration",
                                          "Name",
                                          "'Exportpfad'",
                                          "docpath")) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL(
                                          "Konfiguration",
                                          "Name",
                                          "'Exportpfad'",
                                          "docpath"))
        End If


        ' The file name is built the same way as in the Excel export but without an extension.
        ' FileExtension supplies the extension, which is why the message appends .csv.
        path = oDBClasses.feldreadMySQL(
                                          "Konfiguration",
                                          "Name",
                                          "'Exportpfad'",
                                          "docpath") &
                                          Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration",
                                                                                   "Name",
                                                                                   "'Auswertungslink12'",
                                                                                   "Alias_Inhalt"),
                                                          "/",
                                                          "_"),
                                                  ".",
                                                  "_") & "_" &
                                                  Replace(Replace(Replace(Replace(Now.ToString(),
                                                                          " ",
                                                                          "_"),
                                                                  ".",
                                                                  ""),
                                                          ":",
                                                          ""), "/", "")
        ' Summary rows of the grid are left out, so the CSV holds only data rows.
        exportToCSVHolderSorted.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        exportToCSVHolderSorted.FileExtension = "csv"
        ' UTF-8 keeps non-ASCII characters such as umlauts intact in the exported file.
        exportToCSVHolderSorted.Encoding = New UTF8Encoding
        exportToCSVHolderSorted.RunExport(path)
        MessageBox.Show("Der Export nach " & path & ".csv ist beendet!")

        Me.Cursor = Cursors.Default

    End Sub
End Class
