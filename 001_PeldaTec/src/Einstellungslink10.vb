' Shows the Benutzerfilter table (filter name, filter text, status) in a borderless, title-less
' child form of MainForm1, and lets the user add, edit, delete and export its rows. Every change
' goes straight to the database as SQL, then User_Load reloads the whole grid, so the grid never
' keeps local edits. User_Load takes a mode: -1 for the first load (which also adds the
' edit-button column), -2 for a reload with no current row, or a row index to make current. The
' data objects in the fields are shared by every reload, and the export handlers build file names
' from configuration values read at click time.
Imports Telerik.WinControls.UI
Imports System.Configuration

Partial Public Class Einstellungslink10
    Dim strSQL12 As String
    Dim DS_Counttext12 As String
    ''' <summary>
    ''' The adapter, dataset, table, connection, command builder and binding source below are handed
    ''' together to Load_RadDatagridMySql on every reload, so each reload reuses the same objects.
    ''' </summary>
    Dim dtCmd12 As New Devart.Data.MySql.MySqlDataAdapter
    Dim dtSet12 As New DataSet
    Dim dataTable12 As New DataTable
    Dim cbldr12 As New Devart.Data.MySql.MySqlCommandBuilder
    Dim oleConn1 As Devart.Data.MySql.MySqlConnection
    Dim bSource12 As New BindingSource
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 51 × 3 entries: per column a header text, a
    ''' null display value and a type name.
    ''' </summary>
    Dim defaultdata(50, 2) As String
    Dim oDBClasses As New DBClasses

    Dim Clickcount As Integer
    ''' <summary>
    ''' ID of the row whose edit button was clicked last; it is taken from the command column, which
    ''' is bound to "id".
    ''' </summary>
    Dim AktID As String

    Public Sub New()
        InitializeComponent()
        ' The handler has no Handles clause, so it is wired here; it runs on every cell formatting
        ' pass.
        AddHandler RadGridView12.CellFormatting, AddressOf RadGridView12_CellFormatting
    End Sub

    Private Sub Einstellungslink10_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Width = 1430
        Me.Height = ConfigurationManager.AppSettings("height2")
        ' The form stays fully transparent while the grid is built and becomes visible only after
        ' User_Load finishes.
        Me.Opacity = 0.0#
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        MainForm1.Einstellung(10) = True


        'RadGridView12 initialiseieren
        RadGridView12.Location = New System.Drawing.Point(0, 27)
        RadGridView12.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        RadGridView12.Width = 1429
        RadGridView12.Height = ConfigurationManager.AppSettings("height3")
        RadGridView12.AutoScroll = True

        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None 'benötigt wegen der TitelBar
        RadGridView12.AllowEditRow = False
        RadGridView12.MasterTemplate.CaseSensitive = False
        'TitelBar unsichtbar machen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.FormElement.TitleBar.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.BorderPrimitive.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.MaxSize = New Size(0, 0)
        Dim iniint As Integer = -1
        ' -1 marks the first load, the only call that adds the edit-button column.
        User_Load(iniint)

        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1.0#
        RadGridView12.Visible = True
    End Sub

    Private Sub User_Load(ByRef Art As Integer)
        RadGridView12.SuspendLayout()
        ' In SQL, '''' is a literal holding one quote and '''''' a literal holding two, so every
        ' single quote in Filter comes back doubled in the grid.
        strSQL12 = "Select ID,Filtername,Replace(Filter,'''','''''') as Filter,Status from Benutzerfilter order by Filtername ASC"
        oDBClasses.Load_RadDatagridMySql(strSQL12, RadGridView12, dataTable12, dtSet12, oleConn1, dtCmd12, DS_Counttext12, cbldr12, bSource12)
        ' The title is the Alias_Inhalt value read for 'Einstellungslink10' from Konfiguration
        ' plus the row count, e.g. "Benutzerfilter (12)" for a 12-row result.
        RadGridView12.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink10'", "Alias_Inhalt") + " (" + RadGridView12.RowCount.ToString + ")"
        RadGridView12.ClearSelection()
        RadGridView12.CurrentRow = Nothing
        RadGridView12.MasterTemplate.CaseSensitive = False
        SetFormatting_RadGridView12()
        RadGridView12.Refresh()
        RadGridView12.ResumeLayout()
        ' For -1 and -2 the grid has no current row; any other value is used as a row index into
        ' Rows and that row becomes current.
        If Art = -1 Or Art = -2 Then
            RadGridView12.ClearSelection()
            RadGridView12.CurrentRow = Nothing
        Else
            RadGridView12.ClearSelection()
            RadGridView12.CurrentRow = RadGridView12.Rows(Art)
        End If
        ' Later reloads (-2 or a row index) skip this block, so the edit column is added only
        ' once.
        If Art = -1 Then ' Nur bei der ersten Initialisierung
            Dim CommandColumn1 As New GridViewCommandColumn()
            CommandColumn1.Name = "CommandColumn1"
            CommandColumn1.UseDefaultText = True
            CommandColumn1.DefaultText = ""
            CommandColumn1.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/images/edit.png")
            CommandColumn1.TextAlignment = Drawing.ContentAlignment.MiddleCenter
            CommandColumn1.ImageAlignment = Drawing.ContentAlignment.MiddleCenter
            ' Binding to "id" makes the button cell's value the row ID, which CommandCellClick
            ' passes on to the edit dialog.
            CommandColumn1.FieldName = "id"
            CommandColumn1.HeaderText = "Ändern"
            CommandColumn1.Width = 50
            RadGridView12.MasterTemplate.Columns.Add(CommandColumn1)
            ' The new column is appended last, then moved to index 0 so the edit button is the
            ' first column.
            RadGridView12.MasterTemplate.Columns.Move(RadGridView12.MasterTemplate.Columns.Count - 1, 0)
        End If
        RadGridView12.Refresh()
    End Sub

    Private Sub SetFormatting_RadGridView12()

        ' Each pass clears all entries first, so only rows 0 to 3 below carry values.
        For i As Integer = 0 To 50
            For j = 0 To 2
                defaultdata(i, j) = ""
            Next
        Next

        ' id	Filtername	Filter	Status

        defaultdata(0, 0) = "Lfd-Nr"        '' id  Spaltenüberschrift
        defaultdata(0, 1) = "0"              '' id  Vorgabewert
        defaultdata(0, 2) = "System.Int32"    '' id datatype 

        defaultdata(1, 0) = "Filtername"
        defaultdata(1, 1) = ""
        defaultdata(1, 2) = "System.String"

        defaultdata(2, 0) = "Filter"
        defaultdata(2, 1) = ""
        defaultdata(2, 2) = "System.String"

        defaultdata(3, 0) = "Status"
        defaultdata(3, 1) = ""
        defaultdata(3, 2) = "System.String"


        With RadGridView12
            .Columns("id").NullValue = defaultdata(0, 1)
            .Columns("id").Width = 80     'Spaltenbreite
            ' The ID stays loaded for the edit and delete handlers but is hidden from the user.
            .Columns("id").IsVisible = False
            .Columns("id").HeaderText = defaultdata(0, 0)  ' Spaltenüberschrift
            .Columns("id").TextAlignment = ContentAlignment.MiddleLeft
            .Columns("id").HeaderTextAlignment = ContentAlignment.MiddleCenter

            .Columns("Filtername").NullValue = defaultdata(1, 1)
            .Columns("Filtername").Width = 300     'Spaltenbreite
            .Columns("Filtername").IsVisible = True
            .Columns("Filtername").HeaderText = defaultdata(1, 0)  ' Spaltenüberschrift
            .Columns("Filtername").TextAlignment = ContentAlignment.MiddleLeft
            .Columns("Filtername").HeaderTextAlignment = ContentAlignment.MiddleCenter

            .Columns("Filter").NullValue = defaultdata(2, 1)
            .Columns("Filter").Width = 400     'Spaltenbreite
            .Columns("Filter").IsVisible = True
            .Columns("Filter").HeaderText = defaultdata(2, 0)  ' Spaltenüberschrift
            .Columns("Filter").TextAlignment = ContentAlignment.MiddleLeft
            .Columns("Filter").HeaderTextAlignment = ContentAlignment.MiddleCenter

            .Columns("Status").NullValue = defaultdata(3, 1)
            .Columns("Status").Width = 80     'Spaltenbreite
            .Columns("Status").IsVisible = True
            .Columns("Status").HeaderText = defaultdata(3, 0)  ' Spaltenüberschrift
            .Columns("Status").TextAlignment = ContentAlignment.MiddleRight
            .Columns("Status").HeaderTextAlignment = ContentAlignment.MiddleCenter
        End With
        RadGridView12.AutoGenerateColumns = False
        RadGridView12.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill
        RadGridView12.AutoSizeRows = True

    End Sub

    Private Sub RadGridView12_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView12.ViewCellFormatting
        ' Only header and group content cells are painted grey; data cells keep their default
        ' colour.
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Me.Cursor = Cursors.WaitCursor
        ' The export folder is created if missing, so RunExport can write there.
        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' The file name is export folder + alias + "_" + timestamp + ".xlsx". Slashes and dots in
        ' the alias become underscores ("A/B.C" gives "A_B_C"). In Now.ToString, spaces become
        ' underscores and dots, colons and slashes are removed, so a time part "14:05:09" becomes
        ' "140509".
        Dim strDespath As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink10'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"
        Dim export As New Telerik.WinControls.Export.GridViewSpreadStreamExport(RadGridView12)
        ' if the export options are set to true, the export result will contain 
        ' the visual settings for the Fonts, Colors and Borders
        export.ExportVisualSettings = True
        export.RunExport(strDespath, New Telerik.WinControls.Export.SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " & strDespath & " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim export As New Export.ExportToCSV(RadGridView12)
        Dim strDespath As String
        Me.Cursor = Cursors.WaitCursor

        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If


        ' Same name as the Excel export but without an extension; the exporter adds "csv" from
        ' FileExtension, which is why the message appends ".csv".
        strDespath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink10'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        export.SummariesExportOption = Export.SummariesOption.ExportAll
        export.FileExtension = "csv"
        export.Encoding = New System.Text.UTF8Encoding
        export.RunExport(strDespath)
        MessageBox.Show("Der Export nach " & strDespath & ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadGridView12_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView12.CommandCellClick

        ' Cells with no value (no ID) are ignored.
        If e.Value Is Nothing Then Exit Sub
        AktID = e.Value.ToString
        If e.Column.HeaderText = "Ändern" Then
            AktID = e.Value.ToString
            Dim retresult As DialogResult
            Dim response As String = ""
            Dim Tabellenname As String = "Benutzerfilter"
            Dim maxcolumns As Integer
            ' Holds column name and header text for each grid column, up to 31; maxcolumns counts
            ' how many were filled.
            Dim Items(30, 1) As String
            maxcolumns = 0
            For Each col As GridViewDataColumn In RadGridView12.MasterTemplate.Columns
                Items(maxcolumns, 0) = col.Name.ToString
                Items(maxcolumns, 1) = col.HeaderText.ToString
                maxcolumns += 1
            Next
            retresult = Editform1.ShowDialog(AktID, Items, Tabellenname, response, True)
            ' The grid is reloaded with -2 whatever the dialog returned, so any saved change shows
            ' up and no row stays current.
            User_Load(-2)
        End If
    End Sub

    Private Sub RadGridView12_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles RadGridView12.CellBeginEdit
        ' Editing is blocked in the new-row line; new records are created by the click handler
        ' below instead.
        If TypeOf e.Row Is GridViewNewRowInfo Then
            e.Cancel = True
        End If
    End Sub

    Private Sub RadGridView12_CellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView12.CellClick

        Dim cell As GridCellElement = DirectCast(sender, GridCellElement)
        ' A click in the new-row line inserts a blank record at once: empty name, NULL filter,
        ' status 'aktiv'.
        If TypeOf cell.RowElement Is GridNewRowElement Then
            Dim strSQL As String
            Dim ErrorF1 As String
            ' Holds the row count from before the insert; with 5 rows, User_Load(5) makes index 5
            ' the current row.
            Dim ZE As Integer = RadGridView12.RowCount.ToString
            strSQL = "INSERT Benutzerfilter (Filtername,Filter,Status) VALUES('',Null,'aktiv')"
            ErrorF1 = oDBClasses.ExecSQLSQLMySql(strSQL)
            ' A non-empty string from ExecSQLSQLMySql is treated as an error; it is shown and no
            ' reload happens.
            If ErrorF1 <> "" Then
                Telerik.WinControls.RadMessageBox.Show(ErrorF1, "Information")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            User_Load(ZE)
        End If
    End Sub

    Private Sub RadGridView12_RowsChanging(sender As Object, e As GridViewCollectionChangingEventArgs) Handles RadGridView12.RowsChanging
        Dim response As String = ""
        Dim message As String
        Dim ErrorF As String
        ' Only removals are intercepted. Each path below sets e.Cancel, so the grid never removes
        ' the row itself; a deleted row disappears only through the reload.
        If e.Action.ToString = "Remove" Then ' Löschen
            response = ""
            message = "Soll der Datensatz wirklich gelöscht werden?"
            Dim retresult As DialogResult
            retresult = JNInputBox.ShowDialog("Löschen bestätigen", message, "", response, True)
            ' The answer is uppercased, so "j" and "J" both confirm; anything else cancels.
            Select Case UCase(response)
                Case "J"
                    Dim strSQL As String
                    ' The ID comes from the first selected row's hidden id cell and is converted
                    ' with CLng before being put into the statement.
                    strSQL = "DELETE From Benutzerfilter WHERE ID=" & CLng(RadGridView12.SelectedRows.Item(0).Cells("id").Value).ToString
                    ErrorF = oDBClasses.ExecSQLSQLMySql(strSQL)

                    If ErrorF <> "" Then
                        Telerik.WinControls.RadMessageBox.Show(ErrorF, "Information")
                        e.Cancel = True
                        Exit Sub
                    Else
                        e.Cancel = True
                        User_Load(-2)
                    End If
                Case Else
                    e.Cancel = True
            End Select
        End If
    End Sub
    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView12_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
