' MDI child form that shows the grid RadGridView29 and exports its contents. The load handler
' sizes the form and grid from fixed values and app settings, sets the title from a configuration
' value plus the row count, then passes the grid to TabmgrMySQL with the current user. The two
' menu handlers build the same file name from the configured export directory, the title alias and
' the current time, and write either an .xlsx or a .csv file.
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export

Public Class Auswertungslink20
    Dim oDBClasses As New DBClasses

    Private Sub Auswertungslink20_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Width = 1430
        Me.Height = System.Configuration.ConfigurationManager.AppSettings("height2")
        Me.Opacity = 0.0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        ' Sets entry 20 of MainForm1.Auswertung to True when this form loads.
        MainForm1.Auswertung(20) = True
        Me.RadGridView29.Location = New System.Drawing.Point(0, 27)
        Me.RadGridView29.Margin = New Padding(0, 0, 0, 0)
        Me.RadGridView29.Width = 1429
        Me.RadGridView29.Height = System.Configuration.ConfigurationManager.AppSettings("height3")
        Me.RadGridView29.AutoScroll = True
        Me.FormBorderStyle = FormBorderStyle.None

        MainForm1.Kontaktbearbeitung = ""

        RadGridView29.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink20'", "Alias_Inhalt") & " (" & RadGridView29.RowCount.ToString & ")"

        RadGridView29.ClearSelection()
        RadGridView29.CurrentRow = Nothing
        RadGridView29.MasterTemplate.CaseSensitive = False
        RadGridView29.TableElement.ScrollToRow(0)

        oDBClasses.TabmgrMySQL(RadGridView29, "Beitragsrechnungsliste", MainForm1.User)
        RadGridView29.Refresh()

        Me.Cursor = Cursors.Default
        Me.Focus()

        Me.Opacity = 1.0

    End Sub

    Private Sub RadGridView29_ViewCellFormatting1(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles RadGridView29.ViewCellFormatting
        ' Only header cells and group rows get the gray background; data cells keep their default
        ' colors.
        If TypeOf (e.CellElement) Is GridHeaderCellElement OrElse TypeOf (e.CellElement) Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If

    End Sub

    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Dim pfad As String

        Me.Cursor = Cursors.WaitCursor

        ' The directory is created if it is missing, so the export never writes into a nonexistent
        ' folder.
        If Not (System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' The directory is joined without a separator, so the configured path must end with one.
        ' In the alias, "/" and "." become "_". In the timestamp, spaces become "_" and dots,
        ' colons and slashes are removed, so the file name holds no path or drive characters.
        pfad = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink20'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"
        Dim exporter As New Telerik.WinControls.Export.GridViewSpreadStreamExport(RadGridView29)
        exporter.ExportVisualSettings = True
        exporter.RunExport(pfad, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " + pfad + " ist beendet!")
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click

        Dim exporter As ExportToCSV = New ExportToCSV(RadGridView29)

        Me.Cursor = Cursors.WaitCursor
        Dim pfad As String

        If Not (System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        pfad = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink20'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        ' Summary rows are written to the CSV along with the data rows.
        exporter.SummariesExportOption = SummariesOption.ExportAll
        exporter.FileExtension = "csv"
        exporter.Encoding = New System.Text.UTF8Encoding()
        exporter.RunExport(pfad)
        MessageBox.Show("Der Export nach " + pfad + ".csv ist beendet!")
        Me.Cursor = Cursors.Default

    End Sub

End Class
