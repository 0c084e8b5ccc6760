' Shows the kategorie table in a borderless MDI child grid and lets the user add, edit, delete and
' export its records. Load fills the grid through User_Load, which adds a leading edit command
' column on the first call only. Clicking the new-row element inserts a blank record. The edit
' button passes the row id and the column names and headers to Editform1. A row removal asks for
' confirmation before issuing a DELETE. Each of these ends by calling User_Load again so the grid
' shows the database state. Two menu items write the current grid view to an Excel or CSV file in
' the configured export folder.
Imports System.ComponentModel
Imports System.Configuration
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI

Public Class Einstellungslink9
    ''' <summary>
    ''' Handles every database read and write of this form. The form treats a non-empty return from
    ''' ExecSQLSQLMySql as an error message to show.
    ''' </summary>
    Dim oDBClasses As New DBClasses
    Dim Clickcount As Integer
    ''' <summary>
    ''' Id of the row whose command cell was last clicked, taken from the command column bound to
    ''' id.
    ''' </summary>
    Dim AktID As String
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' CellFormatting has no Handles clause, so it is wired here; without this line cells get
        ' no extra padding.
        AddHandler RadGridView11.CellFormatting, AddressOf RadGridView11_CellFormatting
    End Sub

    Private Sub Einstellungslink9_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        Me.Width = 1430
        ' Heights come from the application settings as strings and are converted implicitly, so
        ' the keys height2 and height3 must exist and hold numbers.
        Me.Height = ConfigurationManager.AppSettings("height2")
        ' The form stays invisible and shows a wait cursor while it is sized and filled, and
        ' becomes visible at the end of Load.
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        MainForm1.Einstellung(9) = True
        ' Leaves a 27-pixel strip at the top of the form above the grid.
        RadGridView11.Location = New Point(0, 27)
        RadGridView11.Margin = New Padding(0, 0, 0, 0)
        RadGridView11.Width = 1429
        RadGridView11.Height = ConfigurationManager.AppSettings("height3")
        RadGridView11.AutoScroll = True
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        RadGridView11.AllowEditRow = False
        RadGridView11.MasterTemplate.CaseSensitive = False
        Me.FormBorderStyle = FormBorderStyle.None
        DirectCast(Me.FormElement.TitleBar, Telerik.WinControls.UI.RadTitleBarElement).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        DirectCast(Me.FormElement.TitleBar, Telerik.WinControls.UI.RadTitleBarElement).BorderPrimitive.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.MaxSize = New Size(0, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ControlBox = False
        ' -1 marks the first load, the only call that adds the command column.
        User_Load(-1)
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
        RadGridView11.Visible = True
    End Sub
    ''' <summary>
    ''' Art selects the behaviour: -1 is the first load, -2 is a reload with nothing selected, and
    ''' any other value is the index of the row to make current after the refill.
    ''' </summary>
    Private Sub User_Load(ByRef Art As Integer)
        Me.KategorieTableAdapter1.Fill(Me.PeldatecDataSet11.kategorie)
        ' The count in the title is read after the Fill, so it includes a record just inserted and
        ' excludes one just deleted.
        RadGridView11.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink9'", "Alias_Inhalt") + " (" + RadGridView11.RowCount.ToString + ")"
        If Art = -1 Or Art = -2 Then
            RadGridView11.ClearSelection()
            RadGridView11.CurrentRow = Nothing
        Else
            RadGridView11.ClearSelection()
            ' CellClick passes the row count from before the insert. With 5 rows, anz is 5 and
            ' Rows(5) is the sixth row, which is the new record if the refilled table lists it
            ' last.
            RadGridView11.CurrentRow = RadGridView11.Rows(Art)
        End If

        ' Adding the column only on the first load keeps reloads from stacking duplicate edit
        ' columns.
        If Art = -1 Then
            Dim imgCol As New GridViewCommandColumn
            imgCol.Name = "CommandColumn1"
            imgCol.UseDefaultText = True
            imgCol.DefaultText = ""
            imgCol.Image = Image.FromFile(Application.StartupPath + "/images/edit.png")
            imgCol.TextAlignment = ContentAlignment.MiddleCenter
            imgCol.ImageAlignment = ContentAlignment.MiddleCenter
            ' Binding to id makes the clicked command cell's value the record id used by
            ' CommandCellClick.
            imgCol.FieldName = "id"
            imgCol.HeaderText = "Ändern"
            imgCol.Width = 50
            RadGridView11.MasterTemplate.Columns.Add(imgCol)
            ' Moves the just-added column from the end to position 0, so the edit button is the
            ' leftmost column.
            RadGridView11.MasterTemplate.Columns.Move(RadGridView11.MasterTemplate.Columns.Count - 1, 0)
        End If
        RadGridView11.Refresh()
    End Sub
    Private Sub RadGridView11_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView11.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse
           TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray

        End If
    End Sub
    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Me.Cursor = Cursors.WaitCursor
        ' Creates the export folder on demand so the export does not fail on a missing directory.
        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' The name is the export folder, then the configured alias with / and . turned into _,
        ' then the current time with spaces turned into _ and dots, colons and slashes removed. An
        ' alias A/B.C gives A_B_C, and a time part 14:05:09 gives 140509. The folder value is used
        ' as a prefix with no separator added, so it must end with a path separator.
        Dim exportFilePath As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink9'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") + ".xlsx"
        Dim spreadExport As GridViewSpreadStreamExport = New GridViewSpreadStreamExport(RadGridView11)
        spreadExport.ExportVisualSettings = True
        spreadExport.RunExport(exportFilePath, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " + exportFilePath + " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim export As New Telerik.WinControls.UI.Export.ExportToCSV(RadGridView11)
        Dim filepath As String
        Me.Cursor = Cursors.WaitCursor
        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' Same name as the Excel export but without an extension; the exporter adds it from
        ' FileExtension, which is why the message appends .csv.
        filepath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink9'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        ' Summary rows are left out, so the file holds only data rows.
        export.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        export.FileExtension = "csv"
        export.Encoding = New System.Text.UTF8Encoding()
        export.RunExport(filepath)
        MessageBox.Show("Der Export nach " + filepath + ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadGridView11_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView11.CommandCellClick
        Dim eff As DialogResult
        Dim kenn As String
        Dim aufgabearr(30, 1) As String
        Dim i As Integer
        Dim Feld As Telerik.WinControls.UI.GridViewDataColumn
        ' Clicks on command cells without a value do nothing.
        If e.Value Is Nothing Then
            Exit Sub
        End If
        AktID = e.Value.ToString
        If e.Column.HeaderText = "Ändern" Then
            AktID = e.Value.ToString
            kenn = ""

            i = 0
            ' Collects every grid column, including the edit column at index 0, as name/header
            ' pairs. The array has 31 slots, so a grid with more than 31 columns would run past
            ' its bounds.
            For Each Feld In RadGridView11.MasterTemplate.Columns
                aufgabearr(i, 0) = Feld.Name.ToString
                aufgabearr(i, 1) = Feld.HeaderText.ToString
                i = i + 1
            Next
            ' The dialog edits the Kategorie record with this id, and the grid is reloaded
            ' afterwards whatever the dialog returns.
            eff = Editform1.ShowDialog(AktID, aufgabearr, "Kategorie", kenn, True)
            User_Load(-2)
        Else
        End If
    End Sub

    Private Sub RadGridView11_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles RadGridView11.CellBeginEdit
        ' Blocks typing into the new row, so clicking it only triggers the insert in CellClick.
        If TypeOf (e.Row) Is GridViewNewRowInfo Then
            e.Cancel = True
        End If
    End Sub

    Private Sub RadGridView11_CellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView11.CellClick
        ' sender is cast to a cell element; its row element tells a click on the new-row element
        ' apart from a click on a data cell.
        Dim clickedelement As GridCellElement = sender
        Dim Strerr As String
        Dim anz As Integer
        Dim State As String
        If TypeOf (clickedelement.RowElement) Is GridNewRowElement Then
            anz = RadGridView11.RowCount.ToString
            ' Inserts a blank, active category that the user then fills in through the edit
            ' dialog.
            State = "INSERT Kategorie (Name,Beschreibung,Status) VALUES('',Null,'aktiv')"
            Strerr = oDBClasses.ExecSQLSQLMySql(State)
            If Strerr <> "" Then
                Telerik.WinControls.RadMessageBox.Show(Strerr, "Information")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            User_Load(anz)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub RadGridView11_RowsChanging(sender As Object, e As GridViewCollectionChangingEventArgs) Handles RadGridView11.RowsChanging
        ' Only removals are intercepted. Every path below cancels the grid's own removal, so rows
        ' disappear only through the reload after a successful DELETE.
        If e.Action.ToString = "Remove" Then
            Dim b As String
            Dim C As String
            Dim D As String
            Dim eff As DialogResult
            Dim strkenn As String
            b = ""
            D = "Soll der Datensatz wirklich gelöscht werden?"
            eff = JNInputBox.ShowDialog("Löschen bestätigen", D, "", b, True)
            C = b
            ' Only a J answer, in either case, confirms; anything else, including an empty answer,
            ' keeps the record.
            If UCase(C) = "J" Then

                ' The record removed is the first selected row's, identified by its id cell.
                strkenn = "DELETE From Kategorie WHERE ID=" & RadGridView11.SelectedRows(0).Cells("id").Value.ToString
                Dim RetWert As String
                RetWert = oDBClasses.ExecSQLSQLMySql(strkenn)
                If RetWert <> "" Then
                    Telerik.WinControls.RadMessageBox.Show(RetWert, "Information")
                    ' On a database error the row stays in the grid and the message is shown.
                    e.Cancel = True
                    Exit Sub
                End If
                e.Cancel = True
                User_Load(-2)
            Else
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView11_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
