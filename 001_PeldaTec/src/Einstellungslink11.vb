Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Export

Public Class Einstellungslink11
    'Gridview Bundles
    Dim strSQL13 As String
    Dim DS_Counttext13 As String
    Dim dtCmd13 As New Devart.Data.MySql.MySqlDataAdapter
    Dim dtSet13 As New DataSet
    Dim dataTable13 As New DataTable
    Dim cbldr13 As New Devart.Data.MySql.MySqlCommandBuilder
    Dim oleConn1 As Devart.Data.MySql.MySqlConnection
    Dim bSource13 As New BindingSource
    Dim defaultdata(50, 2) As String

    Dim oDBClasses As New DBClasses

    Dim Clickcount As Integer
    Dim AktID As String

    Public Sub New()
        InitializeComponent()
        AddHandler RadGridView13.CellFormatting, AddressOf RadGridView13_CellFormatting
    End Sub

    Private Sub Einstellungslink11_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Location = New Point(0, 0)
        Me.Width = 1430
        ' The "height2" app setting must hold a whole number, because it is converted to the form
        ' height.
        Me.Height = System.Configuration.ConfigurationManager.AppSettings("height2")
        ' The form stays invisible while the grid is loaded and laid out; opacity goes back to 1
        ' at the end of Load.
        Me.Opacity = 0
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Me.MdiParent = MainForm1

        MainForm1.Einstellung(11) = True


        RadGridView13.Location = New Point(0, 27)
        RadGridView13.Margin = New Padding(0, 0, 0, 0)
        RadGridView13.Width = 1429
        RadGridView13.Height = System.Configuration.ConfigurationManager.AppSettings("height3")

        RadGridView13.AutoScroll = True

        Me.FormBorderStyle = FormBorderStyle.None

        RadGridView13.AllowEditRow = False
        RadGridView13.MasterTemplate.CaseSensitive = False
        Dim descriptor As New Telerik.WinControls.Data.GroupDescriptor()
        descriptor.GroupNames.Add("BundleNr", System.ComponentModel.ListSortDirection.Ascending)

        RadGridView13.GroupDescriptors.Add(descriptor)

        RadGridView13.ShowGroupedColumns = True
        RadGridView13.ShowGroupPanel = True
        Me.FormBorderStyle = FormBorderStyle.None
        Me.FormElement.TitleBar.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.BorderPrimitive.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.MaxSize = New Size(0, 0)

        ' -1 marks the first load; only this value adds the edit button column.
        Call User_Load(-1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Focus()
        Me.Opacity = 1
        RadGridView13.Visible = True
   
    End Sub


    Private Sub User_Load(ByRef Art As Integer)
        RadGridView13.SuspendLayout()
        strSQL13 = "Select * from Bundles Order by BundleNr, BundleArtikel"
        Call oDBClasses.Load_RadDatagridMySql(strSQL13, RadGridView13, dataTable13, dtSet13, oleConn1, dtCmd13, DS_Counttext13, cbldr13, bSource13)


        RadGridView13.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink11'", "Alias_Inhalt") & " (" & RadGridView13.RowCount.ToString & ")"
        RadGridView13.ClearSelection()
        RadGridView13.CurrentRow = Nothing
        RadGridView13.MasterTemplate.CaseSensitive = False

        SetFormatting_RadGridView13()
        RadGridView13.MasterTemplate.AutoExpandGroups = True

        RadGridView13.Refresh()
        RadGridView13.ResumeLayout()

        ' Art is -1 (first load), -2 (reload after edit or delete) or a row index to make current.
        ' Any other negative value would fail in Rows(Art).
        If Art = -1 Or Art = -2 Then
            RadGridView13.ClearSelection()
            RadGridView13.CurrentRow = Nothing
        Else
            RadGridView13.ClearSelection()
            RadGridView13.CurrentRow = RadGridView13.Rows(Art)
        End If

        ' Only on the first load, so reloads do not add a second "Ändern" column.
        If Art = -1 Then
            Dim cmdcol As GridViewCommandColumn = New GridViewCommandColumn()
            cmdcol.Name = "CommandColumn1"
            cmdcol.UseDefaultText = True
            cmdcol.DefaultText = ""
            cmdcol.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
            cmdcol.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            cmdcol.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
            ' Bound to "id", so a click on the button passes the record id in e.Value.
            cmdcol.FieldName = "id"
            cmdcol.HeaderText = "Ändern"
            cmdcol.Width = 50

            Me.RadGridView13.MasterTemplate.Columns.Add(cmdcol)
            ' Moves the newly added column from the last position to the first.
            Me.RadGridView13.MasterTemplate.Columns.Move(Me.RadGridView13.MasterTemplate.Columns.Count - 1, 0)
        End If


        RadGridView13.Refresh()
    End Sub
    Private Sub SetFormatting_RadGridView13()
        Dim i As Integer
        Dim j As Integer

        ' The table is rebuilt on every load; only entries 0 to 3 are filled in.
        For i = 0 To 50
            For j = 0 To 2
                defaultdata(i, j) = ""
            Next
        Next
        defaultdata(0, 0) = "Lfd-Nr"
        defaultdata(0, 1) = "0"
        defaultdata(0, 2) = "System.Int32"

        defaultdata(1, 0) = "Bundle-Nr."
        defaultdata(1, 1) = ""
        defaultdata(1, 2) = "System.String"

        defaultdata(2, 0) = "Artikel-Nr."
        defaultdata(2, 1) = ""
        defaultdata(2, 2) = "System.String"

        defaultdata(3, 0) = "Status"
        defaultdata(3, 1) = ""
        defaultdata(3, 2) = "System.String"


        With RadGridView13
            ' The column names must match the field names returned by "Select * from
            ' Bundles".
            .Columns("id").NullValue = defaultdata(0, 1)
            .Columns("id").Width = 80
            .Columns("id").IsVisible = True
            .Columns("id").HeaderText = defaultdata(0, 0)
            .Columns("id").TextAlignment = ContentAlignment.MiddleLeft
            .Columns("id").HeaderTextAlignment = ContentAlignment.MiddleCenter

            .Columns("BundleNr").NullValue = defaultdata(1, 1)
            .Columns("BundleNr").Width = 200
            .Columns("BundleNr").IsVisible = True
            .Columns("BundleNr").HeaderText = defaultdata(1, 0)
            .Columns("BundleNr").TextAlignment = ContentAlignment.MiddleLeft
            .Columns("BundleNr").HeaderTextAlignment = ContentAlignment.MiddleCenter

            .Columns("BundleArtikel").NullValue = defaultdata(2, 1)
            .Columns("BundleArtikel").Width = 200
            .Columns("BundleArtikel").IsVisible = True
            .Columns("BundleArtikel").HeaderText = defaultdata(2, 0)
            .Columns("BundleArtikel").TextAlignment = ContentAlignment.MiddleLeft
            .Columns("BundleArtikel").HeaderTextAlignment = ContentAlignment.MiddleCenter

            .Columns("Status").NullValue = defaultdata(3, 1)
            .Columns("Status").Width = 80
            .Columns("Status").IsVisible = True
            .Columns("Status").HeaderText = defaultdata(3, 0)
            .Columns("Status").TextAlignment = ContentAlignment.MiddleRight
            .Columns("Status").HeaderTextAlignment = ContentAlignment.MiddleCenter


        End With
        RadGridView13.AutoGenerateColumns = False
        RadGridView13.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill

        RadGridView13.AutoSizeRows = True

    End Sub

    Private Sub RadGridView13_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView13.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub
    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Dim exporter_XLSX = New GridViewSpreadStreamExport(RadGridView13)

        Dim fileExportedTo As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' docpath is joined without a separator, so the configured path must end with a backslash.
        ' In the timestamp, spaces become underscores and dots and colons are removed, so its form
        ' depends on the current culture's date format.
        fileExportedTo = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink11'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString(), " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"

        exporter_XLSX.ExportVisualSettings = True
        exporter_XLSX.RunExport(fileExportedTo, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " & fileExportedTo & " ist beendet!")
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim exporter_CSV As Telerik.WinControls.UI.Export.ExportToCSV
        exporter_CSV = New Telerik.WinControls.UI.Export.ExportToCSV(Me.RadGridView13)

        Dim fileExportedTo As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' The path has no extension here; FileExtension adds "csv", which is why the message
        ' appends ".csv".
        fileExportedTo = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink11'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString(), " ", "_"), ".", ""), ":", ""), "/", "")
        exporter_CSV.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        exporter_CSV.FileExtension = "csv"
        exporter_CSV.Encoding = New System.Text.UTF8Encoding

        exporter_CSV.RunExport(fileExportedTo)

        MessageBox.Show("Der Export nach " & fileExportedTo & ".csv ist beendet!")
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    Private Sub RadGridView13_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView13.CommandCellClick
        If e.Value Is Nothing Then
            Return
        End If
        AktID = e.Value.ToString()

        ' Must match the HeaderText set for the command column in User_Load.
        If e.Column.HeaderText = "Ändern" Then


            AktID = e.Value.ToString()
            Dim suchbegriff As String = ""
            ' Holds at most 31 columns, the edit column included; a grid with more columns would
            ' run past the array.
            Dim DB_Columns(30, 1) As String
            Dim Spalte As Integer = 0

            For Each column As GridViewDataColumn In RadGridView13.MasterTemplate.Columns
                DB_Columns(Spalte, 0) = column.Name.ToString()
                DB_Columns(Spalte, 1) = column.HeaderText.ToString()
                Spalte = Spalte + 1
            Next


            Dim dlg As DialogResult = Editform1.ShowDialog(AktID, DB_Columns, "Bundles", suchbegriff, True)
            ' Reloads from the database so the dialog's changes show up, with no row selected.
            Call User_Load(-2)
        End If

    End Sub
    Private Sub RadGridView13_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles RadGridView13.CellBeginEdit
        ' Typing into the new-row line is blocked; a click on it inserts a record through
        ' CellClick instead.
        If TypeOf e.Row Is GridViewNewRowInfo Then
            e.Cancel = True
        End If
    End Sub

    Private Sub RadGridView13_CellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView13.CellClick
        Dim selectedcell As GridCellElement = DirectCast(sender, GridCellElement)
        If TypeOf (selectedcell.RowElement) Is GridNewRowElement Then
            Dim Rueckgabe As String
            Dim RowindexNeu As Integer
            Dim strSQL As String

            ' The reload sorts by BundleNr, so the new record with its empty number comes first;
            ' index 0 is passed as the row to make current.
            RowindexNeu = 0

            ' The new bundle row starts with an empty bundle number and article and the status
            ' 'aktiv'; it is filled in afterwards through the edit dialog.
            strSQL = "INSERT Bundles (BundleNr,BundleArtikel,Status) VALUES(" & "''," & "''," & "'aktiv'" & ")"
            Rueckgabe = oDBClasses.ExecSQLSQLMySql(strSQL)
            If Rueckgabe <> "" Then
                Telerik.WinControls.RadMessageBox.Show(Rueckgabe, "Information")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Call User_Load(RowindexNeu)

        End If
    End Sub
    Private Sub RadGridView13_RowsChanging(sender As Object, e As GridViewCollectionChangingEventArgs) Handles RadGridView13.RowsChanging
        ' Compares the enum name, so only removals reach the confirmation.
        If e.Action.ToString = "Remove" Then
            Dim suchbegriff As String = ""
            Dim Rueckantwort As String
            JNInputBox.ShowDialog("Löschen bestätigen", "Soll der Datensatz wirklich gelöscht werden?", "", suchbegriff, True)
            Rueckantwort = suchbegriff
            ' Only "J", in either case, confirms; any other answer or an empty one keeps the row.
            Select Case UCase(Rueckantwort)
                Case Is = "J"
                    'DELETE!!!
                    Dim strSQL As String
                    Dim RueckgabeSql As String

                    ' The id comes from the first selected row, not from the row carried in e.
                    strSQL = "DELETE FROM Bundles WHERE ID=@id"
                    RueckgabeSql = ""
                    Dim con As New Devart.Data.MySql.MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
                    Try
                        con.Open()
                        Dim cmd As New Devart.Data.MySql.MySqlCommand(strSQL, con)
                        cmd.Parameters.AddWithValue("@id", RadGridView13.SelectedRows(0).Cells("id").Value)
                        cmd.ExecuteNonQuery()
                    Catch ex As Devart.Data.MySql.MySqlException
                        RueckgabeSql = "Fehler " & CStr(ex.ErrorCode) & ": " & ex.Message & " SQL: " & strSQL
                    Finally
                        con.Close()
                    End Try
                    If RueckgabeSql <> "" Then
                        Telerik.WinControls.RadMessageBox.Show(RueckgabeSql, "Information")
                        e.Cancel = True
                        Exit Sub
                    Else
                        ' The grid's own removal is cancelled even after a successful delete; the
                        ' reload from the table takes the deleted row out of the list.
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
    Private Sub RadGridView13_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
