' Shows monthly donation totals from the Spenden table for a rolling two-year window, in a grid
' and a chart that share one binding source. Load opens a MySQL connection kept in oleConn1, fills
' the grid through DBClasses, binds the chart to the same binding source and fills the institution
' drop-down. Choosing an institution reruns the same query, filtered to that id, on the same
' connection. Menu items export the grid to XLSX or CSV in a folder read from the Konfiguration
' table, or show a print preview of the chart.
Imports System.IO
Imports System.Text
Imports Telerik.WinControls.UI.Export
Imports DGVPrinterHelper
Imports Telerik.Charting
Imports System.Configuration
Imports Devart.Data.MySql
Imports Telerik.WinControls.UI
Imports System.Data
Imports Telerik.WinControls.Export
Imports System.ComponentModel
Imports Telerik.Windows.Data

Public Class Auswertungslink14
    Private oDBClasses As DBClasses = New DBClasses
    ''' <summary>
    ''' Opened once in Load and kept open. The drop-down handler reuses it, so it depends on Load
    ''' having run first.
    ''' </summary>
    Private oleConn1 As MySqlConnection
    ''' <summary>
    ''' Stays False while Load runs, so drop-down changes raised during filling are ignored until
    ''' the form is fully loaded.
    ''' </summary>
    Private mload As Boolean
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent() Aufruf hinzu.

    End Sub
    Private Sub Auswertungslink14_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim sql As String
        Dim sql2 As String
        Dim sort As String
        Dim daMGMT As MySqlDataAdapter = New MySqlDataAdapter
        Dim dsMGMT As DataSet = New DataSet()
        Dim xtableMGMT As DataTable = New DataTable()
        Dim oSqlCommandBuilder As MySqlCommandBuilder = New MySqlCommandBuilder()


        mload = False
        Me.Height = ConfigurationManager.AppSettings("height2")
        Me.Width = 1430
        Me.Location = New Point(0, 0)
        ' The form stays invisible, with a wait cursor, until the end of Load sets opacity back to
        ' 1.
        Me.Opacity = 0.0#
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.MdiParent = MainForm1
        MainForm1.Auswertung(14) = True

        RadGridView23.Location = New Point(10, 80)
        RadGridView23.Width = 1390
        RadGridView23.Height = ConfigurationManager.AppSettings("height4")
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None

        Me.SpendenstatistikmonatlichTableAdapter.Fill(Me.PeldatecDataSet11.spendenstatistikmonatlich)


        oleConn1 = Nothing
        ' The connection string holds the placeholders XXX, YYY, ZZZ and PPP. They are replaced in
        ' turn by the server, database name, port and password values held on LoginForm1.
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()

        ' The start date is the first day of next month two years back. For example, in March
        ' 2024, Now.AddMonths(1) is April 2024, so the bound is '2022-4-01', which covers April
        ' 2022 through March 2024. EinrichtungID >= 0 includes all institutions.
        sql = "SELECT YEAR(Tag_der_Zuwendung) AS Jahr, MONTH(Tag_der_Zuwendung) AS Monat, SUM(Betrag) AS Summe, CONCAT(CONCAT(CAST(EXTRACT(MONTH FROM Tag_der_Zuwendung) AS VARCHAR(10)), '/'), CAST(EXTRACT(YEAR FROM  Tag_der_Zuwendung) AS VARCHAR(10))) AS Periode FROM Spenden WHERE EinrichtungID >=0 and Tag_der_Zuwendung <> '1900-01-01' AND (YEAR(Tag_der_Zuwendung) > 1900) AND (Tag_der_Zuwendung >= '" & Year(Now.AddMonths(1).AddYears(-2)) & "-" & Month(Now.AddMonths(1)) & "-01') GROUP BY YEAR(Tag_der_Zuwendung), MONTH(Tag_der_Zuwendung) ORDER BY Jahr, Monat"

        sort = ""
        ' Fills the grid and SpendenstatistikmonatlichBindingSource from the query, using new
        ' adapter, dataset and table objects for each load.
        oDBClasses.Load_RadDatagridMySql(sql, RadGridView23, xtableMGMT, dsMGMT, oleConn1, daMGMT, sort, oSqlCommandBuilder, SpendenstatistikmonatlichBindingSource)

        ' The title is the alias stored in Konfiguration under 'Auswertungslink14', followed by
        ' the current row count in parentheses.
        RadGridView23.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink14'", "Alias_Inhalt") & " (" & RadGridView23.RowCount.ToString & ")"
        RadGridView23.ClearSelection()
        RadGridView23.CurrentRow = Nothing
        RadGridView23.MasterTemplate.CaseSensitive = False

        RadGridView23.TableElement.ScrollToRow(0)
        ' The chart binds to the grid's binding source, so it shows the same rows. The sort keeps
        ' the points in year and month order.
        RadChartView2.DataSource = SpendenstatistikmonatlichBindingSource
        RadChartView2.DataSource.Sort = "Jahr, Monat"
        RadChartView2.Refresh()


        ' ComboBox Einrichtung tid
        sql2 = "SELECT id,Name,Status FROM Einrichtung where UPPER(Status)='AKTIV' and Name<>'keine' "
        oDBClasses.Load_ComboboxMySQL(sql2, RadDropDownList2, oleConn1, "Name", "id")
        ' This text is only a display value set after the list is filled. It carries no
        ' institution id.
        RadDropDownList2.Text = "--- Alle ---"
        RadDropDownList2.Refresh()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Focus()
        Me.Opacity = 1.0#
        mload = True
    End Sub


    ''' <summary>
    ''' Gives header cells and group-row content cells a light grey background.
    ''' </summary>
    Private Sub RadGridView23_ViewCellFormatting1(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles RadGridView23.ViewCellFormatting
        If TypeOf (e.CellElement) Is GridHeaderCellElement OrElse TypeOf (e.CellElement) Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The export folder comes from the docpath column of the 'Exportpfad' row and is created
        ' if it does not yet exist.
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' The path is the folder, then the alias with '/' and '.' turned into '_', then a
        ' timestamp. Under a culture that prints 15.03.2024 14:05:09, the timestamp becomes
        ' 15032024_140509.
        Dim sFileName As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink14'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString(), " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"

        Dim xlsxex As GridViewSpreadStreamExport = New GridViewSpreadStreamExport(RadGridView23)
        xlsxex.ExportVisualSettings = True
        xlsxex.RunExport(sFileName, New SpreadStreamExportRenderer())

        MessageBox.Show("Der Export nach " & sFileName & " ist beendet!")
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim sFileName As String
        Dim exporter As ExportToCSV = New ExportToCSV(RadGridView23)

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' The same name is built here without an extension. The exporter adds the extension from
        ' FileExtension, so the message appends '.csv' itself.
        sFileName = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink14'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString(), " ", "_"), ".", ""), ":", ""), "/", "")

        ' Summary rows are left out, so the file holds only the data rows.
        exporter.SummariesExportOption = SummariesOption.DoNotExport
        exporter.FileExtension = "csv"
        exporter.Encoding = New System.Text.UTF8Encoding()
        exporter.RunExport(sFileName)

        MessageBox.Show("Der Export nach " & sFileName & ".csv ist beendet!")
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub RadMenuItem4_Click(sender As Object, e As EventArgs) Handles RadMenuItem4.Click
        RadChartView2.PrintPreview()
    End Sub
    ''' <summary>
    ''' Reloads the grid for the chosen institution. The chart follows because it shares the binding
    ''' source.
    ''' </summary>
    Private Sub RadDropDownList2_SelectedValueChanged(sender As Object, e As EventArgs) Handles RadDropDownList2.SelectedValueChanged
        Dim sql As String
        Dim sort As String
        Dim daMGMT As MySqlDataAdapter = New MySqlDataAdapter
        Dim dsMGMT As DataSet = New DataSet()
        Dim xtableMGMT As DataTable = New DataTable()
        Dim oSqlCommandBuilder As MySqlCommandBuilder = New MySqlCommandBuilder()
        Dim einrichtungId As Long
        If mload = False Then
            Exit Sub
        End If
        If IsNothing(RadDropDownList2.SelectedValue) = False Then
            ' Any selected value that does not parse as a Long leaves the grid unchanged.
            If Long.TryParse(RadDropDownList2.SelectedValue.ToString, einrichtungId) = False Then
                Exit Sub
            End If
            ' Uses the same query and date window as Load, but with an equality filter on the
            ' chosen institution id instead of EinrichtungID >= 0.
            sql = "SELECT YEAR(Tag_der_Zuwendung) AS Jahr, MONTH(Tag_der_Zuwendung) AS Monat, SUM(Betrag) AS Summe, CONCAT(CONCAT(CAST(EXTRACT(MONTH FROM Tag_der_Zuwendung) AS VARCHAR(10)), '/'), CAST(EXTRACT(YEAR FROM  Tag_der_Zuwendung) AS VARCHAR(10))) AS Periode FROM Spenden WHERE EinrichtungID =" & einrichtungId.ToString & " and Tag_der_Zuwendung <> '1900-01-01' AND (YEAR(Tag_der_Zuwendung) > 1900) AND (Tag_der_Zuwendung >= '" & Year(Now.AddMonths(1).AddYears(-2)) & "-" & Month(Now.AddMonths(1)) & "-01') GROUP BY YEAR(Tag_der_Zuwendung), MONTH(Tag_der_Zuwendung) ORDER BY Jahr, Monat"
            sort = ""
            oDBClasses.Load_RadDatagridMySql(sql, RadGridView23, xtableMGMT, dsMGMT, oleConn1, daMGMT, sort, oSqlCommandBuilder, SpendenstatistikmonatlichBindingSource)
            ' The title is rebuilt so the row count matches the filtered result.
            RadGridView23.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink14'", "Alias_Inhalt") & " (" & RadGridView23.RowCount.ToString & ")"
            RadGridView23.Refresh()
        End If


    End Sub
End Class
