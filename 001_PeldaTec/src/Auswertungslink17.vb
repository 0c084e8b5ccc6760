' Shows the rows of the dauerspendenliste table in a grid inside MainForm1 and exports them to
' Excel or CSV. Load keeps the form invisible while it sizes itself from app settings, fills the
' dataset, builds the grid title and applies TabmgrMySQL to the grid, then makes it visible. Both
' export handlers read the export folder from the Konfiguration table, create it if absent, and
' build a file name from the configured alias plus the current time.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports Telerik.WinControls.Export
Imports System.IO
Imports System.Configuration
Public Class Auswertungslink17
    Dim oDBClasses As New DBClasses

    Private Sub Auswertungslink17_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Width = 1430
        Me.Height = ConfigurationManager.AppSettings("height2")
        ' Opacity stays at 0 while the grid is sized and filled and is set back to 1 as the last
        ' step of Load.
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        MdiParent = MainForm1
        ' Sets slot 17 of MainForm1.Auswertung to True, the same number as this form's name.
        MainForm1.Auswertung(17) = True
        RadGridView26.Location = New System.Drawing.Point(0, 27)
        RadGridView26.Margin = New Padding(0, 0, 0, 0)
        RadGridView26.Width = 1429
        RadGridView26.Height = ConfigurationManager.AppSettings("height3")
        RadGridView26.AutoScroll = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        MainForm1.Kontaktbearbeitung = ""
        DauerspendenlisteTableAdapter1.Fill(PeldatecDataSet11.dauerspendenliste)
        ' Runs after Fill, so the count is the number of loaded rows, giving a title such as
        ' "Alias (42)".
        RadGridView26.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink17'", "Alias_Inhalt") & " (" & RadGridView26.RowCount.ToString & ")"
        RadGridView26.ClearSelection()
        RadGridView26.CurrentRow = Nothing
        RadGridView26.TableElement.MasterTemplate.CaseSensitive = False
        ' Under the TORSATEC licence name the seventh column (index 6) gets a different header.
        If MainForm1.Lizname = "TORSATEC" Then
            RadGridView26.Columns(6).HeaderText = "Mitgliedsart"
        End If
        RadGridView26.TableElement.ScrollToRow(0)
        oDBClasses.TabmgrMySQL(RadGridView26, "Dauerspendenliste", MainForm1.User)
        RadGridView26.Refresh()
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
    End Sub

    Private Sub RadGridView26_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView26.ViewCellFormatting
        ' Only header and group cells are recoloured; data cells keep their default look.
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub


    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' The folder and name are joined without a separator, so docpath must end with one; the
        ' alias's slashes and dots become underscores and a time such as "13:45:10" becomes
        ' "134510".
        Dim va As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") &
            Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink17'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"
        Dim excelExport As GridViewSpreadStreamExport = New GridViewSpreadStreamExport(RadGridView26)
        excelExport.ExportVisualSettings = True
        excelExport.RunExport(va, New SpreadStreamExportRenderer())

        MessageBox.Show("Der Export nach " & va & " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim computerPath As String
        Dim export As ExportToCSV = New ExportToCSV(RadGridView26)
        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' No extension is added here; the message below appends ".csv" to match the FileExtension
        ' set on the exporter.
        computerPath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") &
            Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink17'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        ' ExportAll writes the grid's summary rows along with the data rows.
        export.SummariesExportOption = SummariesOption.ExportAll
        export.FileExtension = "csv"
        export.Encoding = New System.Text.UTF8Encoding
        export.RunExport(computerPath)

        MessageBox.Show("Der Export nach " & computerPath & ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub
End Class
