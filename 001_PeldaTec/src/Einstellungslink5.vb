' Shows the rows of the veranstaltungen table in a Telerik grid inside the MDI main form, filled
' through a typed table adapter. Load lays out the form while it is invisible, then calls
' User_Load(-1), which fills the data, writes the title with the row count and adds the edit
' button column once. Later reloads pass -2, or a row index to make that row current. Grid events
' open an edit dialog, insert a blank record when the new-row line is clicked, and delete after a
' confirmation, all through SQL and followed by a reload. Two menu items export the grid to xlsx
' or csv files under the configured export path.
Imports System.Configuration
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class Einstellungslink5
    Dim oDBClasses As New DBClasses
    Dim Clickcount As Integer
    ''' <summary>
    ''' Set from the id cell of the command column on each command click.
    ''' </summary>
    Dim AktID As String

    Public Sub New()
        InitializeComponent()
        ' Wired here rather than with Handles; the handler sets the padding of every cell.
        AddHandler RadGridView7.CellFormatting, AddressOf RadGridView7_CellFormatting
    End Sub

    Private Sub Einstellungslink5_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Location = New Point(0, 0)
        Me.Width = 1430
        ' The height comes from the app setting height2 and is converted implicitly from its
        ' string value.
        Me.Height = ConfigurationManager.AppSettings("height2")
        ' The form stays transparent while it is sized and filled, and becomes visible at the
        ' Opacity = 1 step below.
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor


        Me.MdiParent = MainForm1
        MainForm1.Einstellung(5) = True
        RadGridView7.Location = New Point(0, 27)
        RadGridView7.Margin = New Padding(0, 0, 0, 0)
        RadGridView7.Width = 1429
        RadGridView7.Height = ConfigurationManager.AppSettings("height3")




        RadGridView7.AutoScroll = True

        Me.FormBorderStyle = FormBorderStyle.None

        Me.RadGridView7.AllowEditRow = False
        Me.RadGridView7.MasterTemplate.CaseSensitive = False

        Me.FormBorderStyle = FormBorderStyle.None
        Me.FormElement.TitleBar.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.BorderPrimitive.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.MaxSize = New System.Drawing.Size(0, 0)

        ' -1 is the only value that adds the edit column, so this call must run just once per form
        ' instance, or a second column would appear.
        User_Load(-1)
        Me.Cursor = Cursors.Default


        Me.Focus()
        Me.Opacity = 1

        ' Added once after the first fill, so the grid is sorted ascending by Veranstaltung.
        Dim SD1 As New Telerik.WinControls.Data.SortDescriptor
        SD1.PropertyName = "Veranstaltung"
        SD1.Direction = ComponentModel.ListSortDirection.Ascending
        RadGridView7.MasterTemplate.SortDescriptors.Add(SD1)

        RadGridView7.Visible = True

    End Sub
    ''' <summary>
    ''' Art: -1 means first load, -2 means reload with no current row, and 0 or more makes that row
    ''' current. The value is not changed here.
    ''' </summary>
    Private Sub User_Load(ByRef Art As Integer)

        Me.VeranstaltungenTableAdapter1.Fill(Me.PeldatecDataSet11.veranstaltungen)


        ' Title is the Alias_Inhalt of the Konfiguration row named Einstellungslink5, plus the row
        ' count after the fill, e.g. "Alias (12)".
        RadGridView7.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink5'", "Alias_Inhalt") & " (" & RadGridView7.RowCount.ToString & ")"

        If Art = -1 Or Art = -2 Then
            Me.RadGridView7.ClearSelection()
            Me.RadGridView7.CurrentRow = Nothing
        Else
            Me.RadGridView7.ClearSelection()
            ' Art must lie between 0 and RowCount - 1 of the freshly filled grid.
            Me.RadGridView7.CurrentRow = Me.RadGridView7.Rows(Art)
        End If


        If Art = -1 Then
            Dim CommandColumn1 As New Telerik.WinControls.UI.GridViewCommandColumn()
            CommandColumn1.Name = "CommandColumn1"
            CommandColumn1.UseDefaultText = True


            CommandColumn1.DefaultText = ""
            CommandColumn1.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")

            CommandColumn1.TextAlignment = ContentAlignment.MiddleCenter
            CommandColumn1.ImageAlignment = ContentAlignment.MiddleCenter
            ' Bound to id, so a click on the button delivers the record id as the cell value.
            CommandColumn1.FieldName = "id"

            CommandColumn1.HeaderText = "Ändern"
            CommandColumn1.Width = 50
            Me.RadGridView7.MasterTemplate.Columns.Add(CommandColumn1)

            ' The new column is last, so moving index Count - 1 to 0 puts the edit button first.
            Me.RadGridView7.MasterTemplate.Columns.Move(Me.RadGridView7.MasterTemplate.Columns.Count - 1, 0)

        End If

        RadGridView7.Refresh()

    End Sub

    Private Sub RadGridView7_ViewCellFormatting1(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles RadGridView7.ViewCellFormatting
        ' Only header and group cells are coloured; data cells keep their theme colours.
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click


        Me.Cursor = Cursors.WaitCursor
        Dim Path As String
        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' docpath is joined directly, so it must end with a separator. The alias has / and .
        ' replaced by _, and the timestamp from Now loses its dots, colons and slashes, with
        ' spaces turned into _, giving a file name that is valid and unique per second.
        Path = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & _
               Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink5'", "Alias_Inhalt"), "/", "_"), ".", "_") & _
               "_" & _
               Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"


        Dim exporter As New Telerik.WinControls.Export.GridViewSpreadStreamExport(RadGridView7)
        ' Cell colours and fonts are written into the spreadsheet as well.
        exporter.ExportVisualSettings = True

        exporter.RunExport(Path, New Telerik.WinControls.Export.SpreadStreamExportRenderer)

        MessageBox.Show("Der Export nach " & Path & " ist beendet!")
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click


        Dim exporter As New Telerik.WinControls.UI.Export.ExportToCSV(RadGridView7)
        Dim Path As String

        Me.Cursor = Cursors.WaitCursor
        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' No extension here; the exporter appends FileExtension, which is why the message adds
        ' ".csv".
        Path = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & _
               Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink5'", "Alias_Inhalt"), "/", "_"), ".", "_") & _
               "_" & _
               Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")

        ' Summary rows are left out so the file holds only data rows.
        exporter.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        exporter.FileExtension = "csv"
        exporter.Encoding = New System.Text.UTF8Encoding
        exporter.RunExport(Path)
        MessageBox.Show("Der Export nach " & Path & ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadGridView7_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView7.CommandCellClick

        ' Nothing means the clicked command cell carries no id.
        If e.Value Is Nothing Then Exit Sub
        AktID = e.Value.ToString
        If e.Column.HeaderText = "Ändern" Then
            AktID = e.Value.ToString
            Dim Ergebnis As DialogResult
            Dim Ergebnis1 As Integer
            Dim Aktion As String
            Aktion = ""
            ' Room for 31 columns, each with its name in slot 0 and its header text in slot 1; the
            ' edit column is included because command columns are data columns.
            Dim arrFeldlisteS(30, 1) As String
            Dim kk As Integer
            kk = 0
            For Each GVDC As GridViewDataColumn In RadGridView7.MasterTemplate.Columns

                arrFeldlisteS(kk, 0) = CType(GVDC, Telerik.WinControls.UI.GridViewColumn).Name.ToString
                arrFeldlisteS(kk, 1) = CType(GVDC, Telerik.WinControls.UI.GridViewColumn).HeaderText.ToString
                kk = kk + 1
            Next
            ' The dialog result is not checked; the grid reloads with -2 whether or not anything
            ' changed.
            Ergebnis = Editform1.ShowDialog(AktID, arrFeldlisteS, "Veranstaltungen", Aktion, True)
            Ergebnis1 = -2
            User_Load(Ergebnis1)

        Else

        End If


    End Sub


    ''' <summary>
    ''' Stops the new-row line from entering edit mode, because records are created in CellClick
    ''' instead.
    ''' </summary>
    Private Sub RadGridView7_CellBeginEdit(sender As Object, e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles RadGridView7.CellBeginEdit
        'http://docs.telerik.com/devtools/winforms/gridview/editing/editing-overview

        If TypeOf e.Row Is GridViewNewRowInfo Then
            'Cancel event to put row in edit mode
            e.Cancel = True
        End If
    End Sub

    Private Sub RadGridView7_CellClick(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView7.CellClick
        Dim AktCell As GridCellElement
        ' sender is cast to a cell element to find out whether the click hit the new-row line.
        AktCell = CType(sender, GridCellElement)
        If TypeOf AktCell.RowElement Is Telerik.WinControls.UI.GridNewRowElement Then

            Dim AktElementNr As Integer
            ' The row count before the insert is later passed to User_Load as the current-row
            ' index.
            AktElementNr = RadGridView7.RowCount.ToString
            Dim SQLText As String
            Dim Antwort As String
            ' A placeholder record: empty Veranstaltung, KontaktID 1, Beginn set to today (the
            ' first 10 characters of Now through Datum_english), status aktiv, and all other
            ' fields Null.
            SQLText = "INSERT Veranstaltungen (Veranstaltung,KontaktID,Beschreibung,Ort,Teilnehmer_max,Beginn,Ende,Weitere_Termine,Status,KursNr) " &
                      "VALUES('',1,Null,Null,Null,'" & oDBClasses.Datum_english(Strings.Left(Now, 10)) & "',Null,Null,'aktiv',Null)"
            ' An empty answer means success; any other text is the message shown to the user.
            Antwort = oDBClasses.ExecSQLSQLMySql(SQLText)
            If Antwort <> "" Then
                RadMessageBox.Show(Antwort, "Information")
                Me.Cursor = Cursors.Default
            Else
                User_Load(AktElementNr)
            End If
        Else

        End If
    End Sub

    Private Sub RadGridView7_RowsChanging(sender As Object, e As Telerik.WinControls.UI.GridViewCollectionChangingEventArgs) Handles RadGridView7.RowsChanging


        '-------------------------------
        '-- Löschen reagieren. auch Menü ----------------
        '-------------------------------

        'Neueintragung über animated row scheint auch eine Remove-Aktion auszulösen.

        If e.Action.ToString = "Remove" Then
            Dim Antwort, SQLText, Ergebnis As String
            Ergebnis = ""
            Dim Ergebnis1 As DialogResult
            Ergebnis1 = JNInputBox.ShowDialog("Löschen bestätigen", "Soll der Datensatz wirklich gelöscht werden?", "", Ergebnis, True)
            ' The answer is upper-cased, so both j and J confirm; any other answer keeps the row.
            Select Case UCase(Ergebnis)
                Case "J"
                    ' Deletes by the id of the first selected row, not necessarily the row named
                    ' in the event args.
                    SQLText = "DELETE " & "From Veranstaltungen " & "WHERE ID=" & RadGridView7.SelectedRows(0).Cells("id").Value.ToString
                    Antwort = oDBClasses.ExecSQLSQLMySql(SQLText)
                    If Antwort <> "" Then
                        RadMessageBox.Show(Antwort, "Information")
                        e.Cancel = True
                        Exit Sub
                    Else
                        ' The grid's own removal is always cancelled; the reload with -2 then
                        ' shows what the database holds.
                        e.Cancel = True
                        Dim i As Integer = -2
                        User_Load(i)
                    End If
                Case Else
                    e.Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView7_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
