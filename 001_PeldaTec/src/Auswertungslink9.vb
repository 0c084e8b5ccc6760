' Shows the beitragseinzugsliste table in a Telerik grid, as a borderless MDI child of MainForm1,
' and exports that grid to XLSX or CSV. Load sizes the form and grid from app settings and fills
' the data set. It then titles the grid with a configured alias plus the row count and passes the
' grid to TabmgrMySQL with the current user. Both export handlers build the file name the same
' way: export path, then the alias with slashes and dots turned into underscores, then the current
' time without separators.
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI
Imports System.IO
Imports System.Configuration
Public Class Auswertungslink9
    Dim oDBClasses As New DBClasses

    Private Sub Auswertungslink9_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Location = New Point(0, 0)
        Width = 1430
        ' AppSettings returns text that VB converts implicitly, so the key must hold a number.
        Height = ConfigurationManager.AppSettings("height2")

        ' The form stays invisible while it is built and is shown again at the end of Load.
        Me.Opacity = 0
        Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        MainForm1.Auswertung(9) = True


        RadGridView18.Location = New Point(0, 27)
        RadGridView18.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        RadGridView18.Width = 1429
        RadGridView18.Height = ConfigurationManager.AppSettings("height3")
        RadGridView18.AutoScroll = True
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        MainForm1.Kontaktbearbeitung = ""

        ' The fill must come before the title, because the title reads RowCount: 42 rows give
        ' "Alias (42)".
        BeitragseinzugslisteTableAdapter1.Fill(PeldatecDataSet11.beitragseinzugsliste)

        RadGridView18.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink9'", "Alias_Inhalt") + " (" + RadGridView18.RowCount.ToString + ")"
        RadGridView18.ClearSelection()
        RadGridView18.CurrentRow = Nothing
        RadGridView18.MasterTemplate.CaseSensitive = False
        RadGridView18.TableElement.ScrollToRow(0)
        oDBClasses.TabmgrMySQL(RadGridView18, "Beitragseinzugsliste", MainForm1.User)
        RadGridView18.Refresh()
        Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
    End Sub

    Private Sub RadGridView18_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView18.ViewCellFormatting
        ' Only header and group cells are painted gray, and data cells keep their default colour.
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Cursor = Cursors.WaitCursor
        ' The configured path is joined directly to the file name, so it has to end with a
        ' separator.
        If Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        ' The name follows the current culture's clock text: spaces become underscores and dots,
        ' colons and slashes are removed.
        Dim Pfad = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(
               oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink9'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" +
               Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") + ".xlsx"

        Dim exporter As New GridViewSpreadStreamExport(RadGridView18)

        ' Visual settings carry grid formatting, such as the gray headers, into the sheet.
        exporter.ExportVisualSettings = True
        exporter.RunExport(Pfad, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " + Pfad + " ist beendet!")
        Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim ctd As New Telerik.WinControls.UI.Export.ExportToCSV(RadGridView18)
        Cursor = Cursors.WaitCursor
        If Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        ' The target has no extension because the exporter adds it from FileExtension, which is
        ' why the message appends ".csv".
        Dim Target = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(
oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink9'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" +
Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        ctd.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.ExportAll
        ctd.FileExtension = "csv"
        ctd.Encoding = New System.Text.UTF8Encoding()
        ctd.RunExport(Target)
        MessageBox.Show("Der Export nach " + Target + ".csv ist beendet!")
        Cursor = Cursors.Default
    End Sub
End Class
