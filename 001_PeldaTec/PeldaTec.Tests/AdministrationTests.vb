' The tables under „Verwaltung" as the main window's tree opens them: a new row, „Ändern" in
' Editform1 and save, delete with J/N, the export, the users, DBTools and the Tabellenmanager,
' against the PELDATEC database the program made itself.
Imports System.Globalization
Imports System.Reflection
Imports System.Windows.Forms
Imports Telerik.WinControls.UI

''' <summary>
''' Each test drives the shared default instance of MainForm1. The constructor records that form's
''' public fields, its Einstellung flags, its tree and its Load handler, and Dispose puts all of
''' them back. Database rows, settings and folders a test creates are undone in that test's own
''' Finally block.
''' </summary>
Public Class AdministrationTests
    Inherits ImportExportTestBase
    Implements IClassFixture(Of PeldaTecDatabaseFixture), IDisposable

    ''' <summary>
    ''' The fixture's database access; it is used only here to read the licence name from
    ''' Konfiguration.
    ''' </summary>
    Private ReadOnly _db As PeldaTec.DBClasses
    Private ReadOnly _main As Object
    Private ReadOnly _tree As RadTreeView
    ''' <summary>
    ''' The tree's top nodes as the form built them; they are detached in the constructor and
    ''' re-added in Dispose.
    ''' </summary>
    Private ReadOnly _nodes As New List(Of RadTreeNode)
    ''' <summary>
    ''' Every public instance field of the main form with its value at construction. Dispose writes
    ''' these back, which undoes Lizname, Bereich, User, scanpath and any open-window flags a test
    ''' leaves behind.
    ''' </summary>
    Private ReadOnly _state As New Dictionary(Of FieldInfo, Object)
    ''' <summary>
    ''' A copy of the Einstellung array's contents. It is needed because restoring the field from
    ''' _state puts back only the array reference, so flags set inside the array would otherwise
    ''' survive.
    ''' </summary>
    Private ReadOnly _settings As Boolean()
    ''' <summary>
    ''' Eight hex characters from a new GUID, appended to the values and folder names a test writes.
    ''' For example, "Neu " &amp; _tag tells this run's row apart from existing data and from other
    ''' runs.
    ''' </summary>
    Private ReadOnly _tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly _start As EventHandler
    ''' <summary>
    ''' Dispose hides the form again only if it was hidden before the test.
    ''' </summary>
    Private ReadOnly _wasVisible As Boolean

    Public Sub New(fixture As PeldaTecDatabaseFixture)
        _db = fixture.Db
        _main = DatabaseTestUi.DefaultForm("MainForm1")
        ' The snapshot is taken before the fields below are set, so Dispose restores the values
        ' from before the test, not the test's own.
        For Each field In _main.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public)
            _state(field) = field.GetValue(_main)
        Next
        _settings = CType(_main.Einstellung, Boolean()).ToArray()
        ' What MainForm1_Load takes from the login and the configuration.
        _main.Lizname = Trim(UCase(_db.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt")))
        _main.Bereich = "ALLGEMEIN"
        _main.User = "admin"
        ' The tables open inside the main window, shown here without its start (login, tree, Infoboard).
        _start = DirectCast([Delegate].CreateDelegate(GetType(EventHandler), _main, "MainForm1_Load"), EventHandler)
        RemoveHandler DirectCast(_main, Form).Load, _start
        _wasVisible = _main.Visible
        ' Show comes after the handler is removed, because a form raises Load on its first
        ' showing.
        _main.Show()
        ' The tree as MainForm1_Load builds it; each test puts the node it clicks below its top node.
        _tree = DirectCast(DatabaseTestUi.Part(_main, "RadTreeView1"), RadTreeView)
        ' The original nodes are kept before clearing so Dispose can restore them. The new bare
        ' top nodes are what NodeOf finds by name, for example "Verwaltung" and "Auswertungen".
        _nodes.AddRange(_tree.Nodes.Cast(Of RadTreeNode)())
        _tree.Nodes.Clear()
        For Each name In {"Kontakte", "Personal", "Textverarbeitung", "KI-Assistent", "Auswertungen", "Verwaltung", "Import/Export"}
            _tree.Nodes.Add(New RadTreeNode(name))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Each Einstellungslink window from 1 to 14 whose flag is still set has its flag cleared
        ' and its default form closed. The theory uses links 1 to 13 and the Vorlagen test uses
        ' link 14.
        For n = 1 To 14
            If _main.Einstellung(n) Then
                _main.Einstellung(n) = False
                DirectCast(DatabaseTestUi.DefaultForm("Einstellungslink" & n), Form).Close()
            End If
        Next
        If _main.Benutzer_open Then DirectCast(DatabaseTestUi.DefaultForm("Benutzer"), Form).Close()
        If _main.Tabellenmanager_open Then DirectCast(DatabaseTestUi.DefaultForm("Tabellenmanager"), Form).Close()
        If _main.Auswertung(1) Then DirectCast(DatabaseTestUi.DefaultForm("Auswertungslink1"), Form).Close()
        ' The tree is skipped if the main form and its controls were disposed during the test.
        If Not _tree.IsDisposed Then
            _tree.Nodes.Clear()
            For Each node In _nodes
                _tree.Nodes.Add(node)
            Next
        End If
        ' Fields are restored after the windows are closed, so whatever those Close calls set is
        ' overwritten by the snapshot.
        For Each field In _state
            field.Key.SetValue(_main, field.Value)
        Next
        ' Copies into the array object the restored field now holds, resetting its flags to their
        ' state before the test.
        Array.Copy(_settings, CType(_main.Einstellung, Boolean()), _settings.Length)
        If Not _wasVisible Then _main.Hide()
        ' Puts the Load handler back so the default form has it again for later tests.
        AddHandler DirectCast(_main, Form).Load, _start
    End Sub

    ' ---------------- the windows ----------------

    ''' <summary>Clicks the node (of a table, Benutzer, DBTools, Tabellenmanager) below „Verwaltung"; returns the window it opened.</summary>
    Private Function Open(name As String, Optional answer As Func(Of Form, Boolean) = Nothing, Optional parent As String = "Verwaltung") As Form
        ' NodeOf adds a fresh child named after the window, and selecting it lets the main form's
        ' tree handler open the window. Any dialog that answer does not handle is noted, so
        ' Assert.Empty fails if opening showed a message. The window is then fetched as the
        ' default form of the same name as the node.
        Dim node = NodeOf(parent, name)
        Dim shown = Dialogs(Sub() _tree.SelectedNode = node, answer)
        Assert.Empty(shown)
        Return DirectCast(DatabaseTestUi.DefaultForm(name), Form)
    End Function

    ''' <summary>The node below the top node, the only one there (a longer tree would have to scroll).</summary>
    Private Function NodeOf(parent As String, name As String) As RadTreeNode
        ' First throws if no top node has that name.
        Dim top = _tree.Nodes.Cast(Of RadTreeNode)().First(Function(x) x.Name = parent)
        ' Children of every top node are removed and collapsed, so after each call the tree holds
        ' exactly one child node.
        For Each other In _tree.Nodes.Cast(Of RadTreeNode)()
            other.Nodes.Clear()
            other.Expanded = False
        Next
        Dim node As New RadTreeNode(name)
        top.Nodes.Add(node)
        top.Expanded = True
        Return node
    End Function

    Private Shared Function Grid(window As Form) As RadGridView
        ' Takes the first RadGridView anywhere in the window's control tree; First throws if there
        ' is none.
        Return DatabaseTestUi.AllControls(window).OfType(Of RadGridView)().First()
    End Function

    Private Shared Sub Settle()
        ' Five rounds of message pumping with 10 ms pauses, about 50 ms in all. This lets pending
        ' layout and queued work run before a simulated click.
        For i = 1 To 5
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub

    ''' <summary>The grid's own lines (the control the user clicks into).</summary>
    Private Shared Function Lines(grid As RadGridView) As DataGridView
        ' Single throws unless the grid holds exactly one DataGridView child.
        Return grid.Controls.OfType(Of DataGridView)().Single()
    End Function

    ''' <summary>A click of the user on a cell: the new-row line when row is Nothing, else the row's cell in the column with that header.</summary>
    Private Shared Sub ClickCell(grid As RadGridView, row As GridViewRowInfo, header As String)
        Settle()
        Dim view = Lines(grid)
        ' Finds the column whose Tag's header equals the given text. With no header given, it
        ' takes the first column that is not a command column.
        Dim column = Enumerable.Range(0, view.Columns.Count).First(
            Function(i) DirectCast(view.Columns(i).Tag, GridViewColumn).HeaderText = header OrElse (header Is Nothing AndAlso Not TypeOf view.Columns(i).Tag Is GridViewCommandColumn))
        ' For the new-row line, the row is read from the grid's non-public _newRow field.
        If row Is Nothing Then row = DirectCast(grid.GetType().GetField("_newRow", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(grid), GridViewRowInfo)
        ' The grid's non-public DisplayIndexOf maps the row to the line it occupies in the inner
        ' view, which is the row index the click event needs.
        Dim line = CInt(grid.GetType().GetMethod("DisplayIndexOf", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {row}))
        ' Calling OnCellClick raises CellClick directly, as a user's click would, without
        ' hit-testing, so the cell need not be visible on screen.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(view, {New DataGridViewCellEventArgs(column, line)})
    End Sub

    ''' <summary>The user selects the row and presses Delete.</summary>
    Private Shared Sub PressDelete(grid As RadGridView, row As GridViewRowInfo)
        Settle()
        ' Clearing the selection first means the Delete key finds only this row selected and
        ' current, not a row a previous step left selected.
        grid.ClearSelection()
        grid.CurrentRow = row
        row.IsSelected = True
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Lines(grid), {New KeyEventArgs(Keys.Delete)})
    End Sub

    Private Shared Function RowOf(grid As RadGridView, id As String) As GridViewRowInfo
        ' Compares the id cell as an invariant-culture string, so an id of 42 matches "42".
        ' Returns Nothing when the grid shows no such row.
        Return grid.Rows.FirstOrDefault(Function(r) Convert.ToString(r.Cells("id").Value, CultureInfo.InvariantCulture) = id)
    End Function

    ''' <summary>
    ''' Runs the action; each modal dialog it opens is first offered to answer (which returns True when
    ''' it dealt with it), else its texts are noted and it is confirmed. Returns the noted texts.
    ''' </summary>
    Private Shared Function Dialogs(action As Action, Optional answer As Func(Of Form, Boolean) = Nothing) As List(Of String)
        ' Texts of dialogs that were confirmed without an answer; callers assert this list is
        ' empty when no message is expected.
        Dim texts As New List(Of String)
        ' A dialog being answered is not answered again; one it opens in turn is.
        Dim busy As New HashSet(Of Form)
        Dim failure As Exception = Nothing
        ' A WinForms timer ticks on the UI thread, and it still ticks while the action sits in a
        ' modal dialog's message loop. That is how dialogs opened inside the action get handled.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' ToList takes a snapshot, because closing dialogs changes Application.OpenForms
                ' during the loop.
                For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible AndAlso Not busy.Contains(f)).ToList()
                    busy.Add(dialog)
                    Try
                        Try
                            ' After one answer has failed, answer is not called again, and the
                            ' remaining dialogs are cancelled below. Continue For still runs the
                            ' Finally, so a dialog that stays open is offered again on the next
                            ' tick; PickFile relies on that.
                            If answer IsNot Nothing AndAlso failure Is Nothing AndAlso answer(dialog) Then Continue For
                        Catch ex As Exception
                            ' A failed answer still closes its dialog, so the test goes on to report it.
                            failure = ex
                        End Try
                        ' The title and all control texts are noted, so a failing assert shows
                        ' which message appeared.
                        texts.Add(dialog.Text & ": " & String.Join(" ", DatabaseTestUi.AllControls(dialog).Select(Function(c) c.Text)))
                        ' Normally the dialog is confirmed with But_OK, but after a failure it is
                        ' cancelled with But_Cancel. A dialog with neither button is closed by
                        ' setting its DialogResult, which ends a modal form.
                        Dim ok = DatabaseTestUi.AllControls(dialog).OfType(Of Button)().FirstOrDefault(Function(b) b.Name = If(failure Is Nothing, "But_OK", "But_Cancel"))
                        If ok IsNot Nothing Then ok.PerformClick() Else dialog.DialogResult = DialogResult.OK
                        If Not dialog.IsDisposed AndAlso dialog.Visible Then dialog.Close()
                    Finally
                        busy.Remove(dialog)
                    End Try
                Next
            End Sub
        timer.Start()
        ' The timer is stopped and disposed even if the action throws, so it cannot handle dialogs
        ' of later steps.
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        ' The failure is rethrown only after the action has returned and the timer is gone; the
        ' original exception is kept as the inner exception.
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        Return texts
    End Function

    ''' <summary>Answers the delete question („Löschen bestätigen") with J or N.</summary>
    Private Shared Function Confirm(yes As Boolean) As Func(Of Form, Boolean)
        Return Function(dialog)
                   ' Any dialog other than JNInputBox gets False, so Dialogs notes its text and
                   ' confirms it. J presses But_OK and N presses But_Cancel.
                   If TypeOf dialog IsNot PeldaTec.JNInputBox Then Return False
                   DirectCast(DatabaseTestUi.Part(dialog, If(yes, "But_OK", "But_Cancel")), Button).PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>The field Editform1 made for the column.</summary>
    Private Shared Function EditField(dialog As Form, column As String) As Control
        ' Searches only the dialog's direct children, not nested controls. Zero matches or more
        ' than one throws, and the message lists every child's name and type to show what the form
        ' built.
        Dim found = dialog.Controls.Cast(Of Control)().Where(Function(c) c.Name = column).ToList()
        If found.Count <> 1 Then Throw New InvalidOperationException("Editform1 has no field " & column & ": " & String.Join(",", dialog.Controls.Cast(Of Control)().Select(Function(c) c.Name & "=" & c.GetType().Name)))
        Return found(0)
    End Function

    ''' <summary>Types the values into Editform1's fields (by column name) and clicks „Speichern"; notes the labels it showed.</summary>
    Private Shared Function Edit(values As IDictionary(Of String, String), Optional labels As List(Of String) = Nothing) As Func(Of Form, Boolean)
        Return Function(dialog)
                   If TypeOf dialog IsNot PeldaTec.Editform1 Then Return False
                   ' The labels are read before any field is typed into, so they show what the
                   ' form displayed for the record.
                   If labels IsNot Nothing Then labels.AddRange(dialog.Controls.OfType(Of RadLabel)().Select(Function(l) l.Text))
                   For Each value In values
                       EditField(dialog, value.Key).Text = value.Value
                   Next
                   DirectCast(DatabaseTestUi.Part(dialog, "But_OK"), Button).PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>Types the file into the open dialog that asks for one and clicks „Open".</summary>
    Private Shared Function PickFile(file As String) As Func(Of Form, Boolean)
        ' Dialogs it has already answered are kept here across ticks. Dialogs releases a dialog
        ' after each answer, and this dialog stays open until its queued click runs.
        Dim picked As New HashSet(Of Form)
        Return Function(dialog)
                   ' A file dialog is recognised by its type name prefix and by having an accept
                   ' button. Any other dialog gets False and falls to the default handling.
                   If Not dialog.GetType().FullName.StartsWith("System.Windows.Forms.CommonDialog", StringComparison.Ordinal) OrElse dialog.AcceptButton Is Nothing Then Return False
                   ' Answered once; it closes when its click has run.
                   If Not picked.Add(dialog) Then Return True
                   ' The file-name box is the control whose exact type is ComboBox with an
                   ' editable drop-down style; subclasses of ComboBox are excluded.
                   Dim name = DatabaseTestUi.AllControls(dialog).OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                   ' Mono rewrites its list of recently used files without truncating it.
                   IO.File.Delete(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".recently-used"))
                   name.Text = file
                   ' Clicked after this answer returns, so a message the dialog shows in turn is answered too.
                   dialog.BeginInvoke(New Action(AddressOf DirectCast(dialog.AcceptButton, Button).PerformClick))
                   Return True
               End Function
    End Function

    ''' <summary>Clicks a menu entry of the window.</summary>
    Private Shared Sub Click(owner As Object, item As String)
        ' The menu item is looked up by property name among public and non-public instance
        ' properties, then clicked as a RadItem. A wrong name leaves GetProperty returning Nothing
        ' and the call fails.
        DirectCast(owner.GetType().GetProperty(item, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(owner), Telerik.WinControls.RadItem).PerformClick()
    End Sub

    Private Shared Function Count(table As String) As Long
        ' The table name is joined into the SQL text; only the test's own constant names are
        ' passed here.
        Return Convert.ToInt64(Execute("SELECT COUNT(*) FROM " & table))
    End Function

    ' ---------------- the master-data tables ----------------

    <Theory>
    <InlineData(1, "Einrichtung", "Name")>
    <InlineData(2, "Kampagnen", "Bezeichnung")>
    <InlineData(3, "Spendenart", "Spendenart")>
    <InlineData(4, "Spendenzweck", "Zweck")>
    <InlineData(5, "Veranstaltungen", "Veranstaltung")>
    <InlineData(6, "Zahlungsmethode", "Zahlungsmethode")>
    <InlineData(7, "Konfiguration", "Name")>
    <InlineData(8, "Artikel", "Artikelname")>
    <InlineData(9, "Kategorie", "Name")>
    <InlineData(10, "Benutzerfilter", "Filtername")>
    <InlineData(11, "Bundles", "BundleNr")>
    <InlineData(12, "Mitgliedsart", "Mitgliedsart")>
    <InlineData(13, "Produktgruppe", "Produktgruppe")>
    Public Sub A_table_gets_a_new_row_changed_in_Editform1_and_deleted_after_J(n As Integer, table As String, column As String)
        ' The number n selects the Einstellungslink window, and column is a field Editform1 shows
        ' for that table.
        Dim window = Open("Einstellungslink" & n)
        Dim g = Grid(window)
        Dim before = Count(table)
        ' The highest id before the test, or 0 for an empty table through COALESCE. The new row's
        ' id must exceed it.
        Dim last = Convert.ToInt64(Execute("SELECT COALESCE(MAX(id),0) FROM " & table))
        Dim id As String = ""
        Try
            ' Clicking the new-row line outside any command column adds the row at once, without a
            ' dialog.
            Assert.Empty(Dialogs(Sub() ClickCell(g, Nothing, Nothing)))
            Assert.Equal(before + 1, Count(table))
            id = Execute("SELECT MAX(id) FROM " & table).ToString()
            ' An id above the earlier maximum proves MAX(id) is the row just added, not an
            ' existing one.
            Assert.True(CLng(id) > last)
            Assert.NotNull(RowOf(g, id))

            Dim value = "Neu " & _tag
            ' Ändern opens Editform1 modally; Edit types the value and saves, and the value must
            ' then reach both the database and the grid's row.
            Assert.Empty(Dialogs(Sub() ClickCell(g, RowOf(g, id), "Ändern"), Edit(New Dictionary(Of String, String) From {{column, value}})))
            Assert.Equal(value, Execute("SELECT `" & column & "` FROM " & table & " WHERE id=@p0", id))
            Assert.Equal(value, Convert.ToString(RowOf(g, id).Cells(column).Value))

            ' „N" keeps the row, „J" deletes it.
            Assert.Empty(Dialogs(Sub() PressDelete(g, RowOf(g, id)), Confirm(False)))
            Assert.Equal(before + 1, Count(table))
            Assert.NotNull(RowOf(g, id))
            Assert.Empty(Dialogs(Sub() PressDelete(g, RowOf(g, id)), Confirm(True)))
            Assert.Equal(before, Count(table))
            Assert.Null(RowOf(g, id))
        Finally
            ' id is still empty if the test failed before the row was found, so nothing is deleted
            ' then. After a successful delete with J, this DELETE affects no row.
            If id <> "" Then Execute("DELETE FROM " & table & " WHERE id=@p0", id)
        End Try
    End Sub

    ''' <summary>The rule of the UPDATE Editform1 saves: empty fields become NULL, amounts get a decimal point, quotes stay text.</summary>
    <Fact>
    Public Sub Editform1_saves_empty_fields_as_null_amounts_with_a_decimal_point_and_quotes_as_text()
        ' The row is inserted with every column filled, so the test can tell which columns the
        ' save changes and which it leaves alone.
        Dim id = Execute("INSERT Kampagnen (Bezeichnung,Beschreibung,Projektleiter,Beginn,Spendenziel,Status) VALUES ('Alt','Text','Leitung',@p0,1,'aktiv'); SELECT LAST_INSERT_ID()", New Date(2026, 1, 2)).ToString()
        Try
            Dim window = Open("Einstellungslink2")
            Dim g = Grid(window)
            Dim labels As New List(Of String)
            ' Three rules are tested with these values. An apostrophe and a backslash must be
            ' stored verbatim, an empty description must become NULL, and "1234,5" with a decimal
            ' comma must be stored as 1234.5.
            Dim values As New Dictionary(Of String, String) From {{"Bezeichnung", "O'Brien \ Sommer " & _tag}, {"Beschreibung", ""}, {"Spendenziel", "1234,5"}}
            Assert.Empty(Dialogs(Sub() ClickCell(g, RowOf(g, id), "Ändern"), Edit(values, labels)))
            Dim stored = Rows("SELECT Bezeichnung, Beschreibung, Projektleiter, Spendenziel, Beginn, Status FROM Kampagnen WHERE id=@p0", id).Rows(0)
            Assert.Equal("O'Brien \ Sommer " & _tag, stored("Bezeichnung"))
            Assert.True(IsDBNull(stored("Beschreibung")))
            ' Fields that were not typed into keep their stored values.
            Assert.Equal("Leitung", stored("Projektleiter"))
            Assert.Equal(1234.5, Convert.ToDouble(stored("Spendenziel")))
            Assert.Equal(New Date(2026, 1, 2), CDate(stored("Beginn")))
            Assert.Equal("aktiv", stored("Status"))
            ' The id field is hidden; its label names the record.
            Assert.Contains("Lfd.-Nr. " & id, labels)
        Finally
            Execute("DELETE FROM Kampagnen WHERE id=@p0", id)
        End Try
    End Sub

    ' ---------------- Vorlagen ----------------

    <Fact>
    Public Sub Vorlagen_gets_a_new_row_whose_Aendern_uploads_a_docx_and_is_deleted_after_J()
        Dim file = TestFile("Spendenbrief.docx")
        ' The file dialog starts in the scan folder.
        _main.scanpath = Path.GetDirectoryName(file) & "/"
        Dim window = Open("Einstellungslink14")
        Dim g = Grid(window)
        Dim before = Count("Vorlagen")
        Dim id As String = ""
        Try
            Assert.Empty(Dialogs(Sub() ClickCell(g, Nothing, Nothing)))
            id = Execute("SELECT MAX(id) FROM Vorlagen").ToString()
            Assert.Equal(before + 1, Count("Vorlagen"))

            ' For Vorlagen, Ändern opens a file dialog instead of Editform1; PickFile answers it.
            ' The stored bytes must equal the file's bytes exactly.
            Assert.Empty(Dialogs(Sub() ClickCell(g, RowOf(g, id), "Ändern"), PickFile(file)))
            Dim stored = Rows("SELECT Dokumentname, Docbinary FROM Vorlagen WHERE id=@p0", id).Rows(0)
            Assert.Equal("Spendenbrief.docx", stored("Dokumentname"))
            Assert.Equal(IO.File.ReadAllBytes(file), DirectCast(stored("Docbinary"), Byte()))
            Assert.Equal("Spendenbrief.docx", Convert.ToString(RowOf(g, id).Cells("Dokumentname").Value))

            Assert.Empty(Dialogs(Sub() PressDelete(g, RowOf(g, id)), Confirm(True)))
            Assert.Equal(before, Count("Vorlagen"))
            Assert.Null(RowOf(g, id))
        Finally
            If id <> "" Then Execute("DELETE FROM Vorlagen WHERE id=@p0", id)
        End Try
    End Sub

    ' ---------------- export ----------------

    <Fact>
    Public Sub Export_writes_the_table_as_xlsx_and_csv_into_the_export_folder()
        ' A new folder per run, so each Single call below finds only this test's file. Its path
        ' ends in "/".
        Dim folder = Path.Combine(Path.GetTempPath(), "verwaltung-" & _tag) & "/"
        ' The previous export path is kept and written back in Finally.
        Dim exportpfad = Setting("docpath", "Exportpfad")
        Dim id = Execute("INSERT Kategorie (Name,Beschreibung,Status) VALUES (@p0,'Export','aktiv'); SELECT LAST_INSERT_ID()", "Exportkategorie " & _tag).ToString()
        Try
            SetSetting("docpath", "Exportpfad", folder)
            Dim window = Open("Einstellungslink9")
            ' The results of the two menu clicks are not asserted, but their dialogs are still
            ' answered; the test expects one xlsx file and one csv file afterwards.
            Dialogs(Sub() Click(window, "RadMenuItem2"))
            Dialogs(Sub() Click(window, "RadMenuItem3"))
            ' The expected file-name prefix is the window's alias with "/" and "." turned into
            ' "_". For example, "a/b.c" becomes "a_b_c".
            Dim alias_ = Replace(Replace(Setting("Alias_Inhalt", "Einstellungslink9"), "/", "_"), ".", "_")
            Dim xlsx = Directory.GetFiles(folder, "*.xlsx").Single()
            Dim csv = Directory.GetFiles(folder, "*.csv").Single()
            Assert.StartsWith(alias_ & "_", Path.GetFileName(xlsx))
            Assert.StartsWith(alias_ & "_", Path.GetFileName(csv))
            Assert.Contains(IO.File.ReadAllLines(csv), Function(l) l.Contains("Exportkategorie " & _tag))
            Using book As New ClosedXML.Excel.XLWorkbook(xlsx)
                Assert.Contains(book.Worksheets.First().CellsUsed(), Function(c) c.GetString() = "Exportkategorie " & _tag)
            End Using

        Finally
            SetSetting("docpath", "Exportpfad", exportpfad)
            Execute("DELETE FROM Kategorie WHERE id=@p0", id)
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub

    ' ---------------- users ----------------

    <Fact>
    Public Sub Benutzer_adds_a_user_changes_name_password_and_rights_exports_and_deletes_it()
        Dim folder = Path.Combine(Path.GetTempPath(), "benutzer-" & _tag) & "/"
        Dim exportpfad = Setting("docpath", "Exportpfad")
        Dim window = Open("Benutzer")
        Dim g = Grid(window)
        Dim before = Count("Benutzerverwaltung")
        Dim id As String = ""
        Try
            Assert.Empty(Dialogs(Sub() ClickCell(g, Nothing, Nothing)))
            Assert.Equal(before + 1, Count("Benutzerverwaltung"))
            id = Execute("SELECT MAX(id) FROM Benutzerverwaltung").ToString()
            ' A user added through the new-row line gets LKZ "N".
            Assert.Equal("N", Execute("SELECT LKZ FROM Benutzerverwaltung WHERE id=@p0", id))

            Dim name = "NUTZER" & _tag.ToUpperInvariant()
            Assert.Empty(Dialogs(Sub() ClickCell(g, RowOf(g, id), "Ändern"),
                                 Function(dialog)
                                     If TypeOf dialog IsNot PeldaTec.Editform1 Then Return False
                                     EditField(dialog, "Benutzername").Text = name
                                     EditField(dialog, "Passwort").Text = "Geheim'1"
                                     ' The right is a RadCheckBox in Editform1; checking it is the
                                     ' only rights change, so Administrator must stay 0.
                                     DirectCast(EditField(dialog, "Mitarbeiter"), Telerik.WinControls.UI.RadCheckBox).Checked = True
                                     DirectCast(DatabaseTestUi.Part(dialog, "But_OK"), Button).PerformClick()
                                     Return True
                                 End Function))
            Dim stored = Rows("SELECT Benutzername, Passwort, Mitarbeiter, Administrator FROM Benutzerverwaltung WHERE id=@p0", id).Rows(0)
            Assert.Equal(name, stored("Benutzername"))
            Assert.Equal("Geheim'1", stored("Passwort"))
            ' The rights are check boxes: the user became a staff member, not an administrator.
            Assert.Equal(1, Convert.ToInt32(stored("Mitarbeiter")))
            Assert.Equal(0, Convert.ToInt32(stored("Administrator")))
            Assert.Equal(name, Convert.ToString(RowOf(g, id).Cells("Benutzername").Value))

            ' „Text CSV" writes the users' list into the export folder.
            SetSetting("docpath", "Exportpfad", folder)
            Dialogs(Sub() Click(window, "RadMenuItem3"))
            ' Single requires exactly one users' CSV in the fresh folder, and the new user's name
            ' must appear in it.
            Assert.Contains(IO.File.ReadAllLines(Directory.GetFiles(folder, "Benutzer_*.csv").Single()), Function(l) l.Contains(name))

            Assert.Empty(Dialogs(Sub() PressDelete(g, RowOf(g, id)), Confirm(True)))
            Assert.Equal(before, Count("Benutzerverwaltung"))
            Assert.Null(RowOf(g, id))
        Finally
            SetSetting("docpath", "Exportpfad", exportpfad)
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
            If id <> "" Then Execute("DELETE FROM Benutzerverwaltung WHERE id=@p0", id)
        End Try
    End Sub

    ' ---------------- DBTools ----------------

    <Fact>
    Public Sub DBTools_proper_cases_names_written_in_capitals_and_shows_the_results()
        ' The first contact is written entirely in capitals; the second has small letters in its
        ' name. One donation has an all-capitals account holder and a mixed-case remark.
        Dim caps = Execute("INSERT Kontaktliste (Anr_Titel,Vorname,Name,Status) VALUES ('HERR DR.','HANS PETER','MEIER UND SCHULZ','aktiv'); SELECT LAST_INSERT_ID()").ToString()
        Dim mixed = Execute("INSERT Kontaktliste (Anr_Titel,Vorname,Name,Status) VALUES ('FRAU','ERIKA','McDonald " & _tag & "','aktiv'); SELECT LAST_INSERT_ID()").ToString()
        Dim donation = Execute("INSERT Spenden (KontaktID,Betrag,Kontoinhaber,Bemerkungen,Tag_der_Zuwendung) VALUES (@p0,10,'ANNA VON BERG','Spende Fuer Die Schule',@p1); SELECT LAST_INSERT_ID()", caps, New Date(2026, 1, 5)).ToString()
        Try
            Dim results As New List(Of String)
            ' DBTools is shown modally, so its work is done inside the answer. The answer presses
            ' RadButton2 and reads the status text, then presses RadButton1 inside a nested
            ' Dialogs.
            Open("DBTools", Function(dialog)
                                If TypeOf dialog IsNot PeldaTec.DBTools Then Return False
                                DirectCast(DatabaseTestUi.Part(dialog, "RadButton2"), Button).PerformClick()
                                results.Add(DatabaseTestUi.Part(dialog, "VTextBox1").Text)
                                ' The nested answer returns True for the DBTools window itself, so
                                ' the nested timer leaves that window open. Messages it shows in
                                ' turn are noted and confirmed; one of them is expected to carry
                                ' "Fehlermeldungen: ".
                                results.AddRange(Dialogs(Sub() DirectCast(DatabaseTestUi.Part(dialog, "RadButton1"), Button).PerformClick(), Function(d) d Is dialog))
                                dialog.Close()
                                Return True
                            End Function)
            Assert.Equal("Bearbeitung erledigt!", Trim(results(0)))
            Assert.Contains(results, Function(t) t.Contains("Fehlermeldungen: "))
            Dim row = Rows("SELECT Anr_Titel, Vorname, Name FROM Kontaktliste WHERE id=@p0", caps).Rows(0)
            Assert.Equal("Herr Dr.", row("Anr_Titel"))
            Assert.Equal("Hans Peter", row("Vorname"))
            ' The connective "und" comes out in lower case.
            Assert.Equal("Meier und Schulz", row("Name"))
            ' A name with any small letter keeps the whole row as it is.
            row = Rows("SELECT Anr_Titel, Vorname, Name FROM Kontaktliste WHERE id=@p0", mixed).Rows(0)
            Assert.Equal("FRAU", row("Anr_Titel"))
            Assert.Equal("ERIKA", row("Vorname"))
            ' Only the all-caps field of a donation is rewritten.
            row = Rows("SELECT Kontoinhaber, Bemerkungen FROM Spenden WHERE id=@p0", donation).Rows(0)
            Assert.Equal("Anna von Berg", row("Kontoinhaber"))
            Assert.Equal("Spende Fuer Die Schule", row("Bemerkungen"))
        Finally
            Execute("DELETE FROM Spenden WHERE id=@p0", donation)
            Execute("DELETE FROM Kontaktliste WHERE id IN (@p0,@p1)", caps, mixed)
        End Try
    End Sub

    ' ---------------- Tabellenmanager ----------------

    <Fact>
    Public Sub Tabellenmanager_saves_the_chosen_columns_in_order_and_the_list_shows_them()
        Const table = "Firmenspenderabfrage"
        Dim user = "admin"
        ' The saved choice is keyed by table name and the user's name in capitals, giving
        ' "Firmenspenderabfrage|ADMIN".
        Dim key = table & "|" & user.ToUpperInvariant()
        ' Existing choices for this key are kept here, deleted so the test starts from none, and
        ' re-inserted with their ids in Finally.
        Dim saved = Rows("SELECT id, Spalten FROM Tabellenmanager WHERE Tabelle=@p0", key)
        Try
            Execute("DELETE FROM Tabellenmanager WHERE Tabelle=@p0", key)
            Dim window = Open("Tabellenmanager")
            Dim tables = DirectCast(DatabaseTestUi.Part(window, "RadDropDownList1"), RadDropDownList)
            Dim users = DirectCast(DatabaseTestUi.Part(window, "RadDropDownList2"), RadDropDownList)
            Dim available = DirectCast(DatabaseTestUi.Part(window, "RadListControl1"), RadListControl)
            Dim chosen = DirectCast(DatabaseTestUi.Part(window, "RadListControl2"), RadListControl)
            Choose(users, user)
            Choose(tables, table)
            Dim columns = available.Items.Select(Function(i) i.Text).ToList()
            Assert.Contains("Betrag", columns)
            Assert.Empty(chosen.Items)

            ' „Alle ->", then back „<--" all but three, order them with „heraufschieben".
            DirectCast(DatabaseTestUi.Part(window, "RadButton4"), Button).PerformClick()
            Assert.Equal(columns, chosen.Items.Select(Function(i) i.Text))
            DirectCast(DatabaseTestUi.Part(window, "RadButton5"), Button).PerformClick()
            Assert.Empty(chosen.Items)
            ' After the three adds, the chosen list is in the order Firma, Betrag,
            ' Tag_der_Zuwendung.
            For Each name In {"Firma", "Betrag", "Tag_der_Zuwendung"}
                available.SelectedIndex = available.Items.IndexOf(available.Items.First(Function(i) i.Text = name))
                DirectCast(DatabaseTestUi.Part(window, "RadButton1"), Button).PerformClick()
            Next
            ' The two moves must turn that order into Tag_der_Zuwendung, Firma, Betrag.
            chosen.SelectedIndex = 2
            DirectCast(DatabaseTestUi.Part(window, "RadButton7"), Button).PerformClick()
            chosen.SelectedIndex = 0
            DirectCast(DatabaseTestUi.Part(window, "RadButton6"), Button).PerformClick()
            Assert.Equal({"Tag_der_Zuwendung", "Firma", "Betrag"}, chosen.Items.Select(Function(i) i.Text))
            Assert.DoesNotContain("Firma", available.Items.Select(Function(i) i.Text))

            Dialogs(Sub() DirectCast(DatabaseTestUi.Part(window, "RadButton3"), Button).PerformClick())
            ' The chosen columns are saved as one comma-joined string in their shown order, with
            ' LKZ 'N'.
            Assert.Equal("Tag_der_Zuwendung,Firma,Betrag", Execute("SELECT Spalten FROM Tabellenmanager WHERE Tabelle=@p0 AND LKZ='N'", key))

            ' Picking the table again shows the saved choice in its order, the rest as available.
            tables.SelectedIndex = -1
            Choose(tables, table)
            Assert.Equal({"Tag_der_Zuwendung", "Firma", "Betrag"}, chosen.Items.Select(Function(i) i.Text))
            ' The available list holds every column except the three chosen.
            Assert.Equal(columns.Count - 3, available.Items.Count)

            ' The list „Firmenspenden" of this user shows only these columns.
            Dim list = OpenList(1)
            ' Only visible data columns that are not command columns count. They are sorted by
            ' name because this check compares the set, not the order.
            Dim visible = Grid(list).Columns.Cast(Of GridViewColumn)().Where(Function(c) c.IsVisible AndAlso TypeOf c Is GridViewDataColumn AndAlso Not TypeOf c Is GridViewCommandColumn).Select(Function(c) c.Name).OrderBy(Function(c) c).ToList()
            Assert.Equal({"Betrag", "Firma", "Tag_der_Zuwendung"}, visible)
        Finally
            Execute("DELETE FROM Tabellenmanager WHERE Tabelle=@p0", key)
            For Each row As DataRow In saved.Rows
                Execute("INSERT Tabellenmanager (id, Tabelle, Spalten, Alias, LKZ) VALUES (@p0,@p1,@p2,'','N')", row("id"), key, row("Spalten"))
            Next
        End Try
    End Sub

    ''' <summary>Opens an „Auswertungen" list as the tree does.</summary>
    Private Function OpenList(n As Integer) As Form
        Return Open("Auswertungslink" & n, parent:="Auswertungen")
    End Function

    <Fact>
    Public Sub Benutzer_exports_the_users_without_their_passwords()
        Dim folder = Path.Combine(Path.GetTempPath(), "benutzer-pw-" & _tag) & "/"
        Dim exportpfad = Setting("docpath", "Exportpfad")
        ' The admin's password is read before the export, so the test can look for it in the file.
        Dim password = Convert.ToString(Execute("SELECT Passwort FROM Benutzerverwaltung WHERE Benutzername='admin'"))
        Dim window = Open("Benutzer")
        Try
            SetSetting("docpath", "Exportpfad", folder)
            Dialogs(Sub() Click(window, "RadMenuItem3"))
            Dim lines = IO.File.ReadAllLines(Directory.GetFiles(folder, "Benutzer_*.csv").Single())
            Assert.Contains(lines, Function(l) l.Contains("admin"))
            Assert.DoesNotContain(lines, Function(l) l.Contains(password))
        Finally
            SetSetting("docpath", "Exportpfad", exportpfad)
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub
End Class
