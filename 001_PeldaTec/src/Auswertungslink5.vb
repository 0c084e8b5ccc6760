' Shows a full-width grid of member records read from Mitgliederliste over a MySQL connection that
' opens when the form loads and is disposed with the form. Each row has an edit button that opens
' Kontaktsingle for that KontaktID and then reloads the grid. Two menu items export the visible
' grid to xlsx or csv files under a configured folder. The load and reload steps use the same
' query and the same RemoveKontakteMySQL filter, so the two lists stay the same.
Imports System.ComponentModel
Imports System.Configuration
Imports System.IO
Imports System.Text
Imports Devart.Data.MySql
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export

Public Class Auswertungslink5
    Dim oDBClasses As New DBClasses
    ''' <summary>
    ''' Opened in the Load handler and reused by the command-cell reload, so a row click relies on
    ''' Load having run first.
    ''' </summary>
    Dim oleConn1 As MySqlConnection

    Public Sub New()
        InitializeComponent()
        ' CellFormatting is attached by hand here, while ViewCellFormatting is bound through
        ' Handles.
        AddHandler RadGridView14.CellFormatting, AddressOf RadGridView14_CellFormatting
    End Sub

    Private Sub Auswertungslink5_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim objDataAdapter As New MySqlDataAdapter
        Dim objDataSet As New DataSet
        Dim objDataTable As New DataTable
        Dim objcommandbuilder As New MySqlCommandBuilder
        Dim strsql, strsql1 As String

        Me.Location = New Point(0, 0)
        Me.Width = 1430
        ' The AppSettings string is converted implicitly to an integer height.
        Me.Height = ConfigurationManager.AppSettings("height2")
        ' The form stays invisible with a wait cursor until the Opacity = 1 step at the end, so
        ' the half-built grid is never shown.
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        MainForm1.Auswertung(5) = True
        RadGridView14.Location = New Point(0, 27)
        RadGridView14.Margin = New Padding(0, 0, 0, 0)
        RadGridView14.Width = 1429
        RadGridView14.Height = ConfigurationManager.AppSettings("height3")
        RadGridView14.AutoScroll = True
        FormBorderStyle = FormBorderStyle.None

        ' Clears the selected contact, so that an edit opened later starts from a value this form
        ' sets.
        MainForm1.Kontaktbearbeitung = ""

        oleConn1 = Nothing
        ' Each placeholder token in the stored connection string is replaced in turn with the
        ' server, database, port and password values held by LoginForm1.
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()

        strsql = "SELECT KontaktID, Beitrag, Bezahlt, Letzte_Zahlung, Empf, PLZ, Ort, Geburtsdatum, Eintrittsdatum, Arbeitskreis, Landesverband, Zeitung FROM Mitgliederliste"
        strsql1 = ""
        oDBClasses.Load_RadDatagridMySql(strsql, RadGridView14, objDataTable, objDataSet, oleConn1, objDataAdapter, strsql1, objcommandbuilder, MitgliederlisteBindingSource)
        ' The title is the configured alias followed by the row count, for example the alias plus
        ' " (42)" for 42 loaded rows.
        RadGridView14.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink5'", "Alias_Inhalt") + " (" + RadGridView14.RowCount.ToString + ")"
        RadGridView14.ClearSelection()
        RadGridView14.CurrentRow = Nothing
        RadGridView14.MasterTemplate.CaseSensitive = False

        oDBClasses.TabmgrMySQL(RadGridView14, "Mitgliederliste", MainForm1.User)
        ' The license value is trimmed and upper-cased before the comparison, so case and
        ' surrounding spaces do not matter.
        If Trim(UCase(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt"))) = "ASH" Then
            RadGridView14.MasterTemplate.Columns("Landesverband").HeaderText = "Kategorie 1"
            RadGridView14.MasterTemplate.Columns("Arbeitskreis").HeaderText = "Kategorie 2"
        End If

        ' Clears any existing sort, so the grid opens sorted only by Empf, ascending.
        RadGridView14.MasterTemplate.SortDescriptors.Clear()
        Dim descriptor As New SortDescriptor()
        descriptor.PropertyName = "Empf"
        descriptor.Direction = ListSortDirection.Ascending
        RadGridView14.MasterTemplate.SortDescriptors.Add(descriptor)


        Dim gcc As GridViewCommandColumn = New GridViewCommandColumn()
        gcc.Name = "CommandColumn14_1"
        gcc.UseDefaultText = True
        gcc.DefaultText = ""
        ' Image.FromFile throws if images/edit.png is absent below the startup path.
        gcc.Image = Image.FromFile(Application.StartupPath + "/images/edit.png")
        gcc.TextAlignment = ContentAlignment.MiddleCenter
        gcc.ImageAlignment = ContentAlignment.MiddleCenter
        ' Binding the button column to KontaktID makes e.Value in the click handler the row's
        ' contact id.
        gcc.FieldName = "KontaktID"
        gcc.HeaderText = "Ändern"
        gcc.Width = 50
        RadGridView14.MasterTemplate.Columns.Add(gcc)

        RadGridView14.TableElement.ScrollToRow(0)
        ' The same filter call is repeated after each reload in the click handler.
        oDBClasses.RemoveKontakteMySQL(RadGridView14, "Mitgliederliste", MainForm1.splist, "KontaktID", "Auswertungslink5")
        RadGridView14.Refresh()
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Colours header and group cells light grey.
    ''' </summary>
    Private Sub RadGridView14_ViewCellFormatting1(ByVal sender As Object, ByVal e As CellFormattingEventArgs) Handles RadGridView14.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Dim objFileStream As String
        Dim exporter As GridViewSpreadStreamExport
        Dim renderer As Telerik.WinControls.ISpreadStreamExportRenderer
        Me.Cursor = Cursors.WaitCursor
        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then _
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        ' The file name is export folder, alias with slashes and dots turned into underscores, an
        ' underscore, and the current time with spaces turned into underscores and dots, colons
        ' and slashes removed; for example, a time of 14:05:09 becomes 140509.
        objFileStream = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink5'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString(), " ", "_"), ".", ""), ":", ""), "/", "") + ".xlsx"
        exporter = New GridViewSpreadStreamExport(RadGridView14)
        ' Exports the grid's visual formatting as well as its values.
        exporter.ExportVisualSettings = True
        renderer = New SpreadStreamExportRenderer()
        exporter.RunExport(objFileStream, renderer)
        MessageBox.Show("Der Export nach " + objFileStream + " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim objExporter As New ExportToCSV(RadGridView14)
        Dim objFileStream As String

        Me.Cursor = Cursors.WaitCursor
        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' The path has no extension; FileExtension supplies csv, and the message adds ".csv" to
        ' match.
        objFileStream = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink5'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString(), " ", "_"), ".", ""), ":", ""), "/", "")
        ' Summary rows are left out of the CSV.
        objExporter.SummariesExportOption = SummariesOption.DoNotExport
        objExporter.FileExtension = "csv"
        objExporter.Encoding = New UTF8Encoding()
        objExporter.RunExport(objFileStream)
        MessageBox.Show("Der Export nach " + objFileStream + ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadGridView14_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView14.CommandCellClick
        Dim oleDBCommandBuilder1 As New MySqlCommandBuilder
        Dim oleDBDataAdapter1 As New MySqlDataAdapter
        Dim oDataTable1 As New DataTable
        Dim strsql, strchar As String

        ' Dispatch is by header text, so it must match the "Ändern" header set in Load.
        If e.Column.HeaderText = "Ändern" Then
            Me.Cursor = Cursors.WaitCursor
            ' The id is stored before the modal dialog opens, and the reload below runs only after
            ' the dialog closes.
            MainForm1.Kontaktbearbeitung = e.Value.ToString
            Kontaktsingle.ShowDialog()
            ' Layout is suspended during the reload and resumed after the filter and refresh, so
            ' the grid redraws once.
            RadGridView14.SuspendLayout()

            strchar = ""
            strsql = "SELECT KontaktID, Beitrag, Bezahlt, Letzte_Zahlung, Empf, PLZ, Ort, Geburtsdatum, Eintrittsdatum, Arbeitskreis, Landesverband, Zeitung FROM Mitgliederliste"
            ' Re-runs the load query on the connection opened in Load so that edits made in the
            ' dialog appear.
            oDBClasses.Load_RadDatagridMySql(strsql, RadGridView14, oDataTable1, PeldatecDataSet11, oleConn1, oleDBDataAdapter1, strchar, oleDBCommandBuilder1, MitgliederlisteBindingSource)
            oDBClasses.RemoveKontakteMySQL(RadGridView14, "Mitgliederliste", MainForm1.splist, "KontaktID", "Auswertungslink5")
            RadGridView14.Refresh()
            RadGridView14.ResumeLayout()
            Me.Cursor = Cursors.Default
        Else

        End If
    End Sub

    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView14_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

    ''' <summary>
    ''' Setting the field to Nothing after Dispose makes a second Disposed call skip the block.
    ''' </summary>
    Private Sub Auswertungslink5_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        If oleConn1 IsNot Nothing Then
            oleConn1.Dispose()
            oleConn1 = Nothing
        End If
    End Sub

End Class
