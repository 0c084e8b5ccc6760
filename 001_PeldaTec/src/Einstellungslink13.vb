' Shows the Produktgruppe table of a MySQL database in a grouped Telerik grid inside the MDI main
' form, and lets the user add, edit, delete and export its rows. The grid itself is not edited in
' place. Each add, edit or delete goes to the database through DBClasses, and then User_Load
' re-reads the whole table. Load must call User_Load with -1 once, which adds the edit column.
' Later reloads pass -2 for no current row, or a row index to select. Two menu items write the
' grid to an XLSX or CSV file in a folder named in the Konfiguration table.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Export

Public Class Einstellungslink13
    'Gridview Produktgruppe
    Dim strSQL15 As String
    Dim DS_Counttext15 As String
    Dim dtCmd15 As New Devart.Data.MySql.MySqlDataAdapter
    Dim dtSet15 As New DataSet
    Dim dataTable15 As New DataTable
    Dim cbldr15 As New Devart.Data.MySql.MySqlCommandBuilder
    Dim oleConn1 As Devart.Data.MySql.MySqlConnection
    Dim bSource15 As New BindingSource
    ''' <summary>
    ''' Holds 51 rows of three values each: header text, null display value and type name for one
    ''' column slot. SetFormatting_RadGridView15 blanks all of them and refills rows 0 to 3 each
    ''' time it runs. The type names in slot 2 are not read in this form.
    ''' </summary>
    Dim defaultdata(50, 2) As String

    Dim oDBClasses As New DBClasses

    Dim Clickcount As Integer
    ''' <summary>
    ''' Id of the row whose edit button was last clicked, taken from the command column's bound id
    ''' field.
    ''' </summary>
    Dim AktID As String

    Public Sub New()
        InitializeComponent()
        AddHandler RadGridView15.CellFormatting, AddressOf RadGridView15_CellFormatting
    End Sub

    Private Sub Einstellungslink13_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Location = New Point(0, 0)
        Me.Width = 1430
        ' The app.config value height2 is a string and is converted implicitly to an integer, so a
        ' non-numeric value throws here.
        Me.Height = System.Configuration.ConfigurationManager.AppSettings("height2")
        ' The form stays invisible with a wait cursor until the grid is loaded and formatted; full
        ' opacity is restored at the end of Load.
        Me.Opacity = 0
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Me.MdiParent = MainForm1

        MainForm1.Einstellung(12) = True


        RadGridView15.Location = New Point(0, 27)
        RadGridView15.Margin = New Padding(0, 0, 0, 0)
        RadGridView15.Width = 1429
        ' The grid height comes from app.config key height3, converted the same way as the form
        ' height.
        RadGridView15.Height = System.Configuration.ConfigurationManager.AppSettings("height3")

        RadGridView15.AutoScroll = True

        Me.FormBorderStyle = FormBorderStyle.None

        RadGridView15.AllowEditRow = False
        RadGridView15.MasterTemplate.CaseSensitive = False
        ' Rows are grouped by BundleNr ascending; AutoExpandGroups in User_Load opens these groups
        ' after each reload.
        Dim descriptor As New Telerik.WinControls.Data.GroupDescriptor()
        descriptor.GroupNames.Add("BundleNr", System.ComponentModel.ListSortDirection.Ascending)

        RadGridView15.GroupDescriptors.Add(descriptor)

        RadGridView15.ShowGroupedColumns = True
        RadGridView15.ShowGroupPanel = True
        Me.FormBorderStyle = FormBorderStyle.None
        Me.FormElement.TitleBar.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.BorderPrimitive.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.MaxSize = New Size(0, 0)

        ' -1 marks the first load: no current row, and the edit command column is created.
        Call User_Load(-1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Focus()
        Me.Opacity = 1
        RadGridView15.Visible = True
   
    End Sub


    ''' <summary>
    ''' Reloads every Produktgruppe row sorted by Beschreibung and rebuilds the title and
    ''' formatting. Art picks the result: -1 is the first load and adds the command column, -2
    ''' reloads with no current row, and any other value is used as an index into Rows, so it must
    ''' be at least 0 and below RowCount.
    ''' </summary>
    Private Sub User_Load(ByRef Art As Integer)
        RadGridView15.SuspendLayout()
        strSQL15 = "Select * from Produktgruppe Order by Beschreibung"
        Call oDBClasses.Load_RadDatagridMySql(strSQL15, RadGridView15, dataTable15, dtSet15, oleConn1, dtCmd15, DS_Counttext15, cbldr15, bSource15)


        ' Title is the Alias_Inhalt text of the Konfiguration row named Einstellungslink13 plus
        ' the row count, e.g. alias Gruppen with 12 rows gives "Gruppen (12)".
        RadGridView15.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink13'", "Alias_Inhalt") & " (" & RadGridView15.RowCount.ToString & ")"
        RadGridView15.ClearSelection()
        RadGridView15.CurrentRow = Nothing
        RadGridView15.MasterTemplate.CaseSensitive = False

        ' Formatting runs after the load because it looks up the bound columns by name.
        SetFormatting_RadGridView15()
        RadGridView15.MasterTemplate.AutoExpandGroups = True

        RadGridView15.Refresh()
        RadGridView15.ResumeLayout()

        If Art = -1 Or Art = -2 Then
            RadGridView15.ClearSelection()
            RadGridView15.CurrentRow = Nothing
        Else
            RadGridView15.ClearSelection()
            RadGridView15.CurrentRow = RadGridView15.Rows(Art)
        End If

        If Art = -1 Then
            Dim cmdcol As GridViewCommandColumn = New GridViewCommandColumn()
            cmdcol.Name = "CommandColumn1"
            cmdcol.UseDefaultText = True
            cmdcol.DefaultText = ""
            cmdcol.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
            cmdcol.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            cmdcol.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
            ' Binding the command column to id makes each button cell's value the row's id, which
            ' CommandCellClick reads as e.Value.
            cmdcol.FieldName = "id"
            cmdcol.HeaderText = "Ändern"
            cmdcol.Width = 50

            Me.RadGridView15.MasterTemplate.Columns.Add(cmdcol)
            ' Moves the just-added last column to index 0 so the edit button is the leftmost
            ' column.
            Me.RadGridView15.MasterTemplate.Columns.Move(Me.RadGridView15.MasterTemplate.Columns.Count - 1, 0)
        End If


        RadGridView15.Refresh()
    End Sub
    ''' <summary>
    ''' Sets header text, null display value, width, visibility and alignment of the columns id,
    ''' Produktgruppe, Beschreibung and Status. Each one must exist, since Columns(name) is used
    ''' without a check. id is shown under the header Lfd-Nr and displays 0 when null.
    ''' </summary>
    Private Sub SetFormatting_RadGridView15()
        Dim i As Integer
        Dim j As Integer

        For i = 0 To 50
            For j = 0 To 2
                defaultdata(i, j) = ""
            Next
        Next
        defaultdata(0, 0) = "Lfd-Nr"
        defaultdata(0, 1) = "0"
        defaultdata(0, 2) = "System.Int32"

        defaultdata(1, 0) = "Produktgruppe"
        defaultdata(1, 1) = ""
        defaultdata(1, 2) = "System.String"

        defaultdata(2, 0) = "Beschreibung"
        defaultdata(2, 1) = ""
        defaultdata(2, 2) = "System.String"

        defaultdata(3, 0) = "Status"
        defaultdata(3, 1) = ""
        defaultdata(3, 2) = "System.String"


        With RadGridView15
            .Columns("id").NullValue = defaultdata(0, 1)
            .Columns("id").Width = 80
            .Columns("id").IsVisible = True
            .Columns("id").HeaderText = defaultdata(0, 0)
            .Columns("id").TextAlignment = ContentAlignment.MiddleLeft
            .Columns("id").HeaderTextAlignment = ContentAlignment.MiddleCenter

            .Columns("Produktgruppe").NullValue = defaultdata(1, 1)
            .Columns("Produktgruppe").Width = 200
            .Columns("Produktgruppe").IsVisible = True
            .Columns("Produktgruppe").HeaderText = defaultdata(1, 0)
            .Columns("Produktgruppe").TextAlignment = ContentAlignment.MiddleLeft
            .Columns("Produktgruppe").HeaderTextAlignment = ContentAlignment.MiddleCenter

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
        ' Column generation is turned off once the columns are configured, so later rebinds do not
        ' generate columns anew.
        RadGridView15.AutoGenerateColumns = False
        ' In Fill mode the columns are stretched to the grid's width, so the widths above act as
        ' proportions rather than fixed pixels.
        RadGridView15.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill

        RadGridView15.AutoSizeRows = True

    End Sub

    Private Sub RadGridView15_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView15.ViewCellFormatting
        ' Header cells and group row cells are painted light gray; data cells keep their default
        ' color.
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub
    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Dim exporter_XLSX = New GridViewSpreadStreamExport(RadGridView15)

        Dim fileExportedTo As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The export folder is the docpath value of the Konfiguration row named Exportpfad and is
        ' created if missing. The file name is appended directly, so docpath needs a trailing path
        ' separator.
        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' The file name is the form's alias with / and . turned into _, then an underscore, then
        ' Now.ToString with spaces turned into _ and dots, colons and slashes dropped, then .xlsx.
        ' The culture's date and time thus become digits joined by underscores. E.g. alias A/B.C
        ' gives A_B_C_ followed by that stamp. Two exports within the same second get the same
        ' name.
        fileExportedTo = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink13'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString(), " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"

        exporter_XLSX.ExportVisualSettings = True
        ' RunExport is synchronous, so the message below appears only after the file is written.
        exporter_XLSX.RunExport(fileExportedTo, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " & fileExportedTo & " ist beendet!")
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim exporter_CSV As Telerik.WinControls.UI.Export.ExportToCSV
        exporter_CSV = New Telerik.WinControls.UI.Export.ExportToCSV(Me.RadGridView15)

        Dim fileExportedTo As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' Uses the same folder and name rule as the XLSX export but without an extension. The
        ' exporter adds .csv from FileExtension, which is why the message appends it.
        fileExportedTo = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink13'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString(), " ", "_"), ".", ""), ":", ""), "/", "")
        ' Summary rows are left out, and the text is written as UTF-8 so non-ASCII letters such as
        ' umlauts are kept.
        exporter_CSV.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        exporter_CSV.FileExtension = "csv"
        exporter_CSV.Encoding = New System.Text.UTF8Encoding

        exporter_CSV.RunExport(fileExportedTo)

        MessageBox.Show("Der Export nach " & fileExportedTo & ".csv ist beendet!")
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    ''' <summary>
    ''' Handles the edit button: e.Value is the row's id from the command column binding, and a cell
    ''' without a value ends the handler at once.
    ''' </summary>
    Private Sub RadGridView15_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView15.CommandCellClick
        If e.Value Is Nothing Then
            Return
        End If
        AktID = e.Value.ToString()

        If e.Column.HeaderText = "Ändern" Then


            AktID = e.Value.ToString()
            Dim suchbegriff As String = ""
            Dim DB_Columns(30, 1) As String
            Dim Spalte As Integer = 0

            ' Collects each grid column's name and header text for the edit dialog. DB_Columns has
            ' 31 slots, so more than 31 columns would run past its bounds.
            For Each column As GridViewDataColumn In RadGridView15.MasterTemplate.Columns
                DB_Columns(Spalte, 0) = column.Name.ToString()
                DB_Columns(Spalte, 1) = column.HeaderText.ToString()
                Spalte = Spalte + 1
            Next


            ' Editform1 receives the id, the column pairs and the table name. Whatever the dialog
            ' result, the table is then reloaded with no current row.
            Dim dlg As DialogResult = Editform1.ShowDialog(AktID, DB_Columns, "Produktgruppe", suchbegriff, True)
            Call User_Load(-2)
        End If

    End Sub
    ''' <summary>
    ''' Blocks typing into the new-row line; a new record is created by clicking that line instead,
    ''' in CellClick.
    ''' </summary>
    Private Sub RadGridView15_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles RadGridView15.CellBeginEdit
        If TypeOf e.Row Is GridViewNewRowInfo Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' sender is the clicked cell element. A click on the grid's new-row line inserts an empty
    ''' record with status aktiv straight into the table and then reloads.
    ''' </summary>
    Private Sub RadGridView15_CellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView15.CellClick
        Dim selectedcell As GridCellElement = DirectCast(sender, GridCellElement)
        If TypeOf (selectedcell.RowElement) Is GridNewRowElement Then
            Dim Rueckgabe As String
            Dim RowindexNeu As Integer
            Dim strSQL As String

            ' The reload sorts by Beschreibung, so the new record with its empty description comes
            ' first; index 0 is passed as the row to make current.
            RowindexNeu = 0

            strSQL = "INSERT Produktgruppe (Produktgruppe,Beschreibung,Status) VALUES(" & "''," & "''," & "'aktiv'" & ")"
            Rueckgabe = oDBClasses.ExecSQLSQLMySql(strSQL)
            ' A non-empty return from ExecSQLSQLMySql is treated as error text: it is shown, and
            ' the grid is not reloaded.
            If Rueckgabe <> "" Then
                Telerik.WinControls.RadMessageBox.Show(Rueckgabe, "Information")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Call User_Load(RowindexNeu)

        End If
    End Sub
    ''' <summary>
    ''' Intercepts row removal and asks for confirmation, and only J in either case deletes.
    ''' e.Cancel is set on every path, so the grid never removes the row itself. After a successful
    ''' DELETE the reload with -2 drops the row; on refusal or a SQL error it stays.
    ''' </summary>
    Private Sub RadGridView15_RowsChanging(sender As Object, e As GridViewCollectionChangingEventArgs) Handles RadGridView15.RowsChanging
        If e.Action.ToString = "Remove" Then
            Dim suchbegriff As String = ""
            Dim Rueckantwort As String
            JNInputBox.ShowDialog("Löschen bestätigen", "Soll der Datensatz wirklich gelöscht werden?", "", suchbegriff, True)
            Rueckantwort = suchbegriff
            Select Case UCase(Rueckantwort)
                Case Is = "J"
                    'DELETE!!!
                    Dim strSQL As String
                    Dim RueckgabeSql As String

                    ' Deletes by the id of the first selected row, so a row must be selected when
                    ' the removal starts.
                    strSQL = "DELETE" & " From Produktgruppe WHERE ID=" & CStr(RadGridView15.SelectedRows(0).Cells("id").Value).ToString()
                    RueckgabeSql = oDBClasses.ExecSQLSQLMySql(strSQL)
                    If RueckgabeSql <> "" Then
                        Telerik.WinControls.RadMessageBox.Show(RueckgabeSql, "Information")
                        e.Cancel = True
                        Exit Sub
                    Else
                        e.Cancel = True
                        Call User_Load(-2)

                    End If

                Case Else
                    'NICHT DELETE!!!!
                    e.Cancel = True
            End Select

        End If

    End Sub

    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView15_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
