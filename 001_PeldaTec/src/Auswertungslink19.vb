' Shows a grid of records as a borderless MDI child of MainForm1 and lets the user export it to
' Excel or CSV. On load, the form is sized from application settings and flagged in MainForm1. Its
' title is read from the "Konfiguration" table, and the column layout for "Beitragsrechnungsliste"
' is loaded for the current user. Both export handlers read the export folder from the same table
' and create it if it is missing. They name the file after the form's alias plus the current time.
Imports System.Configuration
Imports System.Text
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export

Public Class Auswertungslink19
    Dim oDBClasses As New DBClasses

    Private Sub Auswertungslink19_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        Me.Width = 1430
        ' The setting is a string that is converted implicitly to the form height, so the key must
        ' hold a whole number.
        Me.Height = ConfigurationManager.AppSettings("height2")

        'Startanimation einblenden
        Me.Opacity = 0.0#
        Me.Cursor = Cursors.WaitCursor

        'Formularübergeordnet definieren
        Me.MdiParent = MainForm1
        MainForm1.Auswertung(19) = True
        RadGridView28.Location = New Point(0, 27)
        RadGridView28.Margin = New Padding(0, 0, 0, 0)
        RadGridView28.Width = 1429
        RadGridView28.Height = ConfigurationManager.AppSettings("height3")
        RadGridView28.AutoScroll = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        MainForm1.Kontaktbearbeitung = ""
        ' The row count in brackets is taken before TabmgrMySQL runs below, so it shows only the
        ' rows present at this point.
        RadGridView28.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink19'", "Alias_Inhalt") & " (" & RadGridView28.RowCount.ToString & ")"
        RadGridView28.ClearSelection()
        RadGridView28.CurrentRow = Nothing

        RadGridView28.MasterTemplate.CaseSensitive = False
        RadGridView28.TableElement.ScrollToRow(0)

        'Tabellenaufbau laden
        oDBClasses.TabmgrMySQL(RadGridView28, "Beitragsrechnungsliste", MainForm1.User)
        RadGridView28.Refresh()

        Me.Cursor = Cursors.Default

        Me.Focus()

        'Startanimation ausblenden
        Me.Opacity = 1.0#

    End Sub

    'Formatierung
    Private Sub RadGridView28_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView28.ViewCellFormatting
        ' Header cells and group rows are painted gray; every other cell keeps its default look.
        If (TypeOf e.CellElement Is GridHeaderCellElement) OrElse (TypeOf e.CellElement Is GridGroupContentCellElement) Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    'Export Excel
    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Dim filePath As String
        Dim dateien As String
        Me.Cursor = Cursors.WaitCursor
        ' Each feldreadMySQL call is a separate lookup, so the export folder is read again for the
        ' check, the creation and the path.
        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        dateien = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink19'", "Alias_Inhalt")
        ' Slashes and dots in the alias become underscores so they cannot form subfolders or shift
        ' the extension. Spaces and slashes in the timestamp become underscores and dots and colons are
        ' removed, because Windows file names cannot contain colons. The timestamp format follows
        ' the current culture.
        dateien = Replace(Replace(dateien, "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") & ".xlsx"
        ' The folder and file name are joined without a separator, so the stored docpath needs a
        ' trailing backslash. Otherwise the file name merges with the last folder name.
        filePath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & dateien

        Dim excelExporter As New GridViewSpreadStreamExport(RadGridView28)
        'Formatierung übernehmen
        excelExporter.ExportVisualSettings = True
        ' ExportVisualSettings above carries the grid's colours into the xlsx file written by the
        ' stream renderer.
        excelExporter.RunExport(filePath, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " & filePath & " ist beendet!")
        Me.Cursor = Cursors.Default

    End Sub

    'Export Csv
    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim csvExporter As New ExportToCSV(RadGridView28)
        Dim filePath As String
        Me.Cursor = Cursors.WaitCursor
        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' The same alias and timestamp cleanup as the Excel export is used, but no extension is
        ' added here.
        filePath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink19'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_")

        csvExporter.SummariesExportOption = SummariesOption.ExportAll
        ' The exporter appends this extension to the path, which is why the message below adds
        ' ".csv" by hand.
        csvExporter.FileExtension = "csv"
        ' A UTF8Encoding built without arguments does not emit a byte-order mark.
        Dim encoding As UTF8Encoding = New UTF8Encoding()
        csvExporter.Encoding = encoding

        csvExporter.RunExport(filePath)
        MessageBox.Show("Der Export nach " & filePath & ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub
End Class
