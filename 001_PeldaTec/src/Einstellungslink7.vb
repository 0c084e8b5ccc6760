' Shows the Konfiguration table in a read-only Telerik grid as a borderless MDI child, and lets
' the user edit, add and delete records and export the grid to Excel or CSV. User_Load refills the
' dataset from the table adapter and rebuilds the title. The edit, insert and delete handlers each
' change the database through DBClasses or the edit dialog, then call User_Load again. The Art
' argument tells User_Load which row to select and whether to add the edit column. The two export
' handlers build the file name the same way from the configured export folder.
Imports Telerik.WinControls.Data
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports Telerik.WinControls.UI.Localization
Imports Telerik.WinControls.Export
Imports System.IO
Imports System.Drawing.Printing
Imports System.Linq
Imports System.Text
Imports System.Configuration
Public Class Einstellungslink7

    ''' <summary>
    ''' Shared helper for all database reads and writes on this form, including the title text and
    ''' the export folder.
    ''' </summary>
    Dim oDBClasses As New DBClasses
    Dim Clickcount As Integer
    ''' <summary>
    ''' Id of the record last clicked in the edit column; it is passed to the edit dialog.
    ''' </summary>
    Dim AktID As String
    Public Sub New()
        ' Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' The padding handler is attached here by hand, not with a Handles clause.
        AddHandler RadGridView9.CellFormatting, AddressOf RadGridView9_CellFormatting
    End Sub

    Private Sub Einstellungslink7_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        Me.Width = 1430
        Me.Height = CInt(ConfigurationManager.AppSettings("height2"))
        ' The form stays invisible and shows a wait cursor while layout and data are set up, then
        ' becomes visible at the end of Load.
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor

        Me.MdiParent = MainForm1
        MainForm1.Einstellung(7) = True

        Me.RadGridView9.Location = New Point(0, 27)
        Me.RadGridView9.Margin = New Padding(0, 0, 0, 0)
        Me.RadGridView9.Width = 1429
        Me.RadGridView9.Height = CInt(ConfigurationManager.AppSettings("height3"))
        Me.RadGridView9.AutoScroll = True
        Me.FormBorderStyle = FormBorderStyle.None
        Me.RadGridView9.AllowEditRow = False

        Me.RadGridView9.MasterTemplate.CaseSensitive = False
        Me.FormBorderStyle = FormBorderStyle.None
        Me.FormElement.TitleBar.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.BorderPrimitive.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.MaxSize = New System.Drawing.Size(0, 0)
        ' -1 marks the first load, so User_Load adds the edit column exactly once.
        User_Load(-1)

        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
        Me.RadGridView9.Visible = True

    End Sub


    ''' <summary>
    ''' Art selects the mode: -1 is the first load (clear the selection and add the command column),
    ''' -2 is a reload after an edit or delete (clear the selection only), and 0 or more selects the
    ''' row at that index.
    ''' </summary>
    Private Sub User_Load(ByRef Art As Integer)


        Me.KonfigurationTableAdapter1.Fill(Me.PeldatecDataSet11.konfiguration)

        ' RowCount is read after Fill, so the title shows the configured alias followed by the
        ' current record count, such as "Alias (12)".
        Me.RadGridView9.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink7'", "Alias_Inhalt") & " (" & Me.RadGridView9.RowCount.ToString & ")"

        If Art = -1 Or Art = -2 Then
            Me.RadGridView9.ClearSelection()
            Me.RadGridView9.CurrentRow = Nothing
        Else


            Me.RadGridView9.ClearSelection()
            Me.RadGridView9.CurrentRow = Me.RadGridView9.Rows(Art)

        End If

        If Art = -1 Then


            Dim commandColumn As GridViewCommandColumn = New GridViewCommandColumn()
            commandColumn.Name = "CommandColumn1"
            commandColumn.UseDefaultText = True
            commandColumn.DefaultText = ""
            commandColumn.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
            commandColumn.TextAlignment = ContentAlignment.MiddleCenter
            commandColumn.ImageAlignment = ContentAlignment.MiddleCenter
            ' Binding the column to "id" makes the command cell's value the record id, which the
            ' CommandCellClick handler reads as e.Value.
            commandColumn.FieldName = "id"
            commandColumn.HeaderText = "Ändern"
            commandColumn.Width = 50

            Me.RadGridView9.MasterTemplate.Columns.Add(commandColumn)
            ' The column that was just added is last, so this moves it to index 0 and it appears
            ' as the leftmost column.
            Me.RadGridView9.MasterTemplate.Columns.Move(Me.RadGridView9.MasterTemplate.Columns.Count - 1, 0)
        End If

        Me.RadGridView9.Refresh()

    End Sub


    Private Sub RadGridView9_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView9.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub
    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Dim fileName As String

        Me.Cursor = Cursors.WaitCursor

        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' The alias has "/" and "." replaced by "_" (for example "A/B.C" becomes "A_B_C"). The
        ' current time has spaces changed to "_" and dots, colons and slashes removed, so a value
        ' shaped like "dd.MM.yyyy HH:mm:ss" becomes "ddMMyyyy_HHmmss".
        fileName = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink7'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"


        Dim exporter As GridViewSpreadStreamExport = New GridViewSpreadStreamExport(Me.RadGridView9)
        exporter.ExportVisualSettings = True
        exporter.RunExport(fileName, New SpreadStreamExportRenderer)
        MessageBox.Show("Der Export nach " & fileName & " ist beendet!")

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim exporter As New ExportToCSV(RadGridView9)
        Dim fileName As String

        Me.Cursor = Cursors.WaitCursor
        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' Same name as the Excel export but without an extension; the message below adds ".csv" to
        ' match the exporter's FileExtension.
        fileName = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink7'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        exporter.SummariesExportOption = SummariesOption.DoNotExport
        exporter.FileExtension = "csv"
        exporter.Encoding = New UTF8Encoding
        exporter.RunExport(fileName)

        MessageBox.Show("Der Export nach " & fileName & ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub RadGridView9_CommandCellClick(ByVal sender As Object, ByVal e As GridViewCellEventArgs) Handles RadGridView9.CommandCellClick
        Dim Tmp As DialogResult
        Dim I, J As Integer
        Dim MelderText As String
        Dim defreturn(,) As String
        Dim Column1 As GridViewDataColumn
        If e.Value Is Nothing Then
            Return
        End If
        AktID = e.Value.ToString()

        ' Only the edit column leads to the dialog. Clicks in any other command column return
        ' without doing anything.
        If e.Column.HeaderText = "Ändern" Then
            AktID = e.Value.ToString()

            MelderText = ""
            ReDim defreturn(30, 1)

            J = 0
            ' Each column's Name and HeaderText are copied into row J of defreturn, so the edit
            ' dialog gets the field names together with their display captions.
            For Each Column1 In Me.RadGridView9.MasterTemplate.Columns
                defreturn(J, 0) = CType(Column1, GridViewColumn).Name.ToString
                defreturn(J, 1) = CType(Column1, GridViewColumn).HeaderText.ToString
                J = J + 1
            Next
            Tmp = Editform1.ShowDialog(AktID, defreturn, "Konfiguration", MelderText, True)
            ' -2 reloads the data after the dialog closes without selecting a row or adding the
            ' command column again.
            User_Load(-2)
        Else
            Return

        End If

    End Sub

    Private Sub RadGridView9_CellBeginEdit(ByVal sender As Object, ByVal e As GridViewCellCancelEventArgs) Handles RadGridView9.CellBeginEdit
        ' Editing is blocked on the new-row line. Clicking it instead inserts a record through the
        ' CellClick handler.
        If TypeOf e.Row Is GridViewNewRowInfo Then
            e.Cancel = True
        End If
    End Sub
    Private Sub RadGridView9_CellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView9.CellClick

        Dim oCurrcellelement As Telerik.WinControls.UI.GridCellElement
        oCurrcellelement = CType(sender, Telerik.WinControls.UI.GridCellElement)

        If TypeOf oCurrcellelement.RowElement Is GridNewRowElement Then

            Dim Hc1, Hc2 As Integer
            Dim Txt, Sqlstr As String
            ' The old row count is also the index the new record will have if it is appended at
            ' the end. For example, with 12 rows (0 to 11) the new one is row 12.
            Hc1 = Me.RadGridView9.RowCount
            ' The placeholder record has an empty Name and the status 'gesperrt'; the user then
            ' fills it in through the edit column.
            Sqlstr = "INSERT Konfiguration (Name,Alias_Inhalt,Status,docpath) VALUES('',Null,'gesperrt',Null)"
            Txt = oDBClasses.ExecSQLSQLMySql(Sqlstr)
            ' A non-empty return string is the database error text. On success the reload selects
            ' the new row.
            If Txt <> "" Then
                RadMessageBox.Show(Txt, "Information")

                Me.Cursor = Cursors.Default
            Else

                User_Load(Hc1)

            End If
        Else

        End If
    End Sub

    Private Sub RadGridView9_RowsChanging(sender As Object, e As GridViewCollectionChangingEventArgs) Handles RadGridView9.RowsChanging
        ' Only removals are intercepted. The grid's own removal is cancelled in every branch, and
        ' the row disappears only through the reload after a successful DELETE.
        If e.Action.ToString = "Remove" Then
            Dim MT, TA, Tmp As String
            Dim I As DialogResult
            Dim RT As String
            Dim defreturn(0, 0) As String

            MT = ""
            Tmp = "Soll der Datensatz wirklich gelöscht werden?"

            I = JNInputBox.ShowDialog("Löschen bestätigen", Tmp, "", MT, True)

            ' UCase makes the answer case-insensitive, so "j" also confirms. Any other answer,
            ' including an empty one, cancels.
            Select Case UCase(MT)
                Case "J"
                    Dim Hc4, Sqlstr As String
                    ' The id is taken from the first selected row, not from the row in the event
                    ' arguments.
                    Hc4 = "DELETE From Konfiguration  WHERE ID=" & Me.RadGridView9.SelectedRows.Item(0).Cells("id").Value.ToString()

                    Sqlstr = oDBClasses.ExecSQLSQLMySql(Hc4)
                    If Sqlstr <> "" Then
                        RadMessageBox.Show(Sqlstr, "Information")
                        e.Cancel = True
                        Return
                    End If

                    ' The grid's removal is cancelled even after a successful delete, because
                    ' User_Load(-2) refills the grid from the database.
                    e.Cancel = True
                    User_Load(-2)
                    Return

                Case Else
                    e.Cancel = True
            End Select

        End If

    End Sub

    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView9_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        ' A Padding of (5, 0, 5, 0) means left 5, top 0, right 5, bottom 0.
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
