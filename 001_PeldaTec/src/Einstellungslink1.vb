' Shows the einrichtung table in a borderless Telerik grid form inside MainForm1 and lets the user
' edit, add and delete records and export the grid to xlsx or csv. User_Load is the shared refresh
' step. Every edit, insert or delete goes to the database through DBClasses first and then calls
' User_Load, which refills the dataset, so the grid is always rebuilt from the table rather than
' changed in place. Art -1 marks the first load, -2 a reload with no selection, and any other
' value is the index of the row to select.
Imports System.ComponentModel
Imports System.Configuration
Imports System.IO
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export

Public Class Einstellungslink1

    Dim oDBClasses As New DBClasses
    Dim Clickcount As Integer
    Dim AktID As String

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        AddHandler RadGridView4.CellFormatting, AddressOf RadGridView4_CellFormatting

    End Sub
    Private Sub Einstellungslink1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point With {
            .X = 0,
            .Y = 0
        }
        Me.Width = 1430
        ' The AppSettings value is a string that is implicitly converted to Integer, so height2
        ' must hold a number or the form fails to load.
        Me.Height = ConfigurationManager.AppSettings("height2")

        ' Keeps the form invisible while layout and data loading run; opacity goes back to 1.0
        ' once User_Load is done.
        Me.Opacity = 0.0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1

        MainForm1.Einstellung(1) = True


        Me.RadGridView4.Location = New Point With {
            .X = 0,
            .Y = 27
            }
        Me.RadGridView4.Margin = New Padding With {
            .Left = 0,
            .Top = 0,
            .Right = 0,
            .Bottom = 0
        }
        Me.RadGridView4.Width = 1429
        Me.RadGridView4.Height = ConfigurationManager.AppSettings("height3")
        Me.RadGridView4.AutoScroll = True

        Me.FormBorderStyle = FormBorderStyle.None
        RadGridView4.AllowEditRow = False
        RadGridView4.MasterTemplate.CaseSensitive = False

        Me.FormBorderStyle = FormBorderStyle.None
        Me.FormElement.TitleBar.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.BorderPrimitive.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.MaxSize = New Size(0, 0)

        Me.EinrichtungTableAdapter1.Fill(Me.PeldatecDataSet11.einrichtung)


        Call User_Load(-1)

        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1.0
        RadGridView4.Visible = True

    End Sub
    ''' <summary>
    ''' Refills the table, then puts the row count of the refreshed grid into the title, such as
    ''' "Alias (12)". The alias is the Alias_Inhalt value of the Konfiguration row named
    ''' Einstellungslink1. Art is only read, never assigned.
    ''' </summary>
    Private Sub User_Load(ByRef Art As Integer)
        Me.EinrichtungTableAdapter1.Fill(Me.PeldatecDataSet11.einrichtung)

        Me.RadGridView4.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink1'", "Alias_Inhalt") & " (" & Me.RadGridView4.RowCount.ToString & ")"

        If Art = -1 Or Art = -2 Then
            Me.RadGridView4.ClearSelection()
            Me.RadGridView4.CurrentRow = Nothing
        Else
            Me.RadGridView4.ClearSelection()
            ' Art is a zero-based grid row index, so a value at or beyond RowCount makes Rows(Art)
            ' throw.
            Me.RadGridView4.CurrentRow = Me.RadGridView4.Rows(Art)

        End If

        ' Only the first load adds the edit column, so it is never duplicated on reloads; Move
        ' puts it in the leftmost position.
        If Art = -1 Then
            Dim Befehl As New Telerik.WinControls.UI.GridViewCommandColumn()
            Befehl.Name = "CommandColumn1"
            Befehl.UseDefaultText = True
            Befehl.DefaultText = ""
            ' images/edit.png must exist under the startup path, or Image.FromFile throws.
            Befehl.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
            Befehl.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            Befehl.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
            ' Binding to id makes each command cell's value the record id, which
            ' RadGridView4_CommandCellClick reads from e.Value.
            Befehl.FieldName = "id"
            Befehl.HeaderText = "Ändern"
            Befehl.Width = 50
            Me.RadGridView4.MasterTemplate.Columns.Add(Befehl)
            Me.RadGridView4.MasterTemplate.Columns.Move(Me.RadGridView4.MasterTemplate.Columns.Count - 1, 0)
        End If

        Me.RadGridView4.Refresh()

    End Sub

    Private Sub RadGridView4_ViewCellFormatting1(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles RadGridView4.ViewCellFormatting
        ' Colours only header and group cells; data cells get their padding in
        ' RadGridView4_CellFormatting instead.
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    Private Sub RadMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadMenuItem2.Click
        Dim Pfad As String
        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' The folder and the file name are concatenated directly, so docpath must end with a path
        ' separator. The name is the grid alias with "/" and "." turned into "_", then "_" and a
        ' timestamp. Under a culture that prints dd.MM.yyyy HH:mm:ss, the timestamp becomes
        ' ddMMyyyy_HHmmss.
        Pfad = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink1'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"

        Dim exporter As New GridViewSpreadStreamExport(RadGridView4)

        ' Carries the grid's colours and formatting into the xlsx file.
        exporter.ExportVisualSettings = True
        exporter.RunExport(Pfad, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " & Pfad & " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadMenuItem3.Click
        Dim Pfad As String
        Dim exporter As New ExportToCSV(RadGridView4)
        Me.Cursor = Cursors.WaitCursor
        If Not Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' Built the same way as the xlsx path but without an extension; FileExtension supplies
        ' csv, which is why the message below appends ".csv".
        Pfad = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink1'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")


        ' Includes summary rows in the csv output.
        exporter.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.ExportAll
        exporter.FileExtension = "csv"

        exporter.Encoding = New System.Text.UTF8Encoding()
        exporter.RunExport(Pfad)


        MessageBox.Show("Der Export nach " & Pfad & ".csv ist beendet!")

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub RadGridView4_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView4.CommandCellClick
        ' A command cell with no id value has no record to edit, so it is ignored.
        If e.Value Is Nothing Then
            Exit Sub
        End If
        AktID = e.Value.ToString
        Dim Erg As DialogResult
        If e.Column.HeaderText = "Ändern" Then

            AktID = e.Value.ToString
            Dim Ergebnis As String = ""
            ' Holds one column name and header per row, 31 rows at most; a grid with more columns
            ' overflows this array inside the loop.
            Dim WerteArray(30, 1) As String
            Dim i As Integer = 0
            For Each column As GridViewDataColumn In RadGridView4.MasterTemplate.Columns
                WerteArray(i, 0) = column.Name.ToString
                WerteArray(i, 1) = column.HeaderText.ToString
                i += 1
            Next

            ' The dialog gets the record id, the column names and headers, and the table name. The
            ' grid is reloaded afterwards whatever the dialog returns.
            Erg = Editform1.ShowDialog(AktID, WerteArray, "Einrichtung", Ergebnis, True)
            User_Load(-2)
        Else

        End If
    End Sub

    Private Sub RadGridView4_CellBeginEdit(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles RadGridView4.CellBeginEdit
        ' Typing into the new-row line is blocked; new records are created by the click handler
        ' below instead.
        If TypeOf e.Row Is Telerik.WinControls.UI.GridViewNewRowInfo Then
            e.Cancel = True

        End If
    End Sub

    Private Sub RadGridView4_CellClick(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView4.CellClick
        Dim cell As Telerik.WinControls.UI.GridCellElement = CType(sender, Telerik.WinControls.UI.GridCellElement)
        If TypeOf cell.RowElement Is Telerik.WinControls.UI.GridNewRowElement Then
            Dim Ergebnis As String
            Dim nextid As Integer
            Dim Exec As String

            ' This is the row count before the insert, which is the zero-based index the new
            ' record takes if it ends up last. With 12 rows, nextid is 12 and User_Load selects
            ' the 13th row.
            nextid = RadGridView4.RowCount.ToString
            Exec = "INSERT Einrichtung (Name,Beschreibung,Status) VALUES('',Null,'aktiv')"
            ' An empty return means success; any other text is shown to the user as the error and
            ' no reload happens.
            Ergebnis = oDBClasses.ExecSQLSQLMySql(Exec)
            If Ergebnis <> "" Then
                Telerik.WinControls.RadMessageBox.Show(Ergebnis)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            User_Load(nextid)

        Else

        End If
    End Sub

    Private Sub RadGridView4_RowsChanging(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCollectionChangingEventArgs) Handles RadGridView4.RowsChanging
        Dim Ergebnis As String, Prompt As String, Titel As String, Erg As DialogResult
        Dim Antwort As String, Exec As String
        ' Every Remove is cancelled in all branches, so the grid never drops the row itself.
        ' Deletion happens in the database and the grid is rebuilt by User_Load.
        If e.Action.ToString = "Remove" Then

            Ergebnis = ""
            Prompt = "Soll der Datensatz wirklich gelöscht werden?"
            Erg = JNInputBox.ShowDialog("Löschen bestätigen", Prompt, "", Ergebnis, True)
            Antwort = Ergebnis
            ' Only the answer J, in either case, deletes the record; any other answer just cancels
            ' the removal.
            If UCase(Antwort) = "J" Then

                ' The id comes from the first selected row, not from the rows carried in e.
                Exec = "DELETE From Einrichtung WHERE ID=" & CInt(Me.RadGridView4.SelectedRows(0).Cells("id").Value).ToString
                Ergebnis = oDBClasses.ExecSQLSQLMySql(Exec)
                If Ergebnis <> "" Then
                    Telerik.WinControls.RadMessageBox.Show(Ergebnis)
                    e.Cancel = True
                    Exit Sub
                End If
                e.Cancel = True
                Call User_Load(-2)
            Else
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView4_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
