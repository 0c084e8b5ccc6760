' Opens as a borderless MDI child that loads the sales statistics table into a grid, hidden until
' the layout is set, and titles the grid with a configured alias and the row count. Two menu items
' export the grid's current view, to xlsx or to UTF-8 csv, into a configured export folder. The
' file name is built from the alias and the current time.
Imports System.IO
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports Telerik.WinControls.Export

Public Class Auswertungslink6
    Dim oDBClasses As New DBClasses
    Private Sub Auswertungslink6_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Location = New Point(0, 0)
        Me.Width = 1430
        Me.Height = System.Configuration.ConfigurationManager.AppSettings("height2")
        ' Opacity stays 0 until the end of Load, so the form is only shown once filled and
        ' arranged.
        Me.Opacity = 0 'Transparenz des Formulars
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1 'Zuordung zum "Mutter-Formular"
        ' Sets the main form's flag at index 6 while this form is open.
        MainForm1.Auswertung(6) = True
        Me.RadGridView15.Location = New Point(0, 27)
        Me.RadGridView15.Margin = New Padding(0, 0, 0, 0)
        Me.RadGridView15.Width = 1429
        Me.RadGridView15.Height = System.Configuration.ConfigurationManager.AppSettings("height3")
        Me.RadGridView15.AutoScroll = True
        Me.FormBorderStyle = FormBorderStyle.None

        MainForm1.Kontaktbearbeitung = ""
        Me.VerkaufsstatistikTableAdapter1.Fill(Me.PeldatecDataSet11.verkaufsstatistik)

        ' Built after Fill, so the count is the loaded rows, e.g. alias "Verkauf" with 120 rows
        ' gives "Verkauf (120)".
        Me.RadGridView15.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink6'", "Alias_Inhalt") & " (" & Me.RadGridView15.RowCount.ToString & ")"
        Me.RadGridView15.ClearSelection()
        Me.RadGridView15.CurrentRow = Nothing
        Me.RadGridView15.MasterTemplate.CaseSensitive = False 'Groß/Kleinschreibung beim Filtern ignorieren
        Me.RadGridView15.TableElement.ScrollToRow(0)
        ' Runs after the data and title are set, with the grid, the table name and the current
        ' user.
        oDBClasses.TabmgrMySQL(RadGridView15, "Verkaufsstatistik", MainForm1.User)
        Me.RadGridView15.Refresh()

        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
    End Sub

    Private Sub RadGridView15_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView15.ViewCellFormatting
        ' Only header and group cells are recoloured; data cells keep their default look.
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Me.Cursor = Cursors.WaitCursor
        ' The export folder is read from the configuration on each click and created if it does
        ' not exist.
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        ' The folder is joined with no separator added, so it must end with one. "/" and "." in
        ' the alias become "_", and the time drops ":", so 14:05:09 becomes 140509.
        Dim filePath As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink6'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString(), " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"

        ' Der Pfad in dem sich die Excel-Datei befindet
        Dim exporter = New GridViewSpreadStreamExport(RadGridView15)

        ' sollen die Aussehen- und Formateigenschaften des RadGridView übernommen werden
        exporter.ExportVisualSettings = True

        ' den GridView-Export starten
        exporter.RunExport(filePath, New SpreadStreamExportRenderer())

        ' Messagebox mit Info ausgeben
        MessageBox.Show("Der Export nach " & filePath & " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim exporter = New Telerik.WinControls.UI.Export.ExportToCSV(RadGridView15)

        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        ' No extension here; the exporter appends it from FileExtension, which is why the message
        ' adds ".csv".
        Dim filePath As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink6'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString(), " ", "_"), ".", ""), ":", ""), "/", "")
        ' Summary rows are left out, so the csv holds only the data rows.
        exporter.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        exporter.FileExtension = "csv"
        ' A new UTF8Encoding() writes no byte order mark.
        exporter.Encoding = New System.Text.UTF8Encoding()
        exporter.RunExport(filePath)
        MessageBox.Show("Der Export nach " & filePath & ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub
End Class
