' Shows donation sums per calendar year in a grid and a chart, with a filter by active facility,
' Excel and CSV export of the grid and a print preview of the chart. Load builds the connection,
' runs the unfiltered yearly query into the grid through the binding source the chart also uses,
' and then fills the facility dropdown. The connection opened in Load stays in oleConn1 and is
' reused by the dropdown handler. The mload flag blocks that handler until Load has finished.
Imports System.IO
Imports Devart.Data.MySql
Imports System.Data.DataTable
Imports Telerik.Reporting
Imports Telerik.WinControls.UI.Export
Imports System.Text
Imports Telerik.Windows.Documents.Spreadsheet.Expressions.Functions
Imports Telerik.Charting


Public Class Auswertungslink13
    Dim oDBClasses As New DBClasses
    ''' <summary>
    ''' Opened in Load and kept open afterwards, because the facility filter queries through it.
    ''' </summary>
    Dim oleConn1 As MySqlConnection
    ''' <summary>
    ''' False while Load runs, so value changes raised while the dropdown is being filled do not
    ''' start a reload; set True at the end of Load.
    ''' </summary>
    Dim mload As Boolean

    Private Sub Auswertungslink13_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim strSQL As String
        Dim strSQL2 As String
        Dim selString As String
        Dim oDataAdapt2 As New MySqlDataAdapter
        Dim oDataSet2 As New DataSet
        Dim oDataTable2 As New DataTable
        Dim oOleDBCommandBuilder2 As New MySqlCommandBuilder

        mload = False
        ' Height comes from the app setting "height2". The form is kept invisible with opacity 0
        ' while loading and shown at the end.
        Me.Height = System.Configuration.ConfigurationManager.AppSettings.Item("height2")
        Me.Width = 1430
        Me.Location = New Point(0, 0)
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = My.Forms.MainForm1
        ' Flags evaluation 13 as open on the main form.
        My.Forms.MainForm1.Auswertung(13) = True
        RadGridView22.Location = New Point(10, 80)
        RadGridView22.Width = 1390
        RadGridView22.Height = System.Configuration.ConfigurationManager.AppSettings.Item("height4")
        Me.FormBorderStyle = FormBorderStyle.None


        ' The connection string template holds placeholders XXX, YYY, ZZZ and PPP, which are
        ' replaced with values from the login form.
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", My.Forms.LoginForm1.Servername), "YYY", My.Forms.LoginForm1.DBPeldaTecName), "ZZZ", My.Forms.LoginForm1.Port), "PPP", My.Forms.LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()

        Me.SpendenstatistikTableAdapter.Fill(Me.PeldatecDataSet11.spendenstatistik)
        oleConn1.Dispose()
        oleConn1 = Nothing
        ' A fresh connection is built and opened after the table-adapter fill. The grid load and
        ' the dropdown filter use this connection.
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", My.Forms.LoginForm1.Servername), "YYY", My.Forms.LoginForm1.DBPeldaTecName), "ZZZ", My.Forms.LoginForm1.Port), "PPP", My.Forms.LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()
        ' Groups all donations with EinrichtungID >= 0 by year, skipping years up to 1900. For
        ' example, two 2020 rows of 50 and 25 give Jahr 2020, Summe 75.
        strSQL = " Select YEAR(Tag_der_Zuwendung) As Jahr, SUM(Betrag) As Summe From Spenden Where (Year(Tag_der_Zuwendung) > 1900) and EinrichtungID >=0 Group By Year(Tag_der_Zuwendung) Order By Jahr"
        selString = ""
        oDBClasses.Load_RadDatagridMySql(strSQL, RadGridView22, oDataTable2, oDataSet2, oleConn1, oDataAdapt2, selString,
                                       oOleDBCommandBuilder2, SpendenstatistikBindingSource)
        ' The title is the Alias_Inhalt text of the Konfiguration row 'Auswertungslink13' plus the
        ' row count, such as "(12)".
        RadGridView22.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink13'", "Alias_Inhalt") & " (" & RadGridView22.RowCount.ToString & ")"
        RadGridView22.ClearSelection()
        RadGridView22.CurrentRow = Nothing
        RadGridView22.MasterTemplate.CaseSensitive = False
        RadGridView22.TableElement.ScrollToRow(0)
        ' The chart shares the grid's binding source and is sorted by Jahr.
        RadChartView1.DataSource = SpendenstatistikBindingSource
        RadChartView1.DataSource.Sort = "Jahr"

        RadChartView1.Refresh()



        ' Lists only facilities whose status is 'AKTIV' in any letter case, leaving out the one
        ' named 'keine'.
        strSQL2 = "SELECT id,Name,Status FROM Einrichtung where UPPER(Status)='AKTIV' and Name<>'keine' "
        oDBClasses.Load_ComboboxMySQL(strSQL2, RadDropDownList2, oleConn1, "Name", "id")
        ' This placeholder text has no selected value, which matches the unfiltered data just
        ' loaded.
        RadDropDownList2.Text = "--- Alle ---"
        RadDropDownList2.Refresh()

        Me.Cursor = Cursors.Default
        Me.Focus()

        Me.Opacity = 1
        mload = True

    End Sub

    Private Sub RadGridView22_ViewCellFormatting1(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles RadGridView22.ViewCellFormatting
        ' Header and group cells are painted light gray. The Excel export keeps this because it
        ' exports visual settings.
        If (TypeOf e.CellElement Is Telerik.WinControls.UI.GridHeaderCellElement) OrElse (TypeOf e.CellElement Is Telerik.WinControls.UI.GridGroupContentCellElement) Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub
    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Dim exp As Telerik.WinControls.Export.GridViewSpreadStreamExport
        Dim expr As Telerik.WinControls.ISpreadStreamExportRenderer
        Dim filename As String

        Me.Cursor = Cursors.WaitCursor

        ' The export folder is the docpath of the Konfiguration row 'Exportpfad' and is created if
        ' it is missing.
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' The name is built as folder + alias (with "/" and "." turned into "_") + "_" + current
        ' time (spaces become "_" and ".", ":" and "/" are removed). Because the folder is joined
        ' directly, the stored path needs a trailing separator.
        filename = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink13'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") + ".xlsx"
        exp = New Telerik.WinControls.Export.GridViewSpreadStreamExport(RadGridView22)
        exp.ExportVisualSettings = True
        expr = New Telerik.WinControls.Export.SpreadStreamExportRenderer
        exp.RunExport(filename, expr)

        MessageBox.Show("Der Export nach " + filename + " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim exp As ExportToCSV
        Dim filename As String

        ' The name below has no extension, so FileExtension supplies "csv", and the message adds
        ' ".csv" to match.
        exp = New ExportToCSV(RadGridView22)
        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        filename = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink13'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        ' Summary rows are left out of the CSV.
        exp.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        exp.FileExtension = "csv"
        exp.Encoding = New UTF8Encoding()
        exp.RunExport(filename)
        MessageBox.Show("Der Export nach " + filename + ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem4_Click(sender As Object, e As EventArgs) Handles RadMenuItem4.Click
        ' Previews the chart only, not the grid.
        RadChartView1.PrintPreview()
    End Sub


    Private Sub RadDropDownList2_SelectedValueChanged(sender As Object, e As EventArgs) Handles RadDropDownList2.SelectedValueChanged
        Dim strSQL As String
        Dim selString As String
        Dim oDataAdapt As New MySqlDataAdapter
        Dim oDataSet As New DataSet
        Dim oDataTable As New DataTable
        Dim oOleDBCommandBuilder As New MySqlCommandBuilder
        Dim einrichtungId As Long

        If mload = False Then
            Exit Sub
        End If
        ' Only a selected value that parses as a number triggers a reload. Parsing into a Long
        ' means only digits go into the SQL text.
        If Not IsNothing(RadDropDownList2.SelectedValue) AndAlso Long.TryParse(RadDropDownList2.SelectedValue.ToString, einrichtungId) Then

            strSQL = " Select YEAR(Tag_der_Zuwendung) As Jahr, SUM(Betrag) As Summe From Spenden Where (Year(Tag_der_Zuwendung) > 1900) and EinrichtungID =" + einrichtungId.ToString + " Group By Year(Tag_der_Zuwendung) Order By Jahr"
            selString = ""
            ' Reloads through the shared oleConn1 into the same binding source the chart is bound
            ' to.
            oDBClasses.Load_RadDatagridMySql(strSQL, RadGridView22, oDataTable, oDataSet, oleConn1, oDataAdapt, selString,
                                       oOleDBCommandBuilder, SpendenstatistikBindingSource)
            ' Recomputes the title so the count reflects the filtered rows.
            RadGridView22.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink13'", "Alias_Inhalt") & " (" & RadGridView22.RowCount.ToString & ")"
            RadGridView22.Refresh()
        End If

    End Sub
End Class
