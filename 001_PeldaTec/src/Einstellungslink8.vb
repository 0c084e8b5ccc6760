' Shows the artikel table in a read-only Telerik grid and lets the user edit, add, delete and
' export its records. User_Load is the shared refresh path: the form's Load calls it with -1 to
' fill the grid and add the edit button column, and the edit, insert and delete handlers call it
' again after they change the database. Edits go through Editform1, new records are inserted
' straight into the database by SQL, and deletions are confirmed in JNInputBox before a DELETE
' statement runs. Both exports write into the directory configured under 'Exportpfad'.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class Einstellungslink8
    Private oDBClasses As New DBClasses
    Dim Clickcount As Integer
    ''' <summary>
    ''' Holds the id value of the command cell last clicked, which is passed to Editform1.
    ''' </summary>
    Dim AktID As String
    Public Sub New()
        InitializeComponent()
        ' This handler has no Handles clause, so it is attached here once the designer controls
        ' exist.
        AddHandler RadGridView10.CellFormatting, AddressOf RadGridView10_CellFormatting
    End Sub
    Private Sub Einstellungslink8_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Location = New Point(0, 0)       'Links oben
        Me.Width = 1430
        Me.Height = System.Configuration.ConfigurationManager.AppSettings("height2")

        ' The form stays invisible while layout and data loading run; opacity is set back to 1
        ' after User_Load returns.
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor      'Mauszeiger-> Warten
        Me.MdiParent = MainForm1            'Hierarchie
        MainForm1.Einstellung(8) = True     'Zeigt im Hauptmenü an, daß aufgerufen
        'RadGridview10 Informationen und Einstellungen
        RadGridView10.Location = New Point(0, 27)
        RadGridView10.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        RadGridView10.Width = 1429
        RadGridView10.Height = System.Configuration.ConfigurationManager.AppSettings("height3")
        RadGridView10.AutoScroll = True
        'Formfeatures entfernen
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None                                     'Fromatumrahmung unsichtbar
        RadGridView10.AllowEditRow = False                                                          'Eintragen nicht erlaubt
        RadGridView10.MasterTemplate.CaseSensitive = False                                          'Groß- Kleinschreibung egal
        'Titelbar ausblenden
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.FormElement.TitleBar.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.FormElement.TitleBar.BorderPrimitive.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.FormElement.TitleBar.MaxSize = New System.Drawing.Size(0, 0)
        ' The value -1 marks the first load, the only case that adds the edit column.
        User_Load(-1)                                                                 'Daten einlesen
        Me.Cursor = Cursors.Default
        Me.Focus()
        Me.Opacity = 1
        'Sorting ü.Property setzen
        Dim sortDescriptor As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        sortDescriptor.PropertyName = "ArtNr"
        sortDescriptor.Direction = System.ComponentModel.ListSortDirection.Ascending
        RadGridView10.MasterTemplate.SortDescriptors.Add(sortDescriptor)
        RadGridView10.Visible = True
    End Sub
    ''' <summary>
    ''' Refills the dataset and sets the title. Art selects the mode: -1 is the first load, -2 is a
    ''' reload with no current row, and any other value is the index of the row to make current.
    ''' </summary>
    Private Sub User_Load(ByRef Art As Integer)
        Me.ArtikelTableAdapter1.Fill(Me.PeldatecDataSet11.artikel)
        ' The row count is read after Fill, so a title alias of "Artikel" with 120 rows gives
        ' "Artikel (120)".
        RadGridView10.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink8'", "Alias_Inhalt") + " (" + RadGridView10.RowCount.ToString + ")"
        If Art = -1 Or Art = -2 Then
            RadGridView10.ClearSelection()
            RadGridView10.CurrentRow = Nothing
        Else
            RadGridView10.ClearSelection()
            ' Art must be a valid index into Rows. After one insert, the old count N is the last
            ' index of the N+1 rows.
            RadGridView10.CurrentRow = RadGridView10.Rows(Art)
        End If
        Dim columnChange As GridViewCommandColumn

        ' Reloads with -2 or a row index keep the existing column, so the edit column is added
        ' only once.
        If Art = -1 Then
            columnChange = New GridViewCommandColumn()
            columnChange.Name = "CommandColumn1"
            columnChange.UseDefaultText = True
            columnChange.DefaultText = ""
            columnChange.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
            columnChange.TextAlignment = ContentAlignment.MiddleCenter          'Zentriert
            columnChange.ImageAlignment = ContentAlignment.MiddleCenter         'Zentriert
            ' Binding the button to "id" makes the record id arrive as e.Value in
            ' CommandCellClick.
            columnChange.FieldName = "id"                                       'Feldname für Value
            columnChange.HeaderText = "Ändern"                                  'Spaltenüberschrift
            columnChange.Width = 50                                             'Breite der Spalte
            RadGridView10.MasterTemplate.Columns.Add(columnChange)

            ' The column was appended last, so moving index Count-1 to 0 puts the edit button
            ' leftmost.
            RadGridView10.MasterTemplate.Columns.Move(RadGridView10.MasterTemplate.Columns.Count - 1, 0)
        End If

        RadGridView10.Refresh()
    End Sub

    Private Sub RadGridView10_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView10.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If

    End Sub
    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        Me.Cursor = Cursors.WaitCursor
        Dim docpath As String

        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' The file name is the export path, then the alias with "/" and "." turned into "_", then
        ' "_", then the current time text with spaces turned into "_" and dots, colons and slashes
        ' removed. For example, "Art.Liste" becomes "Art_Liste" and "14:07:09" becomes "140709".
        ' The path is joined without a separator, so the configured docpath must end with one.
        docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink8'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") + ".xlsx"

        Dim SpreadStreamExport As Telerik.WinControls.Export.GridViewSpreadStreamExport = New Telerik.WinControls.Export.GridViewSpreadStreamExport(Me.RadGridView10)
        ' Carries grid styling, such as the gray header cells, into the xlsx file.
        SpreadStreamExport.ExportVisualSettings = True
        SpreadStreamExport.RunExport(docpath, New Telerik.WinControls.Export.SpreadStreamExportRenderer())
        Dim Nachricht = "Der Export nach " + docpath + " ist beendet!"
        MessageBox.Show(Nachricht)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim docpath As String

        Dim Export As New Telerik.WinControls.UI.Export.ExportToCSV(Me.RadGridView10)
        Me.Cursor = Cursors.WaitCursor
        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        ' No extension is added here; the exporter appends FileExtension, which is why the message
        ' adds ".csv".
        docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink8'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        Export.SummariesExportOption = Telerik.WinControls.UI.Export.SummariesOption.DoNotExport
        Export.FileExtension = "csv"
        Export.Encoding = New System.Text.UTF8Encoding
        Export.RunExport(docpath)
        Dim Nachricht = "Der Export nach " + docpath + ".csv ist beendet!"
        MessageBox.Show(Nachricht)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadGridView10_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView10.CommandCellClick
        ' Clicks on a command cell without a value do nothing.
        If e.Value Is Nothing Then
            Exit Sub
        End If
        AktID = e.Value.ToString
        If e.Column.HeaderText = "Ändern" Then
            AktID = e.Value.ToString
            Dim Zugriffsrecht As String = ""
            ' Each row pairs a column Name (index 0) with its HeaderText (index 1) for Editform1.
            ' Bounds 0 to 30 allow 31 columns.
            Dim mystatus(30, 1) As String
            Dim counter As Integer = 0
            For Each columnx As GridViewDataColumn In RadGridView10.MasterTemplate.Columns
                mystatus(counter, 0) = (columnx.Name.ToString)
                mystatus(counter, 1) = (columnx.HeaderText.ToString)
                counter = counter + 1
            Next
            ' The dialog result is not used. The grid is always reloaded with -2, so changes
            ' appear and no row stays current.
            Dim Result As System.Windows.Forms.DialogResult = Editform1.ShowDialog(AktID, mystatus, "Artikel", Zugriffsrecht, True)

            User_Load(-2)
        Else
        End If
    End Sub

    Private Sub RadGridView10_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles RadGridView10.CellBeginEdit
        ' Typing into the new-row line is blocked; a click on it inserts a record directly instead
        ' (see CellClick).
        If TypeOf e.Row Is GridViewNewRowInfo Then
            e.Cancel = True            ' cancel edit for new row
        End If
    End Sub

    Private Sub RadGridView10_CellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView10.CellClick

        Dim cell As Telerik.WinControls.UI.GridCellElement = DirectCast(sender, Telerik.WinControls.UI.GridCellElement)
        ' the row to which the cell belongs:
        Dim row As GridViewRowElement = cell.RowElement
        ' the new row of the GridView:
        Dim newRow As GridNewRowElement = TryCast(row, GridNewRowElement)
        ' Only clicks on the grid's new-row line create a record.
        If Not newRow Is Nothing Then
            ' The count before the insert becomes the index of the added row when User_Load is
            ' called.
            Dim NewRowID As Integer = RadGridView10.RowCount.ToString
            Dim mysql As String
            Dim mysqlResult As String
            Dim steuersatz As String
            ' The comma is replaced with a dot so the VAT rate is a valid SQL decimal literal,
            ' e.g. "19,00" becomes "19.00".
            steuersatz = Replace(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'MWST19'", "Alias_Inhalt")), ",", ".")
            ' Inserts a placeholder record with NULL texts and zero prices. Letzte_Aenderung is
            ' built from the first ten characters of Now, converted by Datum_english.
            mysql = "INSERT Artikel (ArtNr,Lager,Artikelname,Artikelname_2,Einheit,`VK-Preis`,`VK-Preis_MGL`,`EK-Preis`,Letzte_Aenderung,Produktgruppe,MWST) VALUES(Null,Null,Null,Null,Null,0.0,0.0,0.0,'" + oDBClasses.Datum_english(Strings.Left(Now, 10)) + "',Null," + steuersatz + ")"
            ' A non-empty result is an error message; it is shown and the grid is not reloaded.
            mysqlResult = oDBClasses.ExecSQLSQLMySql(mysql) : If Not mysqlResult = "" Then : RadMessageBox.Show(mysqlResult, "Information") : Me.Cursor = Cursors.Default : Exit Sub : End If
            User_Load(NewRowID)
        End If
    End Sub

    Private Sub RadGridView10_RowsChanging(sender As Object, e As GridViewCollectionChangingEventArgs) Handles RadGridView10.RowsChanging

        'Function von Telerik wird deaktiviert und ein neues Form aufgerufen
        If e.Action.ToString = "Remove" Then
            'Bestätigungsform aufrufen
            Dim Zugriffsrecht As String = ""
            Dim Result As System.Windows.Forms.DialogResult
            Result = JNInputBox.ShowDialog("Löschen bestätigen", "Soll der Datensatz wirklich gelöscht werden?", "", Zugriffsrecht, True)
            ' The dialog's answer is read back from Zugriffsrecht, and only "J" (any case)
            ' confirms.
            If UCase(Zugriffsrecht) = "J" Then
                Dim mysql As String
                Dim mysqlResult As String
                ' Deletes by the id of the first selected row, not by the items carried in e.
                mysql = "DELETE From Artikel WHERE ID=" + RadGridView10.SelectedRows(0).Cells("id").Value.ToString
                mysqlResult = oDBClasses.ExecSQLSQLMySql(mysql)
                If Not mysqlResult = "" Then
                    RadMessageBox.Show(mysqlResult, "Information")
                    e.Cancel = True : Exit Sub
                Else
                    ' The removal is cancelled even on success, because the reload with -2
                    ' rebuilds the rows from the database.
                    e.Cancel = True
                    User_Load(-2)
                End If
            Else
                e.Cancel = True
            End If

        End If


    End Sub

    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView10_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
