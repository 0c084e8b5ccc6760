' Shows the Vorlagen table of document templates in a Telerik grid inside the MDI parent, and lets
' the user replace a template's stored Word file, add an empty record, delete a record and export
' the grid to xlsx or csv. On load the form is sized and stripped of its frame, then User_Load
' queries Vorlagen ordered by Dokumentname, binds it through the DBClasses helper and formats the
' columns. On its first call it also adds the edit button column. Each change path (command-cell
' upload, new-row insert, row delete) writes to the database first and then calls User_Load again
' rather than editing the bound rows. Both exports build a file name from the configured docpath,
' the configured alias and the current time.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports Telerik.Windows.Documents.Spreadsheet.Utilities
Imports Devart.Data.MySql
Imports Telerik.WinControls.Export
Imports System.Configuration

Public Class Einstellungslink14
    Dim strSQL16, DS_Counttext16 As String
    ''' <summary>
    ''' These data objects are passed together to Load_RadDatagridMySql on every reload, so they
    ''' hold the current binding of the grid between calls.
    ''' </summary>
    Dim dtCmd16 As New MySqlDataAdapter
    Dim dtSet16 As New DataSet
    Dim dataTable16 As New DataTable
    Dim cbldr16 As New MySqlCommandBuilder
    Dim oleConn1 As MySqlConnection
    Dim bSource16 As New BindingSource
    ''' <summary>
    ''' A 51 by 3 table of column settings: index 0 holds the header text, 1 the null value and 2 a
    ''' type name. Only rows 0 to 4 are filled by SetFormatting_RadGridView16.
    ''' </summary>
    Dim defaultdata(50, 2) As String
    Dim oDBClasses As New DBClasses
    Dim Clickcount As Integer
    ''' <summary>
    ''' Id of the row whose edit button was clicked last, taken from the command column's bound "id"
    ''' value.
    ''' </summary>
    Dim AktID As String

    Public Sub New()
        InitializeComponent()
        AddHandler RadGridView16.CellFormatting, AddressOf RadGridView16_CellFormatting
    End Sub

    Private Sub Einstellungslink14_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The AppSettings height values are strings and are converted implicitly. Opacity stays 0
        ' until User_Load has built the grid, so the user does not see the intermediate layout.
        Me.Location = New Point(0, 0)
        Me.Width = 1430
        Me.Height = ConfigurationManager.AppSettings("height2")
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        MainForm1.Einstellung(14) = True
        RadGridView16.Location = New Point(0, 27)
        RadGridView16.Width = 1429
        RadGridView16.Height = ConfigurationManager.AppSettings("height3")
        RadGridView16.AutoScroll = True
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        RadGridView16.AllowEditRow = False
        RadGridView16.MasterTemplate.CaseSensitive = False
        RadGridView16.ShowGroupedColumns = False
        RadGridView16.ShowGroupPanel = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.FormElement.TitleBar.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.BorderPrimitive.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        'Wichtig:
        Me.FormElement.TitleBar.MaxSize = New Size(0, 0)
        ' -1 marks the first load: no row is selected and the edit button column is added.
        Call User_Load(-1)
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
        RadGridView16.Visible = True
    End Sub

    ''' <summary>
    ''' Art chooses what happens after the rebind. -1 and -2 leave no current row, and only -1 adds
    ''' the command column. Any other value is used as a row index, so it must be below RowCount.
    ''' For example, after an insert, 0 selects the first row.
    ''' </summary>
    Private Sub User_Load(ByRef Art As Integer)
        RadGridView16.SuspendLayout()
        strSQL16 = "Select * from Vorlagen Order by Dokumentname"
        oDBClasses.Load_RadDatagridMySql(strSQL16, RadGridView16, dataTable16, dtSet16, oleConn1, dtCmd16, DS_Counttext16, cbldr16, bSource16)
        ' The title is the configured alias plus the row count. An alias X with 12 rows gives "X
        ' (12)".
        RadGridView16.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink14'", "Alias_Inhalt") & " (" & RadGridView16.RowCount.ToString & ")"
        RadGridView16.ClearSelection()
        RadGridView16.CurrentRow = Nothing
        RadGridView16.MasterTemplate.CaseSensitive = False
        ' Formatting runs after binding because it looks up columns by the names the query
        ' produced.
        SetFormatting_RadGridView16()
        RadGridView16.MasterTemplate.AutoExpandGroups = True
        RadGridView16.Refresh()
        RadGridView16.ResumeLayout()
        If Art = -1 Or Art = -2 Then
            RadGridView16.ClearSelection()
            RadGridView16.CurrentRow = Nothing
        Else
            RadGridView16.ClearSelection()
            RadGridView16.CurrentRow = RadGridView16.Rows(Art)
        End If
        ' The column is added only on the first load. Reloads with -2 or a row index skip this
        ' step, so that the edit column is not created again.
        If Art = -1 Then
            '
            ' Insert CommandColumn to gridview in specific position
            '
            Dim commandColumn1 As New GridViewCommandColumn()
            commandColumn1.Name = "CommandColumn1"
            commandColumn1.UseDefaultText = True
            commandColumn1.DefaultText = ""
            '
            ' get image for button 1 and set properties.
            ' 
            commandColumn1.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/images/edit.png")
            commandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            commandColumn1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
            ' Binding the column to "id" makes e.Value in RadGridView16_CommandCellClick the
            ' record id passed to the document update.
            commandColumn1.FieldName = "id"
            commandColumn1.HeaderText = "Ändern"
            commandColumn1.Width = 50
            '
            ' Insert this column as index 0 i.e. first column 
            ' 
            RadGridView16.MasterTemplate.Columns.Add(commandColumn1)
            ' Add appends the column at the end, so it is moved from the last index to position 0.
            RadGridView16.MasterTemplate.Columns.Move(RadGridView16.MasterTemplate.Columns.Count - 1, 0)
        End If
        RadGridView16.Refresh()
    End Sub

    Private Sub SetFormatting_RadGridView16()
        ' The whole table is reset on each reload before the five used rows are written again.
        For i As Integer = 0 To 50
            For j As Integer = 0 To 2
                defaultdata(i, j) = ""
            Next
        Next
        defaultdata(0, 0) = "Lfd-Nr"
        defaultdata(0, 1) = "0"
        defaultdata(0, 2) = "System.Int32"
        defaultdata(1, 0) = "Dokumentname"
        defaultdata(1, 1) = ""
        defaultdata(1, 2) = "System.String"
        defaultdata(2, 0) = "Version vom"
        defaultdata(2, 1) = ""
        defaultdata(2, 2) = "System.String"
        defaultdata(3, 0) = "Docbinary"
        defaultdata(3, 1) = ""
        defaultdata(3, 2) = "System.Byte"
        defaultdata(4, 0) = "Status"
        defaultdata(4, 1) = ""
        defaultdata(4, 2) = "System.String"
        With RadGridView16
            ' Each named column must be present in the loaded Vorlagen data, because these lookups
            ' are not checked.
            .Columns("id").NullValue = defaultdata(0, 1)
            .Columns("id").Width = 80
            .Columns("id").IsVisible = True
            .Columns("id").HeaderText = defaultdata(0, 0)
            .Columns("id").TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
            .Columns("id").HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            .Columns("Dokumentname").NullValue = defaultdata(1, 1)
            .Columns("Dokumentname").Width = 1100
            .Columns("Dokumentname").IsVisible = True
            .Columns("Dokumentname").HeaderText = defaultdata(1, 0)
            .Columns("Dokumentname").TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
            .Columns("Dokumentname").HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            ' The Beschreibung column takes its header from entry 2, so it is shown as "Version
            ' vom".
            .Columns("Beschreibung").NullValue = defaultdata(2, 1)
            .Columns("Beschreibung").Width = 140
            .Columns("Beschreibung").IsVisible = True
            .Columns("Beschreibung").HeaderText = defaultdata(2, 0)
            .Columns("Beschreibung").TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
            .Columns("Beschreibung").HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            .Columns("Docbinary").IsVisible = False
            .Columns("Docbinary").Width = 140
            .Columns("Status").NullValue = defaultdata(4, 1)
            .Columns("Status").Width = 80
            .Columns("Status").IsVisible = True
            .Columns("Status").HeaderText = defaultdata(4, 0)
            .Columns("Status").TextAlignment = System.Drawing.ContentAlignment.MiddleRight
            .Columns("Status").HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        End With
        ' Auto-generation is switched off only after the columns exist, so later rebinds keep this
        ' layout.
        RadGridView16.AutoGenerateColumns = False
        RadGridView16.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill
        RadGridView16.AutoSizeRows = True
    End Sub

    Private Sub RadGridView16_ViewCellFormatting1(ByVal sender As Object, ByVal e As CellFormattingEventArgs) Handles RadGridView16.ViewCellFormatting
        ' Only header and group cells are tinted here. Data cells get their padding in
        ' RadGridView16_CellFormatting.
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Me.Cursor = Cursors.WaitCursor
        ' The export folder comes from the Konfiguration row named Exportpfad and is created if
        ' missing.
        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' docpath is concatenated directly, so it needs a trailing separator to place the file
        ' inside that folder. In the alias, slashes and dots become underscores. In the time
        ' stamp, the space becomes "_" and dots, colons and slashes are dropped, which gives a
        ' file name without path characters.
        Dim strPFAD As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink14'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"
        Dim gvSpreadExport As GridViewSpreadStreamExport = New GridViewSpreadStreamExport(RadGridView16)
        gvSpreadExport.ExportVisualSettings = True
        ' ExportVisualSettings carries the grid's colours and alignments into the xlsx file.
        gvSpreadExport.RunExport(strPFAD, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " & strPFAD & " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim gridExportCSV As New Telerik.WinControls.UI.Export.ExportToCSV(RadGridView16)
        Me.Cursor = Cursors.WaitCursor
        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' The path is built without an extension because the exporter adds FileExtension. The
        ' message below appends ".csv" to show the real name.
        Dim strPFAD As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink14'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        ' Summary rows are left out and the text is written as UTF-8.
        gridExportCSV.SummariesExportOption = SummariesOption.DoNotExport
        gridExportCSV.FileExtension = "csv"
        gridExportCSV.Encoding = New System.Text.UTF8Encoding
        gridExportCSV.RunExport(strPFAD)
        MessageBox.Show("Der Export nach " & strPFAD & ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadGridView16_CommandCellClick(ByVal sender As Object, ByVal e As GridViewCellEventArgs) Handles RadGridView16.CommandCellClick
        If e.Value Is Nothing Then
            Exit Sub
        End If
        AktID = e.Value.ToString
        ' Only the "Ändern" column starts an upload. Clicks on other command cells store the id
        ' and do nothing else.
        If e.Column.HeaderText = "Ändern" Then
            AktID = e.Value.ToString
            Dim file As String = ""
            Dim strDateiname As String
            Dim strDateipfad As String
            Dim strdatinh As String
            Dim docx As New Telerik.Windows.Documents.Flow.FormatProviders.Docx.DocxFormatProvider()
            Dim doc As New Telerik.Windows.Documents.Flow.FormatProviders.Rtf.RtfFormatProvider
            Dim html As New Telerik.Windows.Documents.Flow.FormatProviders.Html.HtmlFormatProvider
            Dim txt As New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
            Dim pdf As New Telerik.Windows.Documents.Fixed.FormatProviders.Pdf.PdfFormatProvider
            Dim oFiles(1) As Object
            Dim strPfad As String
            Dim fileDialog As DialogResult
            Dim oSQLHand As New MySqlDataAdapter
            Dim dtSet As New DataSet
            Dim dataTable As New DataTable
            Dim cbldr As New MySqlCommandBuilder
            Dim bSource As New BindingSource
            Dim iFiles, ind As Integer
            Dim arrFiles(255) As String
            Dim strFilena As String
            Dim strumkopiertePfad As String
            Dim OpenFileDialog As New OpenFileDialog
            OpenFileDialog.FileName = ""
            OpenFileDialog.Filter = "Office Dateien|*.doc;*.docx"
            ' The dialog allows one .doc or .docx file, so the loop below runs at most once.
            ' Cancelling leaves FileNames empty and takes the early exit at the end.
            OpenFileDialog.InitialDirectory = MainForm1.scanpath
            OpenFileDialog.Multiselect = False
            OpenFileDialog.Title = "Dateien auswählen"
            iFiles = 0
            Me.Cursor = Cursors.WaitCursor
            fileDialog = OpenFileDialog.ShowDialog()
            Me.Cursor = Cursors.Default
            For ind = 0 To OpenFileDialog.FileNames.Length - 1
                arrFiles(ind) = OpenFileDialog.FileNames(ind).ToString
            Next
            iFiles = OpenFileDialog.FileNames.Length
            strumkopiertePfad = ""
            ind = 0
            If iFiles > 0 Then
                Dim iFile As Integer
                For iFile = 0 To iFiles - 1
                    strFilena = arrFiles(iFile)
                    Me.Cursor = Cursors.WaitCursor
                    strDateipfad = "_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
                    ' ".DOCX" must be tested first because ".DOC" also matches inside it. In the
                    ' other order, "Brief.DOCX" would be cut by 4 characters and become
                    ' "Brief..doc". This step only lower-cases the extension.
                    If InStr(UCase(strFilena), ".DOCX") > 0 Then
                        strFilena = Microsoft.VisualBasic.Left(strFilena, Len(strFilena) - 5) + ".docx"
                    Else
                        If InStr(UCase(strFilena), ".DOC") > 0 Then
                            strFilena = Microsoft.VisualBasic.Left(strFilena, Len(strFilena) - 4) + ".doc"
                        Else
                            ' Nicht bearbeitbare Datei; voraussichtlich nie erreicht
                        End If
                    End If
                    strPfad = strFilena
                    strFilena = ""
                    strDateiname = ""
                    If strPfad <> "" Then
                        ' Appending "\" before splitting makes the file name the second-to-last
                        ' element. For example, "C:\a\Brief.docx\" splits to "C:", "a",
                        ' "Brief.docx", "" and yields "Brief.docx".
                        strPfad = strPfad + "\"
                        Dim arrfilen As Object
                        arrfilen = strPfad.Split("\"c, "/"c)
                        strDateiname = arrfilen(arrfilen.length - 2)
                    End If
                    strDateipfad = strPfad
                    strdatinh = strDateiname
                    ' Removing "Brief.docx\" from the padded path leaves the folder "C:\a\", which
                    ' Path.Combine joins back to the full file path.
                    strDateipfad = Replace(strDateipfad, strDateiname + "\", "")
                    If strdatinh = "" Then
                        Me.Cursor = Cursors.Default
                        Me.Refresh()
                        Exit Sub
                    End If
                    Dim strPfad2 As String = IO.Path.Combine(strDateipfad, strdatinh)
                    Dim oarbkonvert As String = "\" & strPfad2
                    ' The prefixed "\" ensures that the last split element is the bare file name,
                    ' even when the path has no separator. That name is stored with the document
                    ' bytes.
                    Dim strSpl As Object = oarbkonvert.Split("\"c, "/"c)
                    Dim oFilebo2 As Byte() = oDBClasses.getFileBytes(strPfad2)
                    ' A non-empty return string is an error text. The upload stops there and the
                    ' grid is not reloaded.
                    Dim strerrmsgd As String = oDBClasses.UpdateDocExecSQLSQLMySql(AktID, Trim(strSpl(strSpl.length - 1)), oFilebo2)

                    If strerrmsgd <> "" Then
                        RadMessageBox.Show(Me, strerrmsgd, "Fehler")
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Next iFile
            Else
                Me.Cursor = Cursors.Default
                Me.Refresh()
                Exit Sub
            End If
            Me.Cursor = Cursors.Default
            ' -2 rebinds the grid without selecting a row and without adding the command column
            ' again.
            Call User_Load(-2)
        Else
        End If
    End Sub

    Private Sub RadGridView16_CellBeginEdit(ByVal sender As System.Object, ByVal e As GridViewCellCancelEventArgs) Handles RadGridView16.CellBeginEdit
        ' Cancelling edits on the new-row line keeps the user from typing into it. Clicking that
        ' row inserts a record directly instead.
        If TypeOf e.Row Is GridViewNewRowInfo Then
            e.Cancel = True
        End If
    End Sub

    Private Sub RadGridView16_CellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView16.CellClick
        ' The sender is taken as the clicked cell element, so its RowElement shows whether the
        ' new-row line was clicked.
        Dim cellElement As GridCellElement = CType(sender, GridCellElement)

        If TypeOf cellElement.RowElement Is GridNewRowElement Then
            ' The new record has an empty Dokumentname and sorts first after the reload, so row 0
            ' is made current.
            Dim aktrow As Integer = 0
            Dim strSQL2, strerrout As String
            ' Leerer Eintrag für den Status ist richtig
            strSQL2 = "INSERT Vorlagen (Dokumentname,Beschreibung,Docbinary,Status) VALUES('','',Null,'aktiv')"
            strerrout = oDBClasses.ExecSQLSQLMySql(strSQL2)
            ' If the insert fails, the message is shown and the grid keeps its current data.
            If strerrout <> "" Then
                RadMessageBox.Show(strerrout, "Information")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Call User_Load(aktrow)
        End If
    End Sub

    Private Sub RadGridView16_RowsChanging(sender As Object, e As GridViewCollectionChangingEventArgs) Handles RadGridView16.RowsChanging
        ' Only removals are handled. Every path below sets e.Cancel, so the grid never drops the
        ' row itself and reflects only the database after reload.
        If e.Action.ToString = "Remove" Then
            Dim responseout, sqlout As String
            Dim messageout As String
            Dim fileDialog As DialogResult
            Dim strstatus As String
            responseout = ""
            messageout = "Soll der Datensatz wirklich gelöscht werden?"
            fileDialog = JNInputBox.ShowDialog("Löschen bestätigen", messageout, "", responseout, True)
            strstatus = responseout
            ' Only "J" or "j" confirms. Any other answer, including an empty one, cancels the
            ' delete.
            If UCase(strstatus) = "J" Then
                ' The id comes from the first selected row. Val and CLng turn a non-numeric value
                ' into 0 instead of throwing.
                sqlout = "DELETE From Vorlagen WHERE ID=" & CLng(Val(RadGridView16.SelectedRows(0).Cells("id").Value.ToString)).ToString
                Dim strerrout As String = oDBClasses.ExecSQLSQLMySql(sqlout)
                If strerrout <> "" Then
                    RadMessageBox.Show(strerrout, "Information")
                    e.Cancel = True
                    Exit Sub
                End If
                e.Cancel = True
                ' The row is cancelled in the grid and the reload with -2 removes it from the
                ' view.
                Call User_Load(-2)
            Else
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub


    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView16_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
