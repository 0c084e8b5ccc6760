' Shows the stock list (lagerliste) in a borderless grid inside the main MDI window and exports
' the grid to files. On load, the form fills the data set and sets the grid title from a
' configured alias plus the row count. It then passes the grid, "Lagerliste" and the current user
' to TabmgrMySQL. Two menu handlers build a timestamped file name in the configured export
' directory. They write the grid either as an xlsx workbook or as a UTF-8 CSV file.
Imports System.IO
Imports System.Text
Imports System.Text.Encoding
Imports System.Configuration

Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports telerik.reporting
Imports telerik.reporting.processing
Imports Telerik.WinControls.Export
Public Class Auswertungslink11

    Dim oDBClasses As New DBClasses

    Private Sub Auswertungslink11_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Location = New Point(0, 0)

        Me.Width = 1430
        ' The setting is a string that is converted implicitly, so the key must hold a number.
        Me.Height = ConfigurationManager.AppSettings.Item("height2")
        ' The form stays invisible with a wait cursor while it is sized, filled and configured;
        ' opacity returns to 1 only at the end of Load.
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor

        Me.MdiParent = MainForm1
        MainForm1.Auswertung(11) = True

        RadGridView20.Location = New Point(0, 27)
        RadGridView20.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        RadGridView20.Width = 1429
        RadGridView20.Height = ConfigurationManager.AppSettings.Item("height3")

        RadGridView20.AutoScroll = True

        Me.FormBorderStyle = FormBorderStyle.None

        MainForm1.Kontaktbearbeitung = ""

        ' The fill must come before the title line, because the title reads RowCount and would
        ' otherwise show 0.
        Me.LagerlisteTableAdapter1.Fill(Me.PeldatecDataSet11.lagerliste)

        RadGridView20.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink11'", "Alias_Inhalt") & " (" & RadGridView20.RowCount.ToString & ") - Filter bei 'Lagerbestand' auf 'Größer als: 0' setzen, um nur den Bestand anzuzeigen!"

        ' Clearing both the selection and CurrentRow leaves no row highlighted when the form
        ' opens.
        RadGridView20.ClearSelection()
        RadGridView20.CurrentRow = Nothing

        RadGridView20.MasterTemplate.CaseSensitive = False
        RadGridView20.TableElement.ScrollToRow(0)

        oDBClasses.TabmgrMySQL(RadGridView20, "Lagerliste", MainForm1.User)
        RadGridView20.Refresh()

        Me.Cursor = Cursors.Default

        Me.Focus()

        Me.Opacity = 1

    End Sub

    Private Sub RadGridView20_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView20.ViewCellFormatting

        ' Only header and group cells get the grey background; data cells keep their default
        ' colours.
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If

    End Sub

    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click

        Me.Cursor = Cursors.WaitCursor
        ' CreateDirectory also creates any missing parent folders of the configured path.
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' The docpath is concatenated directly, so it must end with a path separator. The alias
        ' has "/" and "." replaced by "_", so "Lager.Liste" becomes "Lager_Liste". Spaces in the
        ' timestamp become "_", and dots, colons and slashes are removed, so a time of 14:05:09
        ' turns into 140509.
        Dim fileName As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink11'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"
        Dim exporter As New GridViewSpreadStreamExport(RadGridView20)
        ' Grid formatting, such as the grey header cells, is carried into the workbook.
        exporter.ExportVisualSettings = True
        exporter.RunExport(fileName, New SpreadStreamExportRenderer())
        System.Windows.Forms.MessageBox.Show("Der Export nach " & fileName & " ist beendet!")
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click

        Dim fileName As String

        Dim csvExport As New Telerik.WinControls.UI.Export.ExportToCSV(RadGridView20)
        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        ' The name is built like the xlsx one but without an extension, which comes from
        ' FileExtension; that is why the message appends ".csv".
        fileName = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink11'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        ' Summary rows are left out, so the CSV holds only header and data rows.
        csvExport.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        csvExport.FileExtension = "csv"
        csvExport.Encoding = New UTF8Encoding()
        csvExport.RunExport(fileName)
        System.Windows.Forms.MessageBox.Show("Der Export nach " & fileName & ".csv ist beendet!")
        Me.Cursor = Cursors.Default

    End Sub

End Class
