' Shows the MySQL table Benutzerverwaltung in a Telerik grid inside the MDI main window. From that
' grid the user can edit a row in a dialog, add a blank row, delete a row after a J/N
' confirmation, and export the visible rows to xlsx or CSV. Every load goes through
' oDBClasses.Load_RadDatagridMySql with the same adapter, dataset, table, connection, command
' builder and binding source fields. Inserts and deletes are sent as direct SQL, and after each
' one the whole table is reloaded into the grid. Column styling looks columns up by the names the
' query returns, so it must run after a load.
Imports Telerik.WinControls.Data
Imports System.IO
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports DataTable = System.Data.DataTable

Public Class Benutzer
    Dim strSQL24 As String
    Dim DS_Counttext24 As String
    ''' <summary>
    ''' This adapter, the dataset, table, command builder, connection and binding source below are
    ''' passed together to every Load_RadDatagridMySql call, so all reloads share this state.
    ''' </summary>
    Dim dtCmd24 As New Devart.Data.MySql.MySqlDataAdapter
    Dim dtSet24 As New System.Data.DataSet
    Dim dataTable24 As New System.Data.DataTable
    Dim cbldr24 As New Devart.Data.MySql.MySqlCommandBuilder
    Dim oleConn1 As Devart.Data.MySql.MySqlConnection
    Dim bSource As New BindingSource()
    ''' <summary>
    ''' Rows are grid columns; index 0 holds the header text, 1 the text shown for a null value, 2 a
    ''' type name. SetFormatting_RadGridView24 fills only rows 0 to 7.
    ''' </summary>
    Dim defaultdata(50, 2) As String
    ''' <summary>
    ''' Holds the id of the row whose edit button was clicked last, as text.
    ''' </summary>
    Dim AktID As String
    Private oDBClasses As New DBClasses

    Public Sub New()
        InitializeComponent()
        ' Wired here rather than with Handles; it runs for every cell and sets its padding.
        AddHandler RadGridView24.CellFormatting, AddressOf RadGridView24_CellFormatting
    End Sub

    Private Sub Benutzer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Layout values come from AppSettings keys height2 and height3 as strings and are
        ' converted implicitly, so a missing or non-numeric value throws during Load.
        Location = New Point(0, 0)
        Width = 1430
        Height = System.Configuration.ConfigurationManager.AppSettings("height2")
        ' The form stays invisible while the grid is built and becomes visible only at the end of
        ' Load.
        Me.Opacity = 0
        Cursor = Cursors.WaitCursor
        MdiParent = MainForm1
        Me.RadGridView24.Location = New System.Drawing.Point(0, 27)
        Me.RadGridView24.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.RadGridView24.Width = 1429
        Me.RadGridView24.Height = System.Configuration.ConfigurationManager.AppSettings("height3")
        Me.RadGridView24.AutoScroll = True
        Me.FormBorderStyle = FormBorderStyle.None
        Me.RadGridView24.AllowEditRow = False
        Me.RadGridView24.MasterTemplate.CaseSensitive = False
        Me.FormBorderStyle = FormBorderStyle.None
        Me.FormElement.TitleBar.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.BorderPrimitive.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.MaxSize = New Size(0, 0)
        ' Paired with ResumeLayout near the end of Load; the load, column and sort changes in
        ' between are made while layout is suspended.
        Me.RadGridView24.SuspendLayout()

        strSQL24 = "Select * from Benutzerverwaltung"

        ' The grid columns come from the database, so the names used in
        ' SetFormatting_RadGridView24 must exist in Benutzerverwaltung.
        oDBClasses.Load_RadDatagridMySql(strSQL24, Me.RadGridView24, dataTable24, dtSet24, oleConn1, dtCmd24, DS_Counttext24, cbldr24, bSource)
        RadGridView24.TitleText = "Benutzerverwaltung"
        RadGridView24.ClearSelection()
        ' No row starts as current, so nothing looks selected after opening.
        RadGridView24.CurrentRow = Nothing
        Me.RadGridView24.MasterTemplate.CaseSensitive = False
        ' Command column bound to id. Its cell value is the row id that
        ' RadGridView24_CommandCellClick reads from e.Value, and the empty default text leaves
        ' only the image.
        Dim dateColumn24 As New GridViewCommandColumn
        dateColumn24.Name = "CommandColumn1"
        dateColumn24.UseDefaultText = True
        dateColumn24.DefaultText = ""
        ' A missing images/edit.png under the startup folder makes Image.FromFile throw, and Load
        ' stops.
        dateColumn24.Image = Image.FromFile(Application.StartupPath + "/images/edit.png")
        dateColumn24.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        dateColumn24.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        dateColumn24.FieldName = "id"
        ' RadGridView24_CommandCellClick checks for this exact header text, so renaming it
        ' disables editing.
        dateColumn24.HeaderText = "Ändern"
        dateColumn24.Width = 30
        Me.RadGridView24.MasterTemplate.Columns.Add(dateColumn24)
        ' The column was just appended, so Count - 1 is its index; it moves to index 0.
        Me.RadGridView24.MasterTemplate.Columns.Move(Me.RadGridView24.MasterTemplate.Columns.Count - 1, 0) 'Move new column to first position 
        ' Must run after the load, because it addresses the loaded columns by name.
        SetFormatting_RadGridView24()

        Me.RadGridView24.MasterTemplate.SortDescriptors.Clear()

        ' Rows are sorted by id ascending, despite the variable name.
        Dim sortAge As New SortDescriptor()
        sortAge.PropertyName = "id"
        sortAge.Direction = System.ComponentModel.ListSortDirection.Ascending
        Me.RadGridView24.MasterTemplate.SortDescriptors.Add(sortAge)

        Me.RadGridView24.TableElement.ScrollToRow(0)
        Me.RadGridView24.Refresh()
        Me.RadGridView24.ResumeLayout()
        Cursor = Cursors.Default

        Me.Focus()
        Me.Opacity = 1
    End Sub
    ''' <summary>
    ''' Clears all 51 x 3 entries first, then sets the entries for the 8 known columns. Each column
    ''' gets its header from entry 0 and its null display from entry 1. For example, a null
    ''' Administrator shows "0" and a null LKZ shows "N".
    ''' </summary>
    Private Sub SetFormatting_RadGridView24()
        For col = 0 To 50
            For row = 0 To 2
                defaultdata(col, row) = ""
            Next
        Next
        defaultdata(0, 0) = "Lfd-Nr"
        defaultdata(0, 1) = "0"
        defaultdata(0, 2) = "System.Int32"
        defaultdata(1, 0) = "Benutzername"
        defaultdata(1, 1) = ""
        defaultdata(1, 2) = "System.String"
        defaultdata(2, 0) = "Passwort"
        defaultdata(2, 1) = ""
        defaultdata(2, 2) = "System.String"
        defaultdata(3, 0) = "Unterschriftstext"
        defaultdata(3, 1) = ""
        defaultdata(3, 2) = "System.String"
        defaultdata(4, 0) = "Administrator"
        defaultdata(4, 1) = "0"
        defaultdata(4, 2) = "System.Boolean"
        defaultdata(5, 0) = "Mitarbeiter"
        defaultdata(5, 1) = "0"
        defaultdata(5, 2) = "System.Boolean"
        defaultdata(6, 0) = "Gast"
        defaultdata(6, 1) = "0"
        defaultdata(6, 2) = "System.Boolean"
        defaultdata(7, 0) = "gelöscht (J/N)"
        defaultdata(7, 1) = "N"
        defaultdata(7, 2) = "System.String"

        With RadGridView24
            ' Example: a row with a null id displays "0" under the header "Lfd-Nr".
            .Columns("id").NullValue = defaultdata(0, 1)
            .Columns("id").Width = 60
            .Columns("id").IsVisible = True
            .Columns("id").HeaderText = defaultdata(0, 0)
            .Columns("id").TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
            .Columns("id").HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            .Columns("Benutzername").NullValue = defaultdata(1, 1)
            .Columns("Benutzername").Width = 200
            .Columns("Benutzername").IsVisible = True
            .Columns("Benutzername").HeaderText = defaultdata(1, 0)
            .Columns("Benutzername").TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
            .Columns("Benutzername").HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            .Columns("Passwort").NullValue = defaultdata(2, 1)
            ' The password column is hidden and only 1 pixel wide, with an empty header and a fixed
            ' width.
            .Columns("Passwort").Width = 1
            .Columns("Passwort").AllowResize = False
            .Columns("Passwort").MaxWidth = 1
            .Columns("Passwort").MaxWidth = 1
            .Columns("Passwort").MinWidth = 1
            .Columns("Passwort").IsVisible = False
            .Columns("Passwort").HeaderText = ""
            .Columns("Passwort").TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
            .Columns("Passwort").HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            .Columns("unterschrift").NullValue = defaultdata(3, 1)
            .Columns("unterschrift").Width = 250
            .Columns("unterschrift").IsVisible = True
            .Columns("unterschrift").HeaderText = defaultdata(3, 0)
            .Columns("unterschrift").TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
            .Columns("unterschrift").HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            .Columns("Administrator").NullValue = defaultdata(4, 1)
            .Columns("Administrator").Width = 100
            .Columns("Administrator").IsVisible = True
            .Columns("Administrator").HeaderText = defaultdata(4, 0)
            .Columns("Administrator").TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
            .Columns("Administrator").HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            .Columns("Mitarbeiter").NullValue = defaultdata(5, 1)
            .Columns("Mitarbeiter").Width = 100
            .Columns("Mitarbeiter").IsVisible = True
            .Columns("Mitarbeiter").HeaderText = defaultdata(5, 0)
            .Columns("Mitarbeiter").TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
            .Columns("Mitarbeiter").HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            .Columns("Gast").NullValue = defaultdata(6, 1)
            .Columns("Gast").Width = 100
            .Columns("Gast").IsVisible = True
            .Columns("Gast").HeaderText = defaultdata(6, 0)
            .Columns("Gast").TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
            .Columns("Gast").HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            .Columns("LKZ").NullValue = defaultdata(7, 1)
            .Columns("LKZ").Width = 60
            .Columns("LKZ").IsVisible = True
            .Columns("LKZ").HeaderText = defaultdata(7, 0)
            .Columns("LKZ").TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            .Columns("LKZ").HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        End With

        ' With Fill, the fixed widths set above are adjusted so the columns fill the grid's width.
        Me.RadGridView24.AutoGenerateColumns = True
        Me.RadGridView24.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.RadGridView24.AutoSizeRows = True
    End Sub

    ''' <summary>
    ''' Header and group cells get a light gray background; all other cells keep their default.
    ''' </summary>
    Private Sub RadGridView24_ViewCellFormatting1(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles RadGridView24.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse _
            TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    ''' <summary>
    ''' Because the command column is bound to id, e.Value is the row id; a cell with no value does
    ''' nothing.
    ''' </summary>
    Private Sub RadGridView24_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView24.CommandCellClick
        If e.Value Is Nothing Then
            Exit Sub
        End If
        AktID = e.Value.ToString

        If (e.Column.HeaderText = "Ändern") Then
            AktID = e.Value.ToString
            Dim Suchtext = ""

            ' Maps each grid column's name to its header for the edit dialog. It holds 31 entries,
            ' so the loop assumes the grid has no more than 31 columns.
            Dim attributnameGrid(30, 1) As String
            Dim s = 0
            For Each column24 As GridViewDataColumn In Me.RadGridView24.MasterTemplate.Columns
                attributnameGrid(s, 0) = column24.Name.ToString
                attributnameGrid(s, 1) = column24.HeaderText.ToString
                s = s + 1
            Next

            ' The dialog gets the id, the column map, the table name and an empty search text; its
            ' result is not checked.
            Dim dialogResult As DialogResult = Editform1.ShowDialog(AktID, attributnameGrid, "Benutzerverwaltung", Suchtext, True)

            ' The table is reloaded whatever the dialog returned, so saved changes appear in the
            ' grid.
            strSQL24 = "Select * from Benutzerverwaltung"

            oDBClasses.Load_RadDatagridMySql(strSQL24, Me.RadGridView24, dataTable24, dtSet24, oleConn1, dtCmd24, DS_Counttext24, cbldr24, bSource)
            Me.RadGridView24.Refresh()

        Else

        End If
    End Sub

    ''' <summary>
    ''' Exports the grid to xlsx in the directory stored in Konfiguration under Name 'Exportpfad',
    ''' column docpath. The directory is created if missing. That value is read again for each use,
    ''' up to three times.
    ''' </summary>
    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Cursor = Cursors.WaitCursor
        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' The file name is docpath, then the 'Benutzer' alias with / and . turned into _, then _
        ' and a timestamp, then .xlsx. In the timestamp, spaces and / become _ and dots and colons
        ' are removed, so a time 14:07:09 becomes 140709. docpath is joined without a separator,
        ' so it must end with one.
        Dim path12 = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Benutzer'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") + ".xlsx"

        ' Hidden columns are not exported, so the password column is left out; summaries are also
        ' left out.
        Dim exportrunner = New Telerik.WinControls.Export.GridViewSpreadStreamExport(RadGridView24) With {
            .SummariesExportOption = SummariesOption.DoNotExport,
            .HiddenColumnOption = Telerik.WinControls.UI.Export.HiddenOption.DoNotExport,
            .ExportVisualSettings = True
        }

        exportrunner.RunExport(path12, New Telerik.WinControls.Export.SpreadStreamExportRenderer())

        MessageBox.Show("Der Export nach " + path12 + " ist beendet!")
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' CSV export into the same directory. The name is Benutzer_ plus the same kind of timestamp;
    ''' the exporter adds the csv extension, so the message appends ".csv" by hand.
    ''' </summary>
    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim CSV As New ExportToCSV(Me.RadGridView24)

        Cursor = Cursors.WaitCursor

        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        Dim path12 = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + "Benutzer_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_")

        CSV.SummariesExportOption = SummariesOption.DoNotExport
        CSV.HiddenColumnOption = Telerik.WinControls.UI.Export.HiddenOption.DoNotExport
        CSV.FileExtension = "csv"
        ' A UTF8Encoding built with no arguments writes no byte order mark.
        CSV.Encoding = New System.Text.UTF8Encoding
        CSV.RunExport(path12)

        MessageBox.Show("Der Export nach " + path12 + ".csv ist beendet!")
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' ChildRows counts the rows left after filtering, so the menu shows how many rows an export
    ''' would contain, updated on row and filter changes.
    ''' </summary>
    Private Sub RadGridView24_RowsChanged(sender As Object, e As GridViewCollectionChangedEventArgs) Handles RadGridView24.RowsChanged, RadGridView24.FilterChanged
        Me.RadMenuItem1.Text = "Datenexport (" + Me.RadGridView24.ChildRows.Count.ToString + ")"
    End Sub

    ''' <summary>
    ''' Typing into the new-row line is blocked; a click on it inserts a record through
    ''' RadGridView24_CellClick instead.
    ''' </summary>
    Private Sub RadGridView24_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles RadGridView24.CellBeginEdit
        If TypeOf e.Row Is GridViewNewRowInfo Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' A click on the new-row line inserts a blank record in the database with LKZ 'N', reloads,
    ''' and selects the row at the old row count. Example: with 5 rows, Rowindex is 5, so after the
    ''' reload the sixth row is selected, which is the new one if its id sorts last.
    ''' </summary>
    Private Sub RadGridView24_CellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView24.CellClick
        Dim selectedCell As GridCellElement = DirectCast(sender, GridCellElement)

        If TypeOf selectedCell.RowElement Is GridNewRowElement Then
            bSource.EndEdit()
            Dim strInfo As String
            ' RowCount is turned into a string and then back into an Integer by the assignment.
            Dim Rowindex As Integer = RadGridView24.RowCount.ToString
            Dim strSQL As String = "INSERT Benutzerverwaltung (Benutzername,Passwort,unterschrift,LKZ) VALUES('','','','N')"
            ' An empty string means success; any other text is shown as an error and the grid is
            ' not reloaded.
            strInfo = Me.oDBClasses.ExecSQLSQLMySql(strSQL)
            If strInfo <> "" Then
                Telerik.WinControls.RadMessageBox.Show(strInfo)
                Cursor = Cursors.Default
                Exit Sub
            End If

            strSQL = "Select * from Benutzerverwaltung"
            oDBClasses.Load_RadDatagridMySql(strSQL, RadGridView24, dataTable24, dtSet24, oleConn1, dtCmd24, DS_Counttext24, cbldr24, bSource)
            RadGridView24.ClearSelection()
            RadGridView24.CurrentRow = Nothing
            RadGridView24.Rows(Rowindex).IsSelected = True
            RadGridView24.TableElement.ScrollToRow(Rowindex)
            Me.RadGridView24.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Deletion happens only when the user answers J or j. The id is read from the first selected
    ''' row, and a value that is not a number cancels the delete. The grid's own removal is
    ''' cancelled on every path, so rows change only through the reload that follows a successful
    ''' DELETE.
    ''' </summary>
    Private Sub RadGridView24_RowsChanging(sender As Object, e As GridViewCollectionChangingEventArgs) Handles RadGridView24.RowsChanging
        If e.Action.ToString = "Remove" Then
            bSource.EndEdit()

            Dim dataRecieved As String = ""
            Dim meldung As String = "Soll der Datensatz wirklich gelöscht werden?"
            Dim titel = "Löschen bestätigen"


            Dim dialogResult As DialogResult = JNInputBox.ShowDialog(titel, meldung, "", dataRecieved, True)
            Dim UserAntwort = dataRecieved
            If UCase(UserAntwort) = "J" Then
                Dim strInfo As String
                Dim idValue As Long
                ' Assumes at least one row is selected when the remove is raised.
                If Not Long.TryParse(Me.RadGridView24.SelectedRows(0).Cells("id").Value.ToString, idValue) Then
                    e.Cancel = True
                    Exit Sub
                End If
                Dim strSQL As String = "DELETE From Benutzerverwaltung WHERE ID=" + idValue.ToString
                strInfo = Me.oDBClasses.ExecSQLSQLMySql(strSQL)
                If strInfo <> "" Then
                    Telerik.WinControls.RadMessageBox.Show(strInfo)
                    e.Cancel = True
                    Exit Sub
                Else
                    ' Cancelled even on success, because the reload below replaces all rows with
                    ' the database state.
                    e.Cancel = True
                End If

                strSQL = "Select * from Benutzerverwaltung"
                oDBClasses.Load_RadDatagridMySql(strSQL, Me.RadGridView24, dataTable24, dtSet24, oleConn1, dtCmd24, DS_Counttext24, cbldr24, bSource)
                Me.RadGridView24.TableElement.ScrollToRow(0)
                Me.RadGridView24.Refresh()
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView24_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
