' Shows the payment method table in a grid and lets the user add, edit, delete and export its
' rows. The grid is filled through a table adapter, and User_Load is the one refresh path that
' every change ends in. Its argument picks what gets selected afterwards and whether the edit
' button column is added. New blank rows go straight into the database on a click of the new-row
' line, deletions need a "J" answer first, and edits run in a separate dialog. Exports write xlsx
' or csv files to a directory read from the configuration table.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports Telerik.WinControls.Export
Public Class Einstellungslink6
    ''' <summary>
    ''' Used for configuration lookups and for running the insert and delete statements.
    ''' </summary>
    Dim oDBClasses As DBClasses = New DBClasses
    Dim Clickcount As Integer
    ''' <summary>
    ''' Id of the row whose edit button was last clicked, handed to the edit dialog.
    ''' </summary>
    Dim AktID As String

    ''' <summary>
    ''' The padding handler has no Handles clause, so this AddHandler is the only thing that makes
    ''' it run.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        AddHandler RadGridView8.CellFormatting, AddressOf RadGridView8_CellFormatting
    End Sub
    ''' <summary>
    ''' The form stays invisible, with opacity 0 and a wait cursor, while it is sized and filled,
    ''' and is shown only at the end. It becomes an MDI child of MainForm1 and sets slot 6 of its
    ''' Einstellung flags.
    ''' </summary>
    Private Sub Einstellungslink6_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Beim Start 
        Me.Location = New Point(0, 0)
        Me.Width = 1430
        Me.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height2"))
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        MainForm1.Einstellung(6) = True


        RadGridView8.Location = New Point(0, 27)
        RadGridView8.Margin = New Padding(0, 0, 0, 0)
        RadGridView8.Width = 1429
        RadGridView8.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height3"))
        RadGridView8.AutoScroll = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        RadGridView8.AllowEditRow = False
        RadGridView8.MasterTemplate.CaseSensitive = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None

        ' With the title bar collapsed and its maximum size set to zero, the borderless child
        ' shows no title strip at all.
        Me.FormElement.TitleBar.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.BorderPrimitive.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.MaxSize = New System.Drawing.Size(0, 0)

        ' -1 marks the first load, which is the only call that adds the edit column.
        User_Load(-1)
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
        RadGridView8.Visible = True

    End Sub
    ''' <summary>
    ''' Art is -1 on first load, -2 after an edit or delete with no selection, or otherwise a row
    ''' index to select. That index must exist in the reloaded grid.
    ''' </summary>
    Private Sub User_Load(ByRef Art As Integer)
        ZahlungsmethodeTableAdapter1.Fill(PeldatecDataSet11.zahlungsmethode)

        ' The row count is read after Fill, so the title shows the current number of records in
        ' brackets after the configured alias.
        RadGridView8.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink6'", "Alias_Inhalt") + " (" + RadGridView8.RowCount.ToString + ")"
        If Art = -1 Or Art = -2 Then
            RadGridView8.ClearSelection()
            RadGridView8.CurrentRow = Nothing
        Else
            RadGridView8.ClearSelection()
            RadGridView8.CurrentRow = RadGridView8.Rows(Art)
        End If


        ' Runs only on first load; adding the column on every refresh would stack up duplicate
        ' edit columns. The new column is then moved to position 0.
        If Art = -1 Then
            Dim commandColumn As New GridViewCommandColumn()
            commandColumn.Name = "CommandColumn1"
            commandColumn.UseDefaultText = True
            commandColumn.DefaultText = ""
            commandColumn.Image = Image.FromFile(Application.StartupPath + "/images/edit.png")
            commandColumn.TextAlignment = ContentAlignment.MiddleCenter
            commandColumn.ImageAlignment = ContentAlignment.MiddleCenter
            ' Binding the button to "id" makes each button cell carry its row's id, which
            ' CommandCellClick reads as e.Value.
            commandColumn.FieldName = "id"
            commandColumn.HeaderText = "Ändern"
            commandColumn.Width = 50
            RadGridView8.MasterTemplate.Columns.Add(commandColumn)
            RadGridView8.MasterTemplate.Columns.Move(RadGridView8.MasterTemplate.Columns.Count - 1, 0)

        End If
        RadGridView8.Refresh()
    End Sub
    ''' <summary>
    ''' Header and group cells are painted light gray.
    ''' </summary>
    Private Sub RadGridView8_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView8.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If

    End Sub
    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Dim FilenameString As String

        Me.Cursor = Cursors.WaitCursor

        ' The export directory is created if it does not exist yet.
        If Not IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' The name is built from docpath, then the alias with "/" and "." turned into "_", then
        ' "_" and the culture-formatted current time with spaces turned into "_" and ".", ":" and
        ' "/" removed. docpath is joined without a separator, so it must end with one.
        FilenameString = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink6'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString(), " ", "_"), ".", ""), ":", ""), "/", "") + ".xlsx"

        Dim spreadExporter As GridViewSpreadStreamExport = New GridViewSpreadStreamExport(RadGridView8)
        ' Keeps the grid's visual formatting in the xlsx file.
        spreadExporter.ExportVisualSettings = True
        spreadExporter.RunExport(FilenameString, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " + FilenameString + " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim export As New Telerik.WinControls.UI.Export.ExportToCSV(Me.RadGridView8)
        Dim strZahlungen As String
        Me.Cursor = Cursors.WaitCursor


        If Not IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If


        ' Same base name as the xlsx export but without an extension; the exporter adds ".csv"
        ' from FileExtension, which matches the message.
        strZahlungen = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink6'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString(), " ", "_"), ".", ""), ":", ""), "/", "")
        export.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        export.FileExtension = "csv"
        export.Encoding = New System.Text.UTF8Encoding()
        export.RunExport(strZahlungen)
        MessageBox.Show("Der Export nach " + strZahlungen + ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only the edit column's buttons lead to the dialog, identified by their header text.
    ''' </summary>
    Private Sub RadGridView8_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView8.CommandCellClick

        ' Buttons without a bound id are ignored.
        If e.Value Is Nothing Then
            Exit Sub
        End If
        AktID = e.Value.ToString
        If e.Column.HeaderText = "Ändern" Then
            AktID = e.Value().ToString
            Dim Rgvalue As String = ""
            Dim row As DialogResult
            Dim myArray(,) As String
            ' Holds a name and header pair for each grid column, with room for 31 columns.
            ReDim myArray(30, 1)
            Dim i As Integer
            i = 0
            For Each m As GridViewDataColumn In RadGridView8.MasterTemplate.Columns
                myArray(i, 0) = m.Name.ToString()
                myArray(i, 1) = m.HeaderText.ToString()
                i = i + 1
            Next

            ' Whatever the dialog returns, the grid is reloaded afterwards with nothing selected.
            row = Editform1.ShowDialog(AktID, myArray, "Zahlungsmethode", Rgvalue, True)

            User_Load(-2)
        End If


    End Sub

    ''' <summary>
    ''' Typing into the new-row line is blocked; new records are created by CellClick instead.
    ''' </summary>
    Private Sub RadGridView8_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles RadGridView8.CellBeginEdit
        If TypeOf e.Row Is GridViewNewRowInfo Then
            e.Cancel = True
        End If
    End Sub

    Private Sub RadGridView8_CellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView8.CellClick
        Dim cell As GridCellElement = CType(sender, GridCellElement)
        ' Only clicks on the new-row line insert a record.
        If TypeOf cell.RowElement Is GridNewRowElement Then
            ' Add new record.
            Dim j As Integer
            Dim querystring As String
            Dim strRes As String

            ' The row count before reloading is the index the new record gets if it is appended at
            ' the end, so User_Load(j) selects it.
            j = CInt(RadGridView8.RowCount.ToString)


            ' Inserts a record with an empty name, a null description and status "aktiv", which
            ' the user then fills in through the edit dialog.
            querystring = "INSERT Zahlungsmethode (Zahlungsmethode,Beschreibung,Status) VALUES('',Null,'aktiv')"
            strRes = oDBClasses.ExecSQLSQLMySql(querystring)
            ' A non-empty return string is treated as the database error message.
            If strRes <> "" Then
                RadMessageBox.Show(strRes, "Information")
                Me.Cursor = Cursors.Default
            Else
                User_Load(j)

            End If

        End If

    End Sub

    Private Sub RadGridView8_RowsChanging(sender As Object, e As Telerik.WinControls.UI.GridViewCollectionChangingEventArgs) Handles RadGridView8.RowsChanging

        ' The grid's own removal is always cancelled, whatever the answer; deletion happens only
        ' in the database, followed by a reload.
        If e.Action.ToString = "Remove" Then
            Dim rgvalue As String = ""
            Dim inputMessage As String
            Dim row As DialogResult
            Dim JN As String
            Dim querystring As String
            Dim strRes As String
            inputMessage = "Soll der Datensatz wirklich gelöscht werden?"
            row = JNInputBox.ShowDialog("Löschen bestätigen", inputMessage, "", rgvalue, True)
            JN = rgvalue
            If UCase(JN) = "J" Then
                ' Deletes by the id of the first selected row.
                querystring = "DELETE From Zahlungsmethode WHERE ID=" + CLng(Me.RadGridView8.SelectedRows.Item(0).Cells("id").Value).ToString
                strRes = oDBClasses.ExecSQLSQLMySql(querystring)
                If strRes <> "" Then
                    RadMessageBox.Show(strRes, "Information")
                    e.Cancel = True
                    Exit Sub
                End If

                ' Cancelled on success too, so the grid shows only what the reload reads back from
                ' the database.
                e.Cancel = True
                User_Load(-2)
            Else
                e.Cancel = True
            End If
        End If

    End Sub
    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView8_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
