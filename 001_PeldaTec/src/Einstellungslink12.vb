' Shows the Mitgliedsart table in a grouped Telerik grid inside the main MDI window, and lets the
' user add, edit, delete and export its records. User_Load is the one reload path. It fills the
' grid through oDBClasses, retitles the grid with the row count, reapplies column formatting and
' picks the current row from its Art argument. Inserts, edits and deletes go to the database first
' and then call User_Load again, instead of editing grid rows in place. The adapter, data set,
' table, builder, connection and binding source fields are passed to Load_RadDatagridMySql on each
' reload and kept across calls.
Imports System.ComponentModel
Imports System.Configuration
Imports Devart.Data.MySql
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Public Class Einstellungslink12
    ''' <summary>
    ''' The SQL text and the data objects below are passed together to Load_RadDatagridMySql on
    ''' every reload and live for the form's lifetime.
    ''' </summary>
    Dim strSQL14 As String
    Dim DS_Counttext14 As String
    Dim dtCmd14 As New MySqlDataAdapter
    Dim dtSet14 As New DataSet
    Dim dataTable14 As New DataTable
    Dim cbldr14 As New MySqlCommandBuilder
    Dim oleConn1 As MySqlConnection
    Dim bSource14 As New BindingSource
    ''' <summary>
    ''' Column settings table of 51 rows by 3 fields: header text, null display value and type name.
    ''' SetFormatting_RadGridView14 refills it on each reload.
    ''' </summary>
    Dim defaultdata(50, 2) As String
    Private oDBClasses As New DBClasses
    Private Clickcount As Integer
    ''' <summary>
    ''' Holds the id of the row whose command cell was clicked last, and is passed on to the edit
    ''' dialog.
    ''' </summary>
    Private AktID As String

    Public Sub New()
        InitializeComponent()
        AddHandler RadGridView14.CellFormatting, AddressOf RadGridView14_CellFormatting
    End Sub

    Private Sub Einstellungslink12_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        Me.Width = 1430
        ' The AppSettings value is a string that is converted implicitly to an integer, so a
        ' non-numeric height2 entry throws here.
        Me.Height = ConfigurationManager.AppSettings("height2")
        ' The form stays invisible and shows the wait cursor while the grid is built, and becomes
        ' opaque at the end of Load.
        Me.Opacity = 0.0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        ' Marks settings page 12 as open in the main form.
        MainForm1.Einstellung(12) = True

        RadGridView14.Location = New Point(0, 27)
        RadGridView14.Margin = New Padding(0, 0, 0, 0)
        RadGridView14.Width = 1429
        RadGridView14.Height = ConfigurationManager.AppSettings("height3")
        RadGridView14.AutoScroll = True

        Me.FormBorderStyle = FormBorderStyle.None

        RadGridView14.AllowEditRow = False
        RadGridView14.MasterTemplate.CaseSensitive = False

        ' Rows are grouped by BundleNr in ascending order from the start, and AutoExpandGroups in
        ' User_Load keeps those groups open.
        Dim gdesc3 As New Telerik.WinControls.Data.GroupDescriptor
        gdesc3.GroupNames.Add("BundleNr", ListSortDirection.Ascending)
        RadGridView14.GroupDescriptors.Add(gdesc3)


        RadGridView14.ShowGroupedColumns = True
        RadGridView14.ShowGroupPanel = True
        Me.FormBorderStyle = FormBorderStyle.None
        Me.FormElement.TitleBar.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.BorderPrimitive.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.MaxSize = New System.Drawing.Size(0, 0)
        ' -1 marks the first load, which clears the selection and adds the edit command column.
        User_Load(-1)

        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1.0
        RadGridView14.Visible = True
    End Sub

    ''' <summary>
    ''' Art sets the row state after the reload. -1 is the first load, -2 is a reload with no
    ''' current row, and any value of 0 or more makes that row index current. For example, after an
    ''' insert Art is 0, so Rows(0) becomes current; an index at or beyond the row count would
    ''' throw.
    ''' </summary>
    Private Sub User_Load(ByRef Art As Integer)
        RadGridView14.SuspendLayout()

        strSQL14 = "Select * from Mitgliedsart Order by Beschreibung"

        oDBClasses.Load_RadDatagridMySql(strSQL14, RadGridView14, dataTable14, dtSet14, oleConn1, dtCmd14, DS_Counttext14, cbldr14, bSource14)
        ' The title is the alias stored for 'Einstellungslink12' in Konfiguration plus the row
        ' count, so an alias with 7 rows is followed by (7).
        RadGridView14.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink12'", "Alias_Inhalt") + " (" + RadGridView14.RowCount.ToString + ")"
        RadGridView14.ClearSelection()
        RadGridView14.CurrentRow = Nothing

        RadGridView14.MasterTemplate.CaseSensitive = False


        SetFormatting_RadGridView14()
        RadGridView14.MasterTemplate.AutoExpandGroups = True
        RadGridView14.Refresh()
        RadGridView14.ResumeLayout()


        If Art = -1 Or Art = -2 Then

            RadGridView14.ClearSelection()
            RadGridView14.CurrentRow = Nothing
        Else
            RadGridView14.ClearSelection()
            RadGridView14.CurrentRow = RadGridView14.Rows(Art)

        End If

        ' Only Art -1 adds the column, so reloads after an edit, insert or delete leave the column
        ' set unchanged.
        If Art = -1 Then
            Dim commandColumn As New GridViewCommandColumn()
            commandColumn.Name = "CommandColumn1"
            commandColumn.UseDefaultText = True
            commandColumn.DefaultText = ""
            commandColumn.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/images/edit.png")
            commandColumn.TextAlignment = ContentAlignment.MiddleCenter
            commandColumn.ImageAlignment = ContentAlignment.MiddleCenter

            ' Bound to id, so a click hands the row's id to CommandCellClick as e.Value; the move
            ' below puts the column first in the grid.
            commandColumn.FieldName = "id"
            commandColumn.HeaderText = "Ändern"
            commandColumn.Width = 50
            Me.RadGridView14.MasterTemplate.Columns.Add(commandColumn)
            Me.RadGridView14.MasterTemplate.Columns.Move(Me.RadGridView14.MasterTemplate.Columns.Count - 1, 0)

        End If
        RadGridView14.Refresh()
    End Sub

    ''' <summary>
    ''' Resets the settings table and fills its first four rows. It then applies header, width,
    ''' visibility, null value and alignment to the id, Mitgliedsart, Beschreibung and Status
    ''' columns by name, so a missing column name fails here.
    ''' </summary>
    Private Sub SetFormatting_RadGridView14()
        Dim i As Integer
        Dim e As Integer

        For i = 0 To 50
            For e = 0 To 2
                defaultdata(i, e) = ""

            Next
        Next

        defaultdata(0, 0) = "Lfd-Nr"
        defaultdata(0, 1) = "0"
        defaultdata(0, 2) = "System.Int32"
        defaultdata(1, 0) = "Mitgliedsart"
        defaultdata(1, 1) = ""
        defaultdata(1, 2) = "System.String"
        defaultdata(2, 0) = "Beschreibung"
        defaultdata(2, 1) = ""
        defaultdata(2, 2) = "System.String"
        defaultdata(3, 0) = "Status"
        defaultdata(3, 1) = ""
        defaultdata(3, 2) = "System.String"


        With RadGridView14

            ' The id column is shown with the header Lfd-Nr and displays 0 for null values.
            .Columns("id").NullValue = defaultdata(0, 1)

            .Columns("id").Width = 80
            .Columns("id").IsVisible = True
            .Columns("id").HeaderText = defaultdata(0, 0)
            .Columns("id").TextAlignment = ContentAlignment.MiddleLeft
            .Columns("id").HeaderTextAlignment = ContentAlignment.MiddleCenter
            .Columns("Mitgliedsart").NullValue = defaultdata(1, 1)
            .Columns("Mitgliedsart").Width = 200
            .Columns("Mitgliedsart").IsVisible = True
            .Columns("Mitgliedsart").HeaderText = defaultdata(1, 0)
            .Columns("Mitgliedsart").TextAlignment = ContentAlignment.MiddleLeft
            .Columns("Mitgliedsart").HeaderTextAlignment = ContentAlignment.MiddleCenter
            .Columns("Beschreibung").NullValue = defaultdata(2, 1)
            .Columns("Beschreibung").Width = 200
            .Columns("Beschreibung").IsVisible = True
            .Columns("Beschreibung").HeaderText = defaultdata(2, 0)
            .Columns("Beschreibung").TextAlignment = ContentAlignment.MiddleLeft
            .Columns("Beschreibung").HeaderTextAlignment = ContentAlignment.MiddleCenter
            .Columns("Status").NullValue = defaultdata(3, 1)
            .Columns("Status").Width = 80
            .Columns("Status").IsVisible = True
            .Columns("Status").HeaderText = defaultdata(3, 0)
            .Columns("Status").TextAlignment = ContentAlignment.MiddleRight
            .Columns("Status").HeaderTextAlignment = ContentAlignment.MiddleCenter


        End With
        ' Auto-generation is switched off after the columns exist. Fill mode then stretches the
        ' widths set above to the grid width.
        RadGridView14.AutoGenerateColumns = False
        RadGridView14.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        RadGridView14.AutoSizeRows = True
    End Sub

    ''' <summary>
    ''' Header cells and group rows get a light gray background, while other cells keep their theme
    ''' color.
    ''' </summary>
    Private Sub RadGridView14_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView14.ViewCellFormatting

        If TypeOf e.CellElement Is GridHeaderCellElement Then
            e.CellElement.BackColor = System.Drawing.Color.LightGray
        End If
        If TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = System.Drawing.Color.LightGray
        End If

    End Sub

    ''' <summary>
    ''' Exports the grid, with its visual settings, to an xlsx file in the configured export folder,
    ''' creating the folder first if it is missing.
    ''' </summary>
    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Dim DateiStr As String
        Me.Cursor = Cursors.WaitCursor

        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' The name joins docpath directly to the alias, so docpath must end with a path separator.
        ' Slashes and dots in the alias become underscores. In the timestamp, spaces become
        ' underscores and dots, colons and slashes are removed, so a time of 14:05:09 contributes
        ' 140509.
        DateiStr = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink12'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(DateAndTime.Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") + ".xlsx"

        Dim exporter As New Telerik.WinControls.Export.GridViewSpreadStreamExport(RadGridView14)
        exporter.ExportVisualSettings = True
        exporter.RunExport(DateiStr, New Telerik.WinControls.Export.SpreadStreamExportRenderer())

        MessageBox.Show("Der Export nach " & DateiStr & " ist beendet!")
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        ' Writes the grid as UTF-8 CSV to the same kind of path as the xlsx export, leaving out
        ' summary rows.
        Dim exporter As New Telerik.WinControls.UI.Export.ExportToCSV(RadGridView14)
        Dim DateiStr As String

        Me.Cursor = Cursors.WaitCursor

        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' The path has no extension here; the exporter adds csv from FileExtension, which is why
        ' the message appends .csv itself.
        DateiStr = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink12'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(DateAndTime.Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")

        exporter.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        exporter.FileExtension = "csv"
        exporter.Encoding = New System.Text.UTF8Encoding()
        exporter.RunExport(DateiStr)
        MessageBox.Show("Der Export nach " & DateiStr & ".csv ist beendet!")
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the edit dialog for a row when its Ändern cell is clicked. A null cell value ends the
    ''' handler at once.
    ''' </summary>
    Private Sub RadGridView14_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView14.CommandCellClick

        If e.Value Is Nothing Then
            Exit Sub
        End If
        AktID = e.Value.ToString
        If e.Column.HeaderText = "Ändern" Then

            AktID = e.Value.ToString
            Dim result As DialogResult
            Dim strRueckgabe As String
            strRueckgabe = ""

            Dim TX_Arr(30, 1) As String
            Dim i As Integer
            i = 0
            ' Each grid column's name and header text go to the dialog as a 31-row table, and i
            ' counts the rows filled.
            For Each c As GridViewDataColumn In RadGridView14.MasterTemplate.Columns
                TX_Arr(i, 0) = c.Name.ToString
                TX_Arr(i, 1) = c.HeaderText.ToString
                i = i + 1
            Next

            result = Editform1.ShowDialog(AktID, TX_Arr, "Mitgliedsart", strRueckgabe, True)

            ' Reloads after the dialog closes, whatever it returned, so any saved change appears
            ' and no row stays current.
            User_Load(-2)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub RadGridView14_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles RadGridView14.CellBeginEdit
        ' Editing in the new row is blocked; clicking it inserts a record instead, which CellClick
        ' handles.
        If TypeOf e.Row Is GridViewNewRowInfo Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Treats a click on the grid's new row as a request to add a record. A blank Mitgliedsart with
    ''' status aktiv is inserted directly and the grid reloads.
    ''' </summary>
    Private Sub RadGridView14_CellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView14.CellClick

        Dim cellRadGridView14 As GridCellElement = DirectCast(sender, GridCellElement)
        If TypeOf cellRadGridView14.RowElement Is GridNewRowElement Then
            Dim msg As String
            Dim sql As String
            Dim Clicks As Integer

            ' The reload sorts by Beschreibung, so the new record with its empty text comes first
            ' and index 0 becomes the current row.
            Clicks = 0
            sql = "INSERT Mitgliedsart (Mitgliedsart,Beschreibung,Status) VALUES('','','aktiv')"

            ' An empty string from ExecSQLSQLMySql means success. Any other text is an error shown
            ' to the user, and the grid is then not reloaded.
            msg = oDBClasses.ExecSQLSQLMySql(sql)
            If msg <> "" Then
                RadMessageBox.Show(msg, "Information")
                Me.Cursor = System.Windows.Forms.Cursors.Default
            Else
                User_Load(Clicks)
            End If

        Else

            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Intercepts row removal in the grid. The record is deleted from the database only after a J
    ''' answer in the confirmation box, compared without regard to case.
    ''' </summary>
    Private Sub RadGridView14_RowsChanging(sender As Object, e As GridViewCollectionChangingEventArgs) Handles RadGridView14.RowsChanging
        If e.Action.ToString = "Remove" Then

            Dim msg As String
            Dim Msg1 As String
            Dim strJ As String
            Dim ergebnis As DialogResult
            Dim strZahlung As String
            strZahlung = ""
            Msg1 = "Soll der Datensatz wirklich gelöscht werden?"
            ergebnis = JNInputBox.ShowDialog("Löschen bestätigen", Msg1, "", strZahlung, True)
            strJ = strZahlung
            If UCase(strJ) = "J" Then

                Dim sql As String


                ' The id comes from the first selected row, not from the event arguments.
                sql = "DELETE From Mitgliedsart WHERE ID=" + RadGridView14.SelectedRows(0).Cells.Item("id").Value.ToString

                msg = oDBClasses.ExecSQLSQLMySql(sql)
                If msg <> "" Then
                    RadMessageBox.Show(msg, "Information")
                    e.Cancel = True
                Else
                    ' The grid's own removal is cancelled even on success; the reload below drops
                    ' the deleted row instead.
                    e.Cancel = True

                    User_Load(-2)
                End If

            Else
                ' Any answer other than J keeps the row.
                e.Cancel = True


            End If
        End If

    End Sub

    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView14_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
