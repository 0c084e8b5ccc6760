' An MDI child form that fills the umsatzstatistik_ausbildung table into RadGridView16 and exports
' the grid to an .xlsx or .csv file. On load the form stays invisible at opacity 0 while it is
' sized from app settings, filled, titled from the configuration table and given the user's saved
' layout through TabmgrMySQL, and only then is shown. Both export handlers read the export folder
' from the configuration row 'Exportpfad', create it if needed and build a file name from the
' report alias and the current time.
Imports System.Configuration
Imports Devart.Data.MySql
Imports System.IO
Imports System.Data.Common
Imports MySqlConnector
Imports WellaRia.FacturX
Imports programmersdigest.MT940Parser
Imports System.ComponentModel.DataAnnotations
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI.Export
Imports System.Text

Public Class Auswertungslink7
    Private oDBClasses As New DBClasses
    Private Sub Auswertungslink7_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Location = New Point(0, 0)
        Me.Width = 1430
        ' The app setting is a string and is converted implicitly to an integer height, as with
        ' height3 below.
        Me.Height = ConfigurationManager.AppSettings("height2")
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        MainForm1.Auswertung(7) = True
        Me.RadGridView16.Location = New Point(0, 27)
        RadGridView16.Margin = New Padding(0, 0, 0, 0)

        RadGridView16.Width = 1429
        RadGridView16.Height = ConfigurationManager.AppSettings("height3")
        RadGridView16.AutoScroll = True
        Me.FormBorderStyle = FormBorderStyle.None
        MainForm1.Kontaktbearbeitung = ""

        Me.Umsatzstatistik_ausbildungTableAdapter1.Fill(Me.PeldatecDataSet11.umsatzstatistik_ausbildung)
        ' The count is read after Fill, so it is the number of loaded rows: for alias "X" with 42
        ' rows the title reads "X (42)".
        Me.RadGridView16.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink7'", "Alias_Inhalt") & " (" & RadGridView16.RowCount.ToString & ")"
        RadGridView16.ClearSelection()
        RadGridView16.CurrentRow = Nothing
        RadGridView16.MasterTemplate.CaseSensitive = False
        RadGridView16.TableElement.ScrollToRow(0)
        ' The saved layout for key "Umsatzstatistik" and the current user is applied only after
        ' the data and title are set.
        oDBClasses.TabmgrMySQL(RadGridView16, "Umsatzstatistik", MainForm1.User)
        RadGridView16.Refresh()
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
    End Sub
    Private Sub RadGridView16_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView16.ViewCellFormatting
        ' Only header cells and group content cells are painted gray; data cells keep their
        ' default colors.
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Cursor = Cursors.WaitCursor
        ' Überprüfen, ob das Verzeichnis existiert
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            ' Das Verzeichnis erstellen
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' docpath is joined with no separator, so it must end with one itself. Slashes and dots in
        ' the alias become underscores, so "a/b.c" gives "a_b_c". In the timestamp, spaces become
        ' underscores and dots, colons and slashes are removed, so a time part "09:08:07" becomes
        ' "090807".
        Dim dateiname = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink7'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"
        Dim exportfile = New Telerik.WinControls.Export.GridViewSpreadStreamExport(RadGridView16)
        ' Grid colors and fonts are written into the spreadsheet along with the values.
        exportfile.ExportVisualSettings = True
        exportfile.RunExport(dateiname, New Telerik.WinControls.Export.SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " & dateiname & " ist beendet!")
        Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click

        Dim exporter As New ExportToCSV(RadGridView16)

        Cursor = Cursors.WaitCursor
        '' Überprüfen, ob das Verzeichnis existiert
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            '' Das Verzeichnis erstellen
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' This builds the same name as the Excel export but without an extension. The message
        ' below adds ".csv" to match FileExtension.
        Dim dateiname = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink7'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        ' Summary rows are left out of the CSV file.
        exporter.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        exporter.FileExtension = "csv"
        exporter.Encoding = New UTF8Encoding() ' Für UTF-8 oder für den gewünschten Zeichensatz entsprechend anpassen
        exporter.RunExport(dateiname)
        '' Die Datei speichern und eine Erfolgsmeldung anzeigen
        MessageBox.Show("Der Export nach " & dateiname & ".csv ist beendet!")
        Cursor = Cursors.Default
    End Sub

End Class
