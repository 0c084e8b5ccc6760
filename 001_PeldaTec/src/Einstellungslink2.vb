' Shows the campaign records from the kampagnen table in a borderless Telerik grid form docked at
' the top left of MainForm1, and lets the user edit, add, delete and export them. User_Load is the
' shared refresh: it refills the dataset, recomputes the title with the row count and sets the
' selection, and it is called again after every database change. Adding, deleting and editing all
' go straight to the database through oDBClasses or Editform1; the grid never changes its rows
' itself and only shows the reloaded data. Both exports write into the configured export folder,
' with a file name built from the form's alias and the current time.
Imports System.Configuration
Imports System.IO
Imports System.Text
Imports Telerik.WinControls
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports Telerik.WinControls.UI.Export.ExcelML
Public Class Einstellungslink2
    Dim oDBClasses As New DBClasses
    Dim Clickcount As Integer
    ''' <summary>
    ''' Id of the last command cell clicked, which is handed to Editform1.
    ''' </summary>
    Dim AktID As String
    Private Sub Einstellungslink2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Location = New Point(0, 0)
        Me.Width = 1430
        Me.Height = ConfigurationManager.AppSettings("height2")
        ' The form stays invisible and shows a wait cursor while the layout and data are built,
        ' and is shown again at the end of Load.
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        MainForm1.Einstellung(2) = True

        RadGridView3.Location = New Point(0, 27)
        RadGridView3.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        RadGridView3.Width = 1429
        RadGridView3.Height = ConfigurationManager.AppSettings("height3")
        RadGridView3.AutoScroll = True

        Me.FormBorderStyle = FormBorderStyle.None
        RadGridView3.AllowEditRow = False
        RadGridView3.MasterTemplate.CaseSensitive = False
        Me.FormBorderStyle = FormBorderStyle.None
        Me.FormElement.TitleBar.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        Me.FormElement.TitleBar.BorderPrimitive.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.MaxSize = New Size(0, 0)

        ' Art -1 is the first load, the only case that adds the edit command column.
        Call User_Load(-1)

        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
        RadGridView3.Visible = True
    End Sub
    ''' <summary>
    ''' Art -1 and -2 clear the selection, and any other value is used as a zero-based row index to
    ''' make current. For example, Art 3 makes the fourth row current.
    ''' </summary>
    Private Sub User_Load(ByRef Art As Integer)


        Me.KampagnenTableAdapter1.Fill(Me.PeldatecDataSet11.kampagnen)
        ' The title is the alias read for Einstellungslink2 plus the row count after the fill.
        ' With alias X and 12 rows, it reads "X (12)".
        RadGridView3.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink2'", "Alias_Inhalt") & " (" & RadGridView3.RowCount.ToString & ")"

        If Art = -1 Or Art = -2 Then
            RadGridView3.ClearSelection()
            RadGridView3.CurrentRow = Nothing
        Else
            RadGridView3.ClearSelection()
            RadGridView3.CurrentRow = RadGridView3.Rows(Art)
        End If

        ' Limiting this to Art -1 keeps refreshes with -2 or a row index from adding a duplicate
        ' column.
        If Art = -1 Then

            Dim Comandcolumn As New GridViewCommandColumn

            Comandcolumn.Name = "CommandColumn1"
            Comandcolumn.UseDefaultText = True
            Comandcolumn.DefaultText = ""
            Comandcolumn.Image = System.Drawing.Image.FromFile(System.Windows.Forms.Application.StartupPath & "/images/edit.png")
            Comandcolumn.TextAlignment = ContentAlignment.MiddleCenter
            Comandcolumn.ImageAlignment = ContentAlignment.MiddleCenter
            ' Binding to id makes the command cell's value the record id, which CommandCellClick
            ' reads.
            Comandcolumn.FieldName = "id"
            Comandcolumn.HeaderText = "Ändern"
            Comandcolumn.Width = 50
            RadGridView3.MasterTemplate.Columns.Add(Comandcolumn)
            ' The new column is appended last, so it is moved from the last index to index 0 to
            ' become the first column.
            RadGridView3.MasterTemplate.Columns.Move(RadGridView3.MasterTemplate.Columns.Count - 1, 0)

        End If

        RadGridView3.Refresh()
    End Sub

    Private Sub RadGridView3_ViewCellFormatting1(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles RadGridView3.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    Private Sub RadGridView3_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles RadGridView3.CellFormatting
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Dim exportFile As String
        Me.Cursor = Cursors.WaitCursor

        ' The export folder is created on demand. Because the folder path and the alias are joined
        ' directly, docpath must end with a path separator.
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' Spaces in the culture-formatted current time become underscores, and dots, colons and
        ' slashes are removed, so a time of 14:03:07 becomes 140307. Slashes and dots in the alias
        ' become underscores.
        exportFile = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink2'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & (Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")) & ".xlsx"
        Dim staticExporter As New GridViewSpreadStreamExport(RadGridView3)
        ' Carries the grid's colors and formatting, including the gray headers, into the
        ' spreadsheet.
        staticExporter.ExportVisualSettings = True
        staticExporter.RunExport(exportFile, New SpreadStreamExportRenderer())

        MessageBox.Show("Der Export nach " & exportFile & " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim exportToCSV As New ExportToCSV(RadGridView3)
        Dim exportFile As String
        Me.Cursor = Cursors.WaitCursor

        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' The name is built without an extension, because the exporter adds the FileExtension set
        ' below. That is why the message appends ".csv".
        exportFile = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink2'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & (Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", ""))

        exportToCSV.SummariesExportOption = SummariesOption.DoNotExport
        exportToCSV.FileExtension = "csv"
        exportToCSV.Encoding = New UTF8Encoding()
        exportToCSV.RunExport(exportFile)
        Dim oMessagebox = (MessageBox.Show("Der Export nach " & exportFile & ".csv ist beendet!"))
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadGridView3_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView3.CommandCellClick
        ' Command cells with no id are ignored.
        If e.Value Is Nothing Then
            Exit Sub
        End If
        AktID = e.Value.ToString
        If e.Column.HeaderText = "Ändern" Then
            AktID = e.Value.ToString
            Dim Return1 As DialogResult
            Dim Ergebnis As String = ""
            ' Holds one name and header pair per grid column, with room for 31 columns. A 32nd
            ' column would exceed the array bounds.
            Dim Felder(30, 1) As String
            Dim ic As Integer = 0

            For Each column As GridViewDataColumn In RadGridView3.MasterTemplate.Columns
                Felder(ic, 0) = column.Name.ToString
                Felder(ic, 1) = column.HeaderText.ToString
                ic += 1
            Next

            ' Whatever the dialog returns, the grid is reloaded with -2 afterwards, so it shows
            ' any saved changes and has no selection.
            Return1 = Editform1.ShowDialog(AktID, Felder, "Kampagnen", Ergebnis, True)
            Call User_Load(-2)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub RadGridView3_CellBeginEdit(sender As Object, e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles RadGridView3.CellBeginEdit
        ' New-row cells cannot be edited in place. A record is created by the click handler
        ' instead.
        If TypeOf e.Row Is Telerik.WinControls.UI.GridViewNewRowInfo Then
            e.Cancel = True
        End If
    End Sub

    Private Sub RadGridView3_CellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView3.CellClick
        Dim currentGridCell As GridCellElement = DirectCast(sender, GridCellElement)
        If TypeOf currentGridCell.RowElement Is GridNewRowElement Then
            Dim cmdstr As String
            Dim fehlertext As String
            Dim AktID As Integer
            ' The row count before the insert equals the zero-based index of the new record if it
            ' is loaded as the last row. With 5 rows, User_Load selects index 5.
            AktID = RadGridView3.RowCount.ToString

            ' Inserts a default campaign with an empty Bezeichnung, Beginn set to the first ten
            ' characters of the current date-time converted by Datum_english, Spendenziel 0.0 and
            ' Status 'aktiv'.
            cmdstr = "INSERT Kampagnen(Bezeichnung,Beschreibung,Projektleiter,Beginn,Ende,Spendenziel,Status) VALUES(" & "'" & "'," & "Null,Null,'" & oDBClasses.Datum_english(Strings.Left(Now, 10)) & "',Null,0.0,'aktiv')" 'Neu erstellen

            fehlertext = (oDBClasses.ExecSQLSQLMySql(cmdstr))

            ' A non-empty return is treated as an error message. The handler then stops without
            ' reloading.
            If fehlertext <> "" Then
                Telerik.WinControls.RadMessageBox.Show(fehlertext, "Information")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Call User_Load(AktID)
        Else

        End If
    End Sub

    Private Sub RadGridView3_RowsChanging(sender As Object, e As GridViewCollectionChangingEventArgs) Handles RadGridView3.RowsChanging
        ' Only removals are handled. Other collection changes pass through unchanged.
        If e.Action.ToString = "Remove" Then

            Dim strInput As String = ""
            Dim Inhalt As String
            Dim Result As DialogResult
            Dim fehlertext As String
            Inhalt = "Soll der Datensatz wirklich gelöscht werden?"
            Result = JNInputBox.ShowDialog("Löschen bestätigen", Inhalt, "", strInput, True)

            ' The delete runs only when the user types "J", in either case. Any other input
            ' cancels it.
            If UCase(strInput) = "J" Then
                Dim cmdstr As String

                ' The record to delete is identified by the id cell of the first selected row.
                cmdstr = "DELETE From Kampagnen" & " WHERE ID=" & RadGridView3.SelectedRows(0).Cells("id").Value.ToString

                fehlertext = (oDBClasses.ExecSQLSQLMySql(cmdstr))
                If fehlertext <> "" Then
                    Telerik.WinControls.RadMessageBox.Show(fehlertext, "Information")
                    e.Cancel = True
                Else
                    ' The grid's own removal is cancelled on every path. After a successful
                    ' delete, the reload with -2 drops the row from the view.
                    e.Cancel = True
                    ' nichts machen in Datenbank löschen
                    Call User_Load(-2)
                End If
            Else
                e.Cancel = True
            End If

        End If
    End Sub

End Class
