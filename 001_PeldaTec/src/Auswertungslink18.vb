' Shows a borderless MDI child window with one Telerik grid and lets the user export that grid to
' a timestamped Excel or CSV file. The load handler sizes the window and grid from the app
' settings, registers the form on MainForm1 and titles the grid from the Konfiguration table. Both
' menu handlers build the file name the same way, from the configured export folder, the form's
' alias and the current time.
Option Explicit On
Imports Telerik.WinControls.Export
Public Class Auswertungslink18
    Dim oDBClasses As New DBClasses

    Private Sub Auswertungslink18_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Location = New Point(0, 0)
        Me.Width = 1430
        Me.Height = System.Configuration.ConfigurationManager.AppSettings("height2")
        ' Opacity stays at zero while the window is set up and goes back to 1 at the end, so the
        ' half-built window is not shown.
        Me.Opacity = 0
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Me.MdiParent = MainForm1
        MainForm1.Auswertung(18) = True
        RadGridView27.Location = New Point(0, 27)
        RadGridView27.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        RadGridView27.Width = 1429
        RadGridView27.Height = System.Configuration.ConfigurationManager.AppSettings("height3")
        RadGridView27.AutoScroll = True
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        MainForm1.Kontaktbearbeitung = ""
        ' The row count in the title is read here, before TabmgrMySQL is called, so it shows the
        ' rows the grid holds at this point.
        RadGridView27.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink18'", "Alias_Inhalt") + " (" + RadGridView27.RowCount.ToString + ")"
        RadGridView27.ClearSelection()
        RadGridView27.CurrentRow = Nothing
        RadGridView27.MasterTemplate.CaseSensitive = False
        RadGridView27.TableElement.ScrollToRow(0)
        oDBClasses.TabmgrMySQL(RadGridView27, "Beitragsrechnungsliste", MainForm1.User)
        RadGridView27.Refresh()
        Me.Cursor = Windows.Forms.Cursors.Default
        Me.Focus()
        Me.Opacity = 1
    End Sub

    Private Sub RadGridView27_ViewCellFormatting1(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles RadGridView27.ViewCellFormatting
        ' Only header and group cells are recolored; data cells keep their default look.
        If TypeOf e.CellElement Is Telerik.WinControls.UI.GridHeaderCellElement OrElse TypeOf e.CellElement Is Telerik.WinControls.UI.GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub


    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Dim pfad As String
        ' The export folder is created if missing, so the export does not fail when the folder
        ' does not exist yet.
        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' The folder text is joined directly, so it must end with a path separator. Slashes and
        ' dots in the alias become underscores. In the timestamp, spaces become underscores and
        ' dots, colons and slashes are dropped, so a time of 14:07:09 becomes 140709.
        pfad = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink18'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") + ".xlsx"

        Dim exporter As New GridViewSpreadStreamExport(RadGridView27)
        ' The grid's visual settings are written into the workbook along with the data.
        exporter.ExportVisualSettings = True
        exporter.RunExport(pfad, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " + pfad + " ist beendet!")
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim exportToCSV As New Telerik.WinControls.UI.Export.ExportToCSV(RadGridView27)
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Dim pfad As String
        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' This is the same name as the Excel export but without an extension. The exporter adds it
        ' from FileExtension, which is why the message appends .csv itself.
        pfad = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink18'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        ' Summary rows are left out, and the text is written as UTF-8.
        exportToCSV.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        exportToCSV.FileExtension = "csv"
        exportToCSV.Encoding = New System.Text.UTF8Encoding()
        exportToCSV.RunExport(pfad)
        MessageBox.Show("Der Export nach " + pfad + ".csv ist beendet!")
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub
End Class
