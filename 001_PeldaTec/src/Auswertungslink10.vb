' Shows the beitragsrechnungsliste table in a borderless MDI child grid and exports that grid to
' XLSX or CSV. The Load handler sizes the form from app settings, fills the dataset, and only then
' titles the grid and applies the per-user grid settings. Both export handlers build a file name
' the same way: the configured export folder, the cleaned alias text and a cleaned timestamp.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports System.IO
Imports System.Configuration
Imports Telerik.WinControls.Export
Imports Telerik.WinControls
Imports System.Text

Partial Public Class Auswertungslink10
    Dim oDBClasses As New DBClasses

    Private Sub Auswertungslink10_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Location = New System.Drawing.Point(0, 0)
        Me.Width = 1430
        ' AppSettings returns a string, which is converted implicitly to the integer height.
        Me.Height = ConfigurationManager.AppSettings("height2")
        ' The form stays fully transparent while data loads and the grid is laid out, and becomes
        ' visible at the end of the handler.
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1

        '   Öffnet Bild beim Start

        MainForm1.Auswertung(10) = True
        RadGridView19.Location = New System.Drawing.Point(0, 27)
        RadGridView19.Margin = New Padding(0, 0, 0, 0)
        RadGridView19.Width = 1429
        RadGridView19.Height = ConfigurationManager.AppSettings("height3")
        RadGridView19.AutoScroll = True

        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None

        MainForm1.Kontaktbearbeitung = ""
        Me.BeitragsrechnungslisteTableAdapter1.Fill(PeldatecDataSet11.beitragsrechnungsliste)

        ' This runs after Fill so the row count is current: an alias "Liste" with 42 rows gives
        ' the title "Liste (42)".
        RadGridView19.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink10'", "Alias_Inhalt") & " (" & RadGridView19.RowCount.ToString & ")"


        RadGridView19.ClearSelection()
        RadGridView19.CurrentRow = Nothing
        RadGridView19.MasterTemplate.CaseSensitive = False
        RadGridView19.TableElement.ScrollToRow(0)
        oDBClasses.TabmgrMySQL(RadGridView19, "Beitragsrechnungsliste", MainForm1.User)
        RadGridView19.Refresh()

        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
    End Sub
    Private Sub RadGridView19_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView19.ViewCellFormatting
        ' Only header and group cells are tinted, and every other cell keeps its default look.
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub
    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Dim myExportPath As String

        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))

        ' Slashes and dots in the alias become underscores, so "A/B.C" becomes "A_B_C". In the
        ' timestamp, spaces become underscores and dots and colons are removed. The folder is
        ' joined directly, so docpath must end with a separator.
        myExportPath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink10'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Now().ToString, " ", "_"), ".", ""), ":", "") & ".xlsx"

        Dim exporterSS = New GridViewSpreadStreamExport(RadGridView19)

        ' Grid colours and formatting are carried into the spreadsheet.
        exporterSS.ExportVisualSettings = True
        exporterSS.RunExport(myExportPath, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " & myExportPath & " ist beendet!")

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim exportFile As String
        Dim format As New ExportToCSV(RadGridView19)

        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))

        ' No extension is added here because ExportToCSV appends it from FileExtension, which is
        ' why the message adds ".csv" itself.
        exportFile = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink10'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Now().ToString, " ", "_"), ".", ""), ":", "")


        ' Summary rows are left out, so the CSV holds only data rows.
        format.SummariesExportOption = SummariesOption.DoNotExport
        format.FileExtension = "csv"
        format.Encoding = New UTF8Encoding()
        format.RunExport(exportFile)

        MessageBox.Show("Der Export nach " & exportFile & ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

End Class
