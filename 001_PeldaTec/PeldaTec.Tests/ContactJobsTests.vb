' The jobs of the contact window as a user works them: the main window's tree nodes „Kontakte",
' „Kontakt hinzufügen" and „Kontakt löschen", a contact chosen in the picker, the menu items and
' buttons clicked; then the rows in PELDATEC.
Imports System.Reflection
Imports System.Windows.Forms
Imports Telerik.WinControls.UI

''' <summary>
''' Works the contact window the way a user does, through the main window's tree, the contact
''' picker, menu items, buttons, grid cells and the dialogs these open, and checks the rows left in
''' the database. The constructor snapshots the main window's public fields and shows the window.
''' Each test records what it inserts in `_contacts`, `_courses` and `_invoiceNumber`. `Dispose`
''' closes the contact window, deletes those rows child tables first, puts the invoice counter back
''' and restores the snapshot. Helpers layer on each other: `Node` and `OpenContact` reach a
''' contact, `Item` and `Click` press designer items, and `Answering` and `Filter` answer the
''' dialogs an action opens.
''' </summary>
Public Class ContactJobsTests
    Inherits ImportExportTestBase
    Implements IClassFixture(Of PeldaTecDatabaseFixture), IDisposable

    Private ReadOnly _db As PeldaTec.DBClasses
    Private ReadOnly _main As Object
    ''' <summary>
    ''' Public instance fields of the main window with their values before the tests changed them;
    ''' `Dispose` writes every one back, so values such as `docdigital`, `anlagenpath` or
    ''' `Kontaktbearbeitung` set by one test do not leak into the next.
    ''' </summary>
    Private ReadOnly _state As New Dictionary(Of FieldInfo, Object)
    ''' <summary>
    ''' Whether `ShowMainWindow` reported showing the window here; only then does `Dispose` close
    ''' it.
    ''' </summary>
    Private ReadOnly _shown As Boolean
    ''' <summary>
    ''' Ids of contacts made by the tests, as text; `Dispose` deletes each contact and its rows in
    ''' the dependent tables.
    ''' </summary>
    Private ReadOnly _contacts As New List(Of String)
    Private ReadOnly _courses As New List(Of String)
    ''' <summary>
    ''' The invoice counter `RNR` as read before a test that can advance it; when set, `Dispose`
    ''' writes it back so later runs expect the same next number.
    ''' </summary>
    Private _invoiceNumber As Object
    Private ReadOnly _tree As RadTreeView
    ''' <summary>
    ''' Set only when the tree was empty and a node had to be added; `Dispose` removes just that
    ''' node.
    ''' </summary>
    Private ReadOnly _node As RadTreeNode

    Public Sub New(fixture As PeldaTecDatabaseFixture)
        _db = fixture.Db
        _main = DatabaseTestUi.DefaultForm("MainForm1")
        ' Snapshot before any field is changed below, so the restore in `Dispose` returns the form
        ' to its state as it was handed over.
        For Each field In _main.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public)
            _state(field) = field.GetValue(_main)
        Next
        ' What MainForm1_Load takes from the login and the configuration.
        _main.Lizname = Trim(UCase(_db.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt")))
        _main.Bereich = "ALLGEMEIN"
        _main.docdigital = False
        _main.Personal = False
        _main.DFilter = ""
        ' The fields above must be set before the window is shown, because showing it runs its
        ' load code, which reads them.
        _shown = DatabaseTestUi.ShowMainWindow(DirectCast(_main, Form))
        ' The tree's first node, which the main window selects after a deletion.
        _tree = DirectCast(DatabaseTestUi.Part(_main, "RadTreeView1"), RadTreeView)
        ' An empty tree gets one node, so that selecting the first node after a deletion has
        ' something to select.
        If _tree.Nodes.Count = 0 Then
            _node = New RadTreeNode("Kontakte")
            _tree.Nodes.Add(_node)
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes the contact window as the main window does before it opens another.
        DatabaseTestUi.Invoke(_main, "Formopen")
        If _node IsNot Nothing Then _tree.Nodes.Remove(_node)
        For Each id In _contacts
            ' Documents are deleted through their join to `Archiv` before the `Archiv` rows go;
            ' with the order reversed, the join would find nothing and the documents would stay.
            Execute("DELETE d FROM Dokumente d JOIN Archiv a ON a.Docid=d.id WHERE a.KontaktID=@p0", id)
            Execute("DELETE FROM Archiv WHERE KontaktID=@p0", id)
            Execute("DELETE FROM Rechnungen WHERE KontaktID=@p0", id)
            Execute("DELETE FROM Bankdaten WHERE KontaktID=@p0", id)
            Execute("DELETE FROM Ausbildung WHERE KontaktID=@p0", id)
            Execute("DELETE FROM Veranstaltungsteilnehmer WHERE KontaktID=@p0", id)
            Execute("DELETE FROM Spenden WHERE KontaktID=@p0", id)
            Execute("DELETE FROM Sonstigedaten WHERE KontaktID=@p0", id)
            ' The contact row is deleted last, after every table that refers to it by `KontaktID`.
            Execute("DELETE FROM Kontaktliste WHERE id=@p0", id)
        Next
        ' Courses go after the registrations in `Veranstaltungsteilnehmer` that point to them have
        ' been deleted with their contacts.
        For Each courseId In _courses
            Execute("DELETE FROM Veranstaltungen WHERE id=@p0", courseId)
        Next
        If _invoiceNumber IsNot Nothing Then Execute("UPDATE Verwaltung SET RNR=@p0 WHERE ID=1", _invoiceNumber)
        For Each field In _state
            ' Undoes field changes made by the tests, including the values the constructor set
            ' before showing the window.
            field.Key.SetValue(_main, field.Value)
        Next
        If _shown Then DirectCast(_main, Form).Close()
    End Sub

    ' ---------------- data ----------------

    Private Function Contact(anrede As String, vorname As String, name As String) As String
        ' Every contact gets the fixed town, `CuraPatNr` '0' and status 'aktiv', so the picker,
        ' whose offer depends on the status, lists it.
        Execute("INSERT Kontaktliste (Anr_Titel,Vorname,Name,Ort,CuraPatNr,Status) VALUES(@p0,@p1,@p2,'Beispielstadt','0','aktiv')", anrede, vorname, name)
        ' The name is unique per call through `Unique`, so the highest id with that name is the
        ' row just inserted. It is recorded for `Dispose` before it is returned.
        Dim id = Execute("SELECT MAX(id) FROM Kontaktliste WHERE Name=@p0", name).ToString()
        _contacts.Add(id)
        Return id
    End Function

    ''' <summary>
    ''' Fixed ids 1 for campaign, purpose, payment method, type and facility, and `Bezahlt` 0. No
    ''' own cleanup list is needed, because `Dispose` deletes all `Spenden` rows of the recorded
    ''' contacts.
    ''' </summary>
    Private Shared Sub Donation(kontaktId As String, betrag As Decimal, tag As Date)
        Execute("INSERT Spenden (KontaktID,KampagnenID,Betrag,Bezahlt,Tag_der_Zuwendung,SpendenzweckID,ZahlungsmethodeID,SpendenartID,EinrichtungID) VALUES(@p0,1,@p1,0,@p2,1,1,1,1)", kontaktId, betrag, tag)
    End Sub

    ''' <summary>A course of 40,00 net and 19 % VAT; returns its id.</summary>
    Private Function AddCourse(kursNr As String) As String
        ' Net 40 at VAT 19 gives 40 × 1.19 = 47.6 gross, the figures the invoice asserts expect.
        ' `KontaktID` is fixed at 1.
        Execute("INSERT Veranstaltungen (Veranstaltung,KontaktID,Beginn,Ende,KursNr,MWST,Nettobetrag,Bruttobetrag,Status) VALUES('Töpferkurs',1,'2025-05-01','2025-05-02',@p0,19,40,47.6,'aktiv')", kursNr)
        ' The course number is unique per call, so the select by `KursNr` finds just this course.
        Dim id = Execute("SELECT id FROM Veranstaltungen WHERE KursNr=@p0", kursNr).ToString()
        _courses.Add(id)
        Return id
    End Function

    Private Shared Function Unique(prefix As String) As String
        ' The "N" format gives 32 hex digits without hyphens; the first 8 make names like
        ' "K-1a2b3c4d" that do not clash across runs.
        Return prefix & "-" & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ' ---------------- the windows ----------------

    ''' <summary>Clicks a node of the main window's tree; returns the dialogs it showed.</summary>
    Private Function Node(name As String) As List(Of String)
        ' Calls the main window's selection handler directly with a new node that carries only the
        ' text; dialogs the handler opens are closed and their texts returned.
        Return DatabaseTestUi.WithDialogsClosed(Sub() DatabaseTestUi.Invoke(_main, "RadTreeView1_SelectedNodeChanged", Nothing, New RadTreeViewEventArgs(New RadTreeNode(name))))
    End Function

    ''' <summary>Opens the contact window from the tree and chooses the contact in its picker.</summary>
    Private Function OpenContact(id As String) As Form
        ' Opening the contact window from the tree must show no dialog at all.
        Assert.Empty(Node("Kontakte"))
        Dim kontakte = DirectCast(DatabaseTestUi.DefaultForm("Kontakte"), Form)
        Assert.True(kontakte.Visible)
        Dim picker = DirectCast(DatabaseTestUi.Part(kontakte, "RadDropDownList1"), RadDropDownList)
        ' Selects the picker entry whose value is the id. `IndexOf` gives -1 for an id the picker
        ' does not offer, and the check on the id box then fails.
        picker.SelectedIndex = PickerIds(kontakte).IndexOf(id)
        ' Lets the selection handlers run, which load the chosen contact into the window's fields.
        Application.DoEvents()
        ' The box shows the loaded contact's id, so this proves the window switched to the wanted
        ' contact.
        Assert.Equal(id, DatabaseTestUi.Part(kontakte, "RadTextBox22").Text)
        Return kontakte
    End Function

    ''' <summary>The contact ids the picker offers.</summary>
    Private Shared Function PickerIds(kontakte As Form) As List(Of String)
        Dim picker = DirectCast(DatabaseTestUi.Part(kontakte, "RadDropDownList1"), RadDropDownList)
        ' Values of the picker's items as text, in the picker's order; `OpenContact` uses the
        ' positions, the filter tests the membership.
        Return picker.Items.Cast(Of RadListDataItem)().Select(Function(i) i.Value.ToString()).ToList()
    End Function

    ''' <summary>A menu or command bar item of a form (the designer declares them Friend).</summary>
    Private Shared Function Item(owner As Object, name As String) As Telerik.WinControls.RadItem
        ' `BindingFlags.NonPublic` is needed because Friend members are not public. A name with no
        ' such property makes `GetProperty` return Nothing and this line throw.
        Return DirectCast(owner.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(owner), Telerik.WinControls.RadItem)
    End Function

    ''' <summary>Types into a field as a user does: clicks into it, types, leaves it.</summary>
    Private Shared Sub Type(owner As Form, name As String, text As String)
        Dim field = DatabaseTestUi.Part(owner, name)
        ' Activating the form before focusing makes the focus change count. Moving focus on to
        ' `Bemerkungen` afterwards makes the typed field lose focus, which runs the handlers that
        ' run when a user leaves it.
        owner.Activate()
        field.Focus()
        field.Text = text
        DatabaseTestUi.Part(owner, "Bemerkungen").Focus()
        Application.DoEvents()
    End Sub

    Private Shared Function Click(owner As Object, name As String) As List(Of String)
        ' `PerformClick` raises the item's click as a user's click would; dialogs it opens are
        ' closed and their texts returned.
        Return DatabaseTestUi.WithDialogsClosed(Sub() Item(owner, name).PerformClick())
    End Function

    ''' <summary>
    ''' Runs the action while the windows it opens are worked: a window named in steps gets its
    ''' step (run once, after the window is up), the course picker gets the course chosen and OK,
    ''' an input box the next input, a yes/no question „J" (its OK), a file dialog the next file,
    ''' any other dialog is closed. Returns the dialogs' title and texts.
    ''' </summary>
    Private Shared Function Answering(action As Action, Optional kursNr As String = "", Optional steps As Dictionary(Of String, Action(Of Form)) = Nothing, Optional files As Queue(Of String) = Nothing, Optional inputs As Queue(Of String) = Nothing) As List(Of String)
        ' Texts of every dialog seen, in the order the timer found them; this is the return value.
        Dim texts As New List(Of String)
        ' Forms already worked, so a dialog that is still open on the next tick is not answered
        ' twice.
        Dim handled As New HashSet(Of Form)
        ' Count of deferred work items still to run; the loop after `action` waits until it drops
        ' to zero.
        Dim running = 0
        ' Only the first exception from deferred work is kept; it is thrown after the timer has
        ' stopped.
        Dim failure As Exception = Nothing
        ' A Windows Forms timer ticks on the UI thread, and it keeps ticking while `action` sits
        ' in a modal dialog's message loop, so dialogs get answered although `action` has not
        ' returned yet.
        Dim timer As New Timer With {.Interval = 50}
        ' Work that opens further dialogs runs outside the tick, so those are answered too.
        Dim later =
            Sub(work As Action)
                ' Counted when scheduled, not when started, so the wait after `action` cannot end
                ' between scheduling and running.
                running += 1
                Dim once As New Timer With {.Interval = 50}
                AddHandler once.Tick,
                    Sub()
                        ' Stopped and disposed at once, so the work runs a single time even if it
                        ' takes longer than the interval.
                        once.Stop()
                        once.Dispose()
                        Try
                            ' Runs after the tick handler has returned, so a dialog this work
                            ' opens with `ShowDialog` is still found by later ticks of the main
                            ' timer.
                            work()
                        Catch ex As Exception
                            If failure Is Nothing Then failure = ex
                        Finally
                            ' In `Finally`, so a failing step still lets the wait loop end.
                            running -= 1
                        End Try
                    End Sub
                once.Start()
            End Sub
        AddHandler timer.Tick,
            Sub()
                ' Closed or hidden forms leave the set, so a form instance that is shown again is
                ' treated as a new dialog.
                handled.RemoveWhere(Function(f) f.IsDisposed OrElse Not f.Visible)
                ' Copied with `ToList` because answering a dialog can open or close forms while
                ' the loop runs.
                For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso Not handled.Contains(f)).ToList()
                    Dim name = dialog.GetType().Name
                    If steps IsNot Nothing AndAlso steps.ContainsKey(name) Then
                        ' The step is removed from `steps` once started. Each window name is thus
                        ' worked once, and callers check `Assert.Empty(steps)` to prove every
                        ' expected window appeared.
                        handled.Add(dialog)
                        Dim work = steps(name)
                        steps.Remove(name)
                        ' Deferred, because a step usually opens further dialogs modally and would
                        ' otherwise block the tick that has to answer them.
                        later(
                            Sub()
                                Try
                                    work(dialog)
                                Finally
                                    ' A window its step left open is closed, so nothing waits for it.
                                    If dialog.Visible Then
                                        texts.Add(name & " blieb offen")
                                        dialog.Close()
                                    End If
                                End Try
                            End Sub)
                        ' A window with a step is only worked by its step, never also answered
                        ' below.
                        Continue For
                    End If
                    ' Non-modal windows without a step, such as the contact window itself, are
                    ' left alone.
                    If Not dialog.Modal Then Continue For
                    handled.Add(dialog)
                    Dim parts = DatabaseTestUi.AllControls(dialog).ToList()
                    ' Message boxes give their message text. Any other dialog gives the texts of
                    ' all its controls, joined with spaces after its title and ": ".
                    texts.Add(dialog.Text & ": " & If(TypeOf dialog Is Telerik.WinControls.RadMessageBoxForm, DirectCast(dialog, Telerik.WinControls.RadMessageBoxForm).MessageText, String.Join(" ", parts.Select(Function(c) c.Text))))
                    ' An input box with no queued input left is closed unfilled by the OK branch
                    ' below.
                    If name = "InputBox" AndAlso inputs IsNot Nothing AndAlso inputs.Count > 0 Then DatabaseTestUi.Part(dialog, "VTextBox1").Text = inputs.Dequeue()
                    If TypeOf dialog Is PeldaTec.InputBoxFilter Then
                        Dim list = DirectCast(DatabaseTestUi.Part(dialog, "RadDropDownList1"), RadDropDownList)
                        ' Selects the course picker's item whose value is `kursNr`; with no match
                        ' `FindIndex` gives -1 and nothing is chosen.
                        list.SelectedIndex = list.Items.Cast(Of RadListDataItem)().ToList().FindIndex(Function(i) i.Value.ToString() = kursNr)
                    End If
                    ' The exact type `ComboBox` with an editable drop-down is taken as a file
                    ' dialog's file name box; subclasses of `ComboBox` do not count.
                    Dim nameBox = parts.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                    Dim ok = parts.OfType(Of Button)().FirstOrDefault(Function(b) b.Name = "But_OK")
                    ' A file dialog is filled only while queued files remain; otherwise it falls
                    ' through to the OK branch and is closed like any other dialog.
                    If nameBox IsNot Nothing AndAlso files IsNot Nothing AndAlso files.Count > 0 AndAlso dialog.AcceptButton IsNot Nothing Then
                        Dim file = files.Dequeue()
                        ' Deferred, because accepting the file runs the program's follow-up code,
                        ' which can open further dialogs.
                        later(
                            Sub()
                                ' Mono rewrites its list of recently used files without truncating it; a stale list breaks the dialog.
                                IO.File.Delete(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".recently-used"))
                                nameBox.Text = file
                                DirectCast(dialog.AcceptButton, Button).PerformClick()
                                ' A dialog that refused the file is closed by the next tick.
                                If dialog.Visible Then handled.Remove(dialog)
                            End Sub)
                    Else
                        ' A button named `But_OK` is pressed when present, so the dialog's own OK
                        ' code runs. Otherwise the result is set to OK, which for a modal form
                        ' ends its `ShowDialog`.
                        If ok IsNot Nothing Then
                            ok.PerformClick()
                        Else
                            dialog.DialogResult = DialogResult.OK
                        End If
                        ' Closes what neither the button nor the result closed.
                        If dialog.Visible Then dialog.Close()
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
            ' After `action` returns, deferred steps may still be pending; the loop pumps messages
            ' so they run, for at most 30 seconds.
            Dim until = Now.AddSeconds(30)
            Do While running > 0 AndAlso Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        ' Wrapped with the original as inner exception, so the message stays visible and the
        ' step's stack is kept.
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        Return texts
    End Function

    ''' <summary>
    ''' Clicks a cell of a grid as the user does: the row (Nothing for the line „Hier klicken, um
    ''' eine neue Zeile hinzuzufügen") and the column's header ("" for the first column).
    ''' </summary>
    Private Shared Sub ClickCell(grid As RadGridView, row As GridViewRowInfo, header As String)
        ' The grid's display helpers are non-public, so they are reached by reflection, as are its
        ' hosted lines below.
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
        ' The lines as the grid shows them once drawn.
        GetType(RadGridView).GetMethod("EnsureDisplay", flags).Invoke(grid, Nothing)
        ' With no row given, the grid's stored new-row line is used, the line a user clicks to add
        ' a record.
        If row Is Nothing Then row = DirectCast(GetType(RadGridView).GetField("_newRow", flags).GetValue(grid), GridViewRowInfo)
        ' Position of the row among the displayed lines, which is the row index the hosted
        ' `DataGridView` uses.
        Dim line = CInt(GetType(RadGridView).GetMethod("DisplayIndexOf", flags).Invoke(grid, {row}))
        ' `Single` throws unless the grid hosts exactly one `DataGridView`.
        Dim lines = grid.Controls.OfType(Of DataGridView)().Single()
        ' Columns whose `Tag` is Nothing are skipped; "" takes the first tagged column, any other
        ' header the first tagged column with that header text. `First` throws when none matches.
        Dim column = lines.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Tag IsNot Nothing AndAlso (header = "" OrElse DirectCast(c.Tag, GridViewColumn).HeaderText = header))
        ' Raises the cell click directly on the hosted lines with the column index and display
        ' line, as a mouse click on that cell would.
        GetType(DataGridView).GetMethod("OnCellClick", flags).Invoke(lines, {New DataGridViewCellEventArgs(column.Index, line)})
    End Sub

    ' ---------------- add and delete from the tree ----------------

    <Fact>
    Public Sub Kontakt_hinzufuegen_adds_an_active_contact_and_opens_the_window_on_it()
        ' The highest id before the tree's add, so the new contact can be proven to have a higher
        ' one.
        Dim before = CLng(Execute("SELECT MAX(id) FROM Kontaktliste"))
        Dim shown = Node("Kontakt hinzufügen")
        ' The highest id after the add is taken as the new contact and recorded for cleanup before
        ' any assert, so a failing assert still leaves nothing behind.
        Dim id = Execute("SELECT MAX(id) FROM Kontaktliste").ToString()
        _contacts.Add(id)
        Assert.Contains(shown, Function(t) t.StartsWith("Kontakt hinzufügen: ") AndAlso t.Contains("Ein neuer Kontakt wurde hinzugefügt."))
        Assert.True(CLng(id) > before)
        Dim row = Rows("SELECT CuraPatNr,Status FROM Kontaktliste WHERE id=@p0", id).Rows(0)
        Assert.Equal("0", row("CuraPatNr").ToString())
        Assert.Equal("aktiv", row("Status").ToString())
        ' Adding a contact also adds exactly one row of further data for it.
        Assert.Equal(1L, Convert.ToInt64(Execute("SELECT COUNT(*) FROM Sonstigedaten WHERE KontaktID=@p0", id)))
        ' OK opens the contact window on the last record, the new one.
        Dim kontakte = DirectCast(DatabaseTestUi.DefaultForm("Kontakte"), Form)
        Assert.True(kontakte.Visible)
        Assert.Equal(id, DatabaseTestUi.Part(kontakte, "RadTextBox22").Text)
        Assert.Equal("", DatabaseTestUi.Part(kontakte, "Nachname").Text)
    End Sub

    <Fact>
    Public Sub Kontakt_loeschen_marks_the_contact_deleted_and_the_window_no_longer_offers_it()
        Dim keep = Contact("Herr", "Karl", Unique("Bleibt"))
        Dim gone = Contact("Frau", "Gerda", Unique("Geht"))
        ' The contact to delete must be the one shown, because the main window's `KontaktNr` is
        ' what the delete asks about.
        Dim kontakte = OpenContact(gone)
        Assert.Equal(gone, CStr(_main.KontaktNr))
        Dim shown = Node("Kontakt löschen")
        Assert.Contains(shown, Function(t) t.Contains("Soll der Kontakt-Nr. " & gone & " wirklich gelöscht werden?"))
        ' Deletion only sets the status to "gelöscht"; the row stays, and the other contact keeps
        ' "aktiv".
        Assert.Equal("gelöscht", Execute("SELECT Status FROM Kontaktliste WHERE id=@p0", gone).ToString())
        Assert.Equal("aktiv", Execute("SELECT Status FROM Kontaktliste WHERE id=@p0", keep).ToString())
        ' The window opens anew; its picker and its reload offer only active and blocked contacts.
        kontakte = DirectCast(DatabaseTestUi.DefaultForm("Kontakte"), Form)
        Assert.True(kontakte.Visible)
        Assert.DoesNotContain(gone, PickerIds(kontakte))
        Assert.Contains(keep, PickerIds(kontakte))
        ' The window's reload must not bring the deleted contact back into the picker either.
        Click(kontakte, "CommandBarButton1")
        Assert.DoesNotContain(gone, PickerIds(kontakte))
    End Sub

    ' ---------------- edit and save, Anrede erzeugen ----------------

    <Fact>
    Public Sub Edited_fields_and_the_generated_salutation_are_saved()
        Dim name = Unique("Bearbeitet")
        Dim id = Contact("Frau", "Hanna", name)
        Dim kontakte = OpenContact(id)
        ' `Type` leaves each field through focus, so handlers that run on leaving a field take
        ' part as they would for a user.
        Type(kontakte, "Ort", "Neustadt")
        Type(kontakte, "PLZ", "54321")
        ' „Anrede erzeugen" fills the salutation from title and name.
        DatabaseTestUi.Invoke(kontakte, "RadButton1_Click", Nothing, EventArgs.Empty)
        Assert.Equal("Sehr geehrte Frau " & name, DatabaseTestUi.Part(kontakte, "Webseite").Text)
        Dim shown = Click(kontakte, "CommandBarButton2")
        Assert.Contains(shown, Function(t) t.Contains("Ihre Änderungen wurden gespeichert!"))
        ' The row is read back after the save, to prove the typed town and postcode and the
        ' generated salutation reached the database while name and status stayed.
        Dim row = Rows("SELECT Ort,PLZ,Webseite,Name,Status FROM Kontaktliste WHERE id=@p0", id).Rows(0)
        Assert.Equal("Neustadt", row("Ort").ToString())
        Assert.Equal("54321", row("PLZ").ToString())
        Assert.Equal("Sehr geehrte Frau " & name, row("Webseite").ToString())
        Assert.Equal(name, row("Name").ToString())
        Assert.Equal("aktiv", row("Status").ToString())
        ' The picker shows the saved contact again.
        Assert.Equal(id, DatabaseTestUi.Part(kontakte, "RadTextBox22").Text)
    End Sub

    ' ---------------- donations ----------------

    <Fact>
    Public Sub A_donation_is_added_saved_and_counted_in_the_total_and_deleted()
        Dim id = Contact("Herr", "Dieter", Unique("Spender"))
        Donation(id, 100D, New Date(2025, 2, 1))
        Dim kontakte = OpenContact(id)
        ' The menu item shows the donations panel and the total of all the contact's donations:
        ' one of 100 gives "100,00 €".
        Click(kontakte, "RadMenuItem7")
        Assert.True(DatabaseTestUi.Part(kontakte, "RadPanel2").Visible)
        Assert.Equal("Gesamtbetrag: 100,00 €", Item(kontakte, "CommandBarLabel5").Text)

        ' „Hinzufügen" adds a donation of 0,00 and shows it.
        Assert.Empty(Click(kontakte, "CommandBarButton4"))
        ' The highest donation id of the contact is the one just added; the existing donation has
        ' a lower id.
        Dim added = Execute("SELECT MAX(id) FROM Spenden WHERE KontaktID=@p0", id).ToString()
        Assert.Equal(2L, Convert.ToInt64(Execute("SELECT COUNT(*) FROM Spenden WHERE KontaktID=@p0", id)))
        Assert.Equal(0D, Convert.ToDecimal(Execute("SELECT Betrag FROM Spenden WHERE id=@p0", added)))
        ' The window now shows the new donation, whose id is in this box.
        Assert.Equal(added, DatabaseTestUi.Part(kontakte, "RadTextBox2_1").Text)

        ' Without „Spende für" it is not saved.
        Dim shown = Click(kontakte, "CommandBarButton3")
        Assert.Contains(shown, Function(t) t.Contains("Es wurde keine 'Spende für' ausgewählt!"))
        Assert.Contains(shown, Function(t) t.Contains("n i c h t  gespeichert"))

        ' German formats: "25,50" must be stored as 25.5 and "15.03.2025" as 15 March 2025.
        DatabaseTestUi.Part(kontakte, "RadTextBox2_2").Text = "25,50"
        DatabaseTestUi.Part(kontakte, "RadTextBox2_7").Text = "15.03.2025"
        Dim einrichtung = DirectCast(DatabaseTestUi.Part(kontakte, "RadDropDownList2_5"), RadDropDownList)
        ' The first facility offered; its value is kept to check what was stored.
        einrichtung.SelectedIndex = 0
        Dim einrichtungId = einrichtung.SelectedValue.ToString()
        shown = Click(kontakte, "CommandBarButton3")
        Assert.Contains(shown, Function(t) t.Contains("Ihre Spendenänderungen wurden gespeichert!"))
        Dim row = Rows("SELECT Betrag,Tag_der_Zuwendung,EinrichtungID FROM Spenden WHERE id=@p0", added).Rows(0)
        Assert.Equal(25.5D, Convert.ToDecimal(row("Betrag")))
        Assert.Equal(New Date(2025, 3, 15), Convert.ToDateTime(row("Tag_der_Zuwendung")))
        Assert.Equal(einrichtungId, row("EinrichtungID").ToString())
        ' The total covers every donation of the contact, not the one shown.
        Assert.Equal("Gesamtbetrag: 125,50 €", Item(kontakte, "CommandBarLabel5").Text)

        ' „Löschen" asks and deletes the donation shown.
        shown = Click(kontakte, "CommandBarButton5")
        Assert.Contains(shown, Function(t) t.Contains("wirklich gelöscht werden?"))
        ' Deleting the shown donation, the new one, leaves the first one, so the count is 1 and
        ' the total is back at 100,00 €.
        Assert.Equal(1L, Convert.ToInt64(Execute("SELECT COUNT(*) FROM Spenden WHERE KontaktID=@p0", id)))
        Assert.Equal("Gesamtbetrag: 100,00 €", Item(kontakte, "CommandBarLabel5").Text)
    End Sub

    <Fact>
    Public Sub The_donation_date_typed_character_by_character_is_saved()
        Dim id = Contact("Frau", "Doris", Unique("Datum"))
        Donation(id, 10D, New Date(2025, 2, 1))
        Dim kontakte = OpenContact(id)
        Click(kontakte, "RadMenuItem7")
        ' „Hinzufügen" shows a new donation, still without a date.
        Assert.Empty(Click(kontakte, "CommandBarButton4"))
        Dim box = DatabaseTestUi.Part(kontakte, "RadTextBox2_7")
        Assert.Equal("", box.Text)
        ' Each key stroke changes the text; the date parses only at its end.
        Dim typed = "15.03.2026"
        ' Sets the text to each prefix in turn ("1", "15", "15.", …), so handlers on text change
        ' see incomplete dates before the full one.
        For i = 1 To typed.Length
            box.Text = typed.Substring(0, i)
        Next
        Assert.Equal(typed, box.Text)
        DirectCast(DatabaseTestUi.Part(kontakte, "RadDropDownList2_5"), RadDropDownList).SelectedIndex = 0
        Assert.Contains(Click(kontakte, "CommandBarButton3"), Function(t) t.Contains("Ihre Spendenänderungen wurden gespeichert!"))
        ' The stored date is read with the donation id shown in the window's id box.
        Assert.Equal(New Date(2026, 3, 15), Convert.ToDateTime(Execute("SELECT Tag_der_Zuwendung FROM Spenden WHERE id=@p0", DatabaseTestUi.Part(kontakte, "RadTextBox2_1").Text)))
    End Sub

    ' ---------------- registrations and their invoice ----------------

    <Fact>
    Public Sub A_click_on_the_new_registration_line_registers_the_contact_for_the_chosen_course()
        Dim kursNr = Unique("K")
        Dim course = AddCourse(kursNr)
        Dim id = Contact("Herr", "Kurt", Unique("Teilnehmer"))
        Dim kontakte = OpenContact(id)
        ' The menu item shows the registrations grid; the new contact has none yet.
        Click(kontakte, "RadMenuItem6")
        Dim grid = DirectCast(DatabaseTestUi.Part(kontakte, "RadGridView1"), RadGridView)
        Assert.True(grid.Visible)
        Assert.Equal(0, grid.RowCount)

        ' Clicks the new-row line in the first column; the course picker that follows is answered
        ' with the new course number.
        Dim shown = Answering(Sub() ClickCell(grid, Nothing, ""), kursNr)
        Assert.Contains(shown, Function(t) t.StartsWith("Kurs-Nr.: ") AndAlso t.Contains("Bitte die Kurs-Nr. auswählen:"))
        Dim row = Rows("SELECT VeranstaltungsID,Anmeldedatum,RENR FROM Veranstaltungsteilnehmer WHERE KontaktID=@p0", id)
        Assert.Equal(1, row.Rows.Count)
        Assert.Equal(course, row.Rows(0)("VeranstaltungsID").ToString())
        Assert.Equal(Date.Today, Convert.ToDateTime(row.Rows(0)("Anmeldedatum")))
        ' A new registration is stored with today's date and `RENR` "0", no invoice yet.
        Assert.Equal("0", row.Rows(0)("RENR").ToString())
        Assert.Equal(1, grid.RowCount)
        Assert.Equal(kursNr, grid.Rows(0).Cells("KursNr").Value.ToString())
    End Sub

    <Fact>
    Public Sub Aendern_on_a_registration_without_invoice_makes_the_participation_invoice()
        Dim kursNr = Unique("K")
        Dim course = AddCourse(kursNr)
        Dim id = Contact("Frau", "Tina", Unique("Rechnung"))
        ' A registration stored with `RENR` 0, so `Ändern` asks whether to make an invoice.
        Execute("INSERT Veranstaltungsteilnehmer (KontaktID,VeranstaltungsID,Anmeldedatum,RENR) VALUES(@p0,@p1,'2025-04-01',0)", id, course)
        Dim registration = Execute("SELECT id FROM Veranstaltungsteilnehmer WHERE KontaktID=@p0", id).ToString()
        ' Read before the click so the counter can be put back in `Dispose`.
        _invoiceNumber = Execute("SELECT RNR FROM Verwaltung WHERE ID=1")
        Dim number = CInt(_invoiceNumber) + 1
        ' Invoice number as year and month of `Now` followed by the next counter value, padded to
        ' 4 digits: counter 41 gives number 42, "00042", and `Right` leaves "0042". A value above
        ' 9999 keeps only its last four digits.
        Dim expected = Now.ToString("yyMM") & Right("000" & number, 4)
        Dim kontakte = OpenContact(id)
        Click(kontakte, "RadMenuItem6")
        Dim grid = DirectCast(DatabaseTestUi.Part(kontakte, "RadGridView1"), RadGridView)

        ' The yes/no question is answered with OK, so the invoice is made.
        Dim shown = Answering(Sub() ClickCell(grid, grid.Rows(0), "Ändern"))
        Assert.Contains(shown, Function(t) t.Contains("Soll eine Rechnung für die Teilnahme an der Veranstaltung erzeugt werden?"))
        ' Making the invoice raises the counter by exactly one.
        Assert.Equal(number.ToString(), Execute("SELECT RNR FROM Verwaltung WHERE ID=1").ToString())
        Assert.Equal(expected, Execute("SELECT RENR FROM Veranstaltungsteilnehmer WHERE id=@p0", registration).ToString())
        ' `Artikel-Nr` has a hyphen, so it is quoted in backticks for MySQL.
        Dim invoice = Rows("SELECT `Artikel-Nr`,Artikeltext,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Projekt FROM Rechnungen WHERE KontaktID=@p0 AND RENR=@p1", id, expected)
        Assert.Equal(1, invoice.Rows.Count)
        ' The invoice line takes the course's number (trimmed here), name and amounts: net 40,
        ' gross 47.6.
        Assert.Equal(kursNr, Trim(invoice.Rows(0)("Artikel-Nr").ToString()))
        Assert.Equal("Töpferkurs", invoice.Rows(0)("Artikeltext").ToString())
        Assert.Equal(40.0, Convert.ToDouble(invoice.Rows(0)("Nettobetrag")))
        Assert.Equal(47.6, Convert.ToDouble(invoice.Rows(0)("Bruttobetrag")), 2)
        Assert.Equal(kursNr & " Töpferkurs", invoice.Rows(0)("Projekt").ToString())
        ' The registration line shows its invoice number.
        Assert.Equal(expected, grid.Rows(0).Cells("RENR").Value.ToString())
    End Sub

    ''' <summary>A click on a button that Mono's message loop hands on, as it hands on the user's click.</summary>
    Private Shared Sub ClickThroughMessageLoop(button As Control)
        ' The Windows Forms assembly, whose non-public message type and message sender are reached
        ' by reflection.
        Dim forms = GetType(Control).Assembly
        Dim msg = forms.GetType("System.Windows.Forms.Msg")
        ' Picks the static non-public `SendMessage` that takes a handle, a message and two
        ' pointer-sized values.
        Dim send = forms.GetType("System.Windows.Forms.XplatUI").GetMethod("SendMessage", BindingFlags.Static Or BindingFlags.NonPublic, Nothing, {GetType(IntPtr), msg, GetType(IntPtr), GetType(IntPtr)}, Nothing)
        ' Each of the two message values is sent to the button's handle in turn.
        For Each message In {&H201, &H202}
            ' `5 << 16 Or 5` is 327685, the value 5 in both the upper and the lower 16 bits.
            send.Invoke(Nothing, {button.Handle, [Enum].ToObject(msg, message), New IntPtr(1), New IntPtr(5 << 16 Or 5)})
        Next
    End Sub

    <Fact>
    Public Sub An_error_in_a_click_is_shown_by_the_program_and_its_windows_stay()
        Dim id = "", kursNr = ""
        ' A contact with one registration without invoice, its registrations grid shown.
        Dim kontakte = Registered(id, kursNr)
        ' Read so `Dispose` can restore the counter, since `Ändern` below may advance it.
        _invoiceNumber = Execute("SELECT RNR FROM Verwaltung WHERE ID=1")
        ' The program's application framework, whose error handler Mono's message loop calls.
        Assert.NotNull(PeldaTec.My.MyProject.Application)
        ' Set inside the step to whether the invoice window and the contact window were still
        ' visible after the failing click.
        Dim stayed = False
        ' „Veranstaltung hinzufügen" with no event chosen fails to read the empty price.
        Dim steps As New Dictionary(Of String, Action(Of Form)) From {
            {"VA_Erfassung", Sub(f)
                                 ' Sent through the message loop instead of `PerformClick`, so the
                                 ' exception meets the handler the loop calls and is not caught by
                                 ' `Answering` as a step failure.
                                 ClickThroughMessageLoop(DatabaseTestUi.Part(f, "ArtHinzu"))
                                 stayed = f.Visible AndAlso kontakte.Visible
                                 f.Close()
                             End Sub}}
        Dim grid = DirectCast(DatabaseTestUi.Part(kontakte, "RadGridView1"), RadGridView)
        Dim shown = Answering(Sub() ClickCell(grid, grid.Rows(0), "Ändern"), steps:=steps)
        ' The program's error dialog is collected by `Answering` among the texts, and its text
        ' names `Double`.
        Assert.Contains(shown, Function(t) t.StartsWith("Fehler: ") AndAlso t.Contains("Double"))
        Assert.True(stayed)
    End Sub

    <Fact>
    Public Sub Speichern_und_schliessen_ends_the_invoice_dialog_and_the_windows_take_input_again()
        Dim id = "", kursNr = ""
        Dim kontakte = Registered(id, kursNr)
        _invoiceNumber = Execute("SELECT RNR FROM Verwaltung WHERE ID=1")
        Dim grid = DirectCast(DatabaseTestUi.Part(kontakte, "RadGridView1"), RadGridView)
        ' In the invoice window the menu item is pressed; `Answering` closes the window if it
        ' stays open.
        Dim steps As New Dictionary(Of String, Action(Of Form)) From {{"VA_Erfassung", Sub(f) Item(f, "RadMenuItem1").PerformClick()}}
        Answering(Sub() ClickCell(grid, grid.Rows(0), "Ändern"), steps:=steps)
        ' Both windows must accept input again once the invoice dialog has ended.
        Assert.True(kontakte.Enabled)
        Assert.True(DirectCast(_main, Form).Enabled)
    End Sub

    ' ---------------- registration confirmation and participation certificate ----------------

    ''' <summary>A contact registered for a new course, its registrations shown; returns the window.</summary>
    Private Function Registered(ByRef id As String, ByRef kursNr As String) As Form
        ' Both values are returned by reference, so the caller has the contact id and the course
        ' number for its asserts.
        kursNr = Unique("K")
        Dim course = AddCourse(kursNr)
        id = Contact("Frau", "Berta", Unique("Anmeldung"))
        ' The contact needs an e-mail address for the confirmation to be sent to it.
        Execute("UPDATE Kontaktliste SET Email='berta@example.org' WHERE id=@p0", id)
        Execute("INSERT Veranstaltungsteilnehmer (KontaktID,VeranstaltungsID,Anmeldedatum,RENR) VALUES(@p0,@p1,'2025-04-01',0)", id, course)
        Dim kontakte = OpenContact(id)
        Click(kontakte, "RadMenuItem6")
        Return kontakte
    End Function

    <Fact>
    Public Sub AN_mails_the_registration_confirmation_to_the_contact_and_the_copy()
        Dim settings = {"smtphost", "smtpfrom", "smtpkopie", "smtpuser", "smtppass"}
        ' Current SMTP settings, in the order of `settings`, put back in `Finally` whatever
        ' happens.
        Dim before = settings.Select(Function(n) Setting("Alias_Inhalt", n)).ToArray()
        Try
            For Each pair In {("smtphost", "localhost"), ("smtpfrom", "kurse@peldatec.example"), ("smtpkopie", "kopie@peldatec.example"), ("smtpuser", "kurse"), ("smtppass", "geheim")}
                SetSetting("Alias_Inhalt", pair.Item1, pair.Item2)
            Next
            Dim mailbox = Environment.GetEnvironmentVariable("PELDATEC_MAILBOX")
            ' Length of the mailbox file before the action, so only mail added by this test is
            ' read later; without a mailbox file this starts at 0.
            Dim mailsBefore = If(mailbox IsNot Nothing AndAlso File.Exists(mailbox), File.ReadAllText(mailbox).Length, 0)
            Dim id = "", kursNr = ""
            Dim kontakte = Registered(id, kursNr)
            Dim grid = DirectCast(DatabaseTestUi.Part(kontakte, "RadGridView1"), RadGridView)
            Dim steps As New Dictionary(Of String, Action(Of Form)) From {
                {"AN_Report", Sub(f)
                                  ' The report window's button sends the confirmation; the window
                                  ' is then closed.
                                  DirectCast(DatabaseTestUi.Part(f, "Button1"), Button).PerformClick()
                                  f.Close()
                              End Sub},
                {"Mailabfrage", Sub(f) DirectCast(DatabaseTestUi.Part(f, "OK_Button"), Button).PerformClick()}}
            Dim shown = Answering(Sub() ClickCell(grid, grid.Rows(0), "AN"), steps:=steps)
            Assert.Contains(shown, Function(t) t.Contains("Soll die Anmeldnung mit Briefbogen gedruckt/anzeigt werden?"))
            ' Empty steps prove that both the report window and the mail question appeared.
            Assert.Empty(steps)
            ' Only the text appended since `mailsBefore` is checked.
            Dim mails = File.ReadAllText(mailbox).Substring(mailsBefore)
            ' Two mails with the confirmation as PDF (base64 of "%PDF-"): to the contact, and the copy.
            Assert.Contains("To: berta@example.org", mails)
            Assert.Contains("Subject: =?utf-8?Q?Anmeldebest=C3=A4tigung?=", mails)
            Assert.Contains("To: kopie@peldatec.example", mails)
            Assert.Contains("Subject: =?utf-8?Q?Anmeldebest=C3=A4tigung=20-=20KOPIE=20?=", mails)
            ' Splitting on the attachment header gives one more part than there are attachments:
            ' two attachments, three parts.
            Assert.Equal(2, mails.Split({"content-disposition: attachment"}, StringSplitOptions.None).Length - 1)
            Assert.Contains("JVBERi0", mails)
        Finally
            For i = 0 To settings.Length - 1
                SetSetting("Alias_Inhalt", settings(i), before(i))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub TN_saves_the_participation_certificate_as_PDF_in_the_contacts_folder()
        ' A fresh folder under the temp path, unique per run and deleted in `Finally`.
        Dim folder = Path.Combine(Path.GetTempPath(), "teilnahme-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim contactFolder = Setting("docpath", "Kontaktlink8")
        Try
            ' The contacts' document folder is pointed at the temp folder; the original setting is
            ' put back in `Finally`.
            SetSetting("docpath", "Kontaktlink8", folder & "/")
            Dim id = "", kursNr = ""
            Dim kontakte = Registered(id, kursNr)
            Dim grid = DirectCast(DatabaseTestUi.Part(kontakte, "RadGridView1"), RadGridView)
            Dim saved = Path.Combine(folder, "Teilnahme.pdf")
            Dim steps As New Dictionary(Of String, Action(Of Form)) From {
                {"TN_Report", Sub(f)
                                  ' The report window's button starts saving as PDF; the file
                                  ' dialog it opens is answered with the queued path.
                                  DirectCast(DatabaseTestUi.Part(f, "RadButton1"), Button).PerformClick()
                                  f.Close()
                              End Sub}}
            Dim shown = Answering(Sub() ClickCell(grid, grid.Rows(0), "TN"), steps:=steps, files:=New Queue(Of String)({saved}))
            Assert.Contains(shown, Function(t) t.Contains("Soll die Teilnahmebescheinigung mit Briefbogen gedruckt/anzeigt werden?"))
            Assert.Empty(steps)
            ' The folder of the contact is made below the configured one.
            Assert.True(Directory.Exists(Path.Combine(folder, id)))
            ' On failure the message lists the dialog texts, to show where the save went wrong.
            Assert.True(File.Exists(saved), String.Join(" | ", shown))
            ' The PDF's text, read with PdfPig, must contain the course name, its number and the
            ' contact.
            Using pdf = UglyToad.PdfPig.PdfDocument.Open(saved)
                Dim text = String.Join(" ", pdf.GetPages().Select(Function(pg) pg.Text))
                Assert.Contains("Töpferkurs", text)
                Assert.Contains(kursNr, text)
                Assert.Contains("Berta", text)
            End Using
        Finally
            SetSetting("docpath", "Kontaktlink8", contactFolder)
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub

    ' ---------------- participation invoice output ----------------

    <Fact>
    Public Sub RE_of_a_registration_saves_the_participation_invoice_as_PDF_and_mails_it()
        Dim settings = {"smtphost", "smtpfrom", "smtpkopie", "smtpuser", "smtppass"}
        Dim before = settings.Select(Function(n) Setting("Alias_Inhalt", n)).ToArray()
        Dim folder = Path.Combine(Path.GetTempPath(), "va-rechnung-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim contactFolder = Setting("docpath", "Kontaktlink8")
        ' Read first, because `Ändern` below makes an invoice and advances the counter.
        _invoiceNumber = Execute("SELECT RNR FROM Verwaltung WHERE ID=1")
        Try
            SetSetting("docpath", "Kontaktlink8", folder & "/")
            For Each pair In {("smtphost", "localhost"), ("smtpfrom", "kurse@peldatec.example"), ("smtpkopie", "kopie@peldatec.example"), ("smtpuser", "kurse"), ("smtppass", "geheim")}
                SetSetting("Alias_Inhalt", pair.Item1, pair.Item2)
            Next
            Dim mailbox = Environment.GetEnvironmentVariable("PELDATEC_MAILBOX")
            Dim mailsBefore = If(mailbox IsNot Nothing AndAlso File.Exists(mailbox), File.ReadAllText(mailbox).Length, 0)
            Dim id = "", kursNr = ""
            Dim kontakte = Registered(id, kursNr)
            Dim grid = DirectCast(DatabaseTestUi.Part(kontakte, "RadGridView1"), RadGridView)
            ' The participation invoice is made first, as in the registration invoice test; RE then shows it.
            Answering(Sub() ClickCell(grid, grid.Rows(0), "Ändern"))
            Dim saved = Path.Combine(folder, "Veranstaltungsrechnung.pdf")
            Dim steps As New Dictionary(Of String, Action(Of Form)) From {
                {"RechnungenVA_Report", Sub(f)
                                            ' First the save as PDF, answered with the queued
                                            ' path, then the mail button; the mail question is
                                            ' answered with OK.
                                            DirectCast(DatabaseTestUi.Part(f, "RadButton1"), Button).PerformClick()
                                            DirectCast(DatabaseTestUi.Part(f, "Button1"), Button).PerformClick()
                                            f.Close()
                                        End Sub},
                {"Mailabfrage", Sub(f) DirectCast(DatabaseTestUi.Part(f, "OK_Button"), Button).PerformClick()}}
            Dim shown = Answering(Sub() ClickCell(grid, grid.Rows(0), "RE"), steps:=steps, files:=New Queue(Of String)({saved}))
            Assert.Contains(shown, Function(t) t.Contains("Soll die Rechnung mit Briefbogen gedruckt/anzeigt werden?"))
            Assert.Empty(steps)
            Assert.True(File.Exists(saved), String.Join(" | ", shown))
            Using pdf = UglyToad.PdfPig.PdfDocument.Open(saved)
                Dim text = String.Join(" ", pdf.GetPages().Select(Function(pg) pg.Text))
                Assert.Contains("Töpferkurs", text)
                ' The PDF shows the gross price of 47.6 in German format.
                Assert.Contains("47,60", text)
            End Using
            Dim mails = File.ReadAllText(mailbox).Substring(mailsBefore)
            Assert.Contains("To: berta@example.org", mails)
            Assert.Contains("Veranstaltungsrechnung VA-", mails)
            Assert.Contains("JVBERi0", mails)
        Finally
            For i = 0 To settings.Length - 1
                SetSetting("Alias_Inhalt", settings(i), before(i))
            Next
            SetSetting("docpath", "Kontaktlink8", contactFolder)
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub

    ' ---------------- attachments in folders ----------------

    <Fact>
    Public Sub Anlagen_makes_a_folder_and_deletes_a_file_of_the_contacts_folder()
        Dim folder = Path.Combine(Path.GetTempPath(), "anlagen-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim id = Contact("Herr", "Anton", Unique("Anlagen"))
        Dim kontakte = OpenContact(id)
        ' Set after the contact window opened and before the attachments menu, which makes the
        ' contact's folder below this path.
        _main.anlagenpath = folder & Path.DirectorySeparatorChar
        Try
            Click(kontakte, "RadMenuItem3")
            Dim tree = DirectCast(DatabaseTestUi.Part(kontakte, "TreeView1"), TreeView)
            Dim files = DirectCast(DatabaseTestUi.Part(kontakte, "ListView1"), ListView)
            Dim contactFolder = Path.Combine(folder, id)
            Assert.True(Directory.Exists(contactFolder))

            ' „Neuer Ordner" with its name typed.
            Answering(Sub() DirectCast(DatabaseTestUi.Part(kontakte, "RadButton5"), Button).PerformClick(), inputs:=New Queue(Of String)({"Briefe"}))
            Assert.True(Directory.Exists(Path.Combine(contactFolder, "Briefe")))
            Assert.Equal("Briefe", tree.Nodes(0).Nodes(0).Text)

            ' A file in the contact's folder, shown after „Aktualisieren".
            Dim copied = Path.Combine(contactFolder, "Zusage.pdf")
            ' Written directly to disk; only the refresh button makes the list show it.
            File.WriteAllText(copied, "%PDF-1.4 Zusage")
            DirectCast(DatabaseTestUi.Part(kontakte, "RadButton4"), Button).PerformClick()
            Assert.Equal({"Zusage.pdf"}, files.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())

            ' The file chosen in the list and „Löschen".
            files.Items(0).Selected = True
            ' Selecting an item in code raises no click, so the list's click handler is invoked by
            ' hand to register the chosen file.
            DatabaseTestUi.Invoke(kontakte, "ListView1_Click", files, EventArgs.Empty)
            Dim shown = Answering(Sub() DirectCast(DatabaseTestUi.Part(kontakte, "RadButton3"), Button).PerformClick())
            Assert.Contains(shown, Function(t) t.Contains("Zusage.pdf wirklich löschen?"))
            Assert.False(File.Exists(copied))
            Assert.Empty(files.Items)
        Finally
            ' Closes the contact window before the folder is deleted.
            DatabaseTestUi.Invoke(_main, "Formopen")
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub

    ' ---------------- attachments in the database archive ----------------

    <Fact>
    Public Sub Archived_documents_are_listed_opened_found_by_their_text_and_deleted()
        Dim folder = Path.Combine(Path.GetTempPath(), "archiv-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(folder)
        Dim file = Path.Combine(folder, "Protokoll.txt")
        IO.File.WriteAllText(file, "Protokoll vom Gartenfest" & vbCrLf & "Kuchenspende")
        Dim id = Contact("Herr", "Arno", Unique("Archiv"))
        Dim scans = Setting("docpath", "Scanpfad")
        Try
            ' With this flag the attachments menu shows the database archive grid instead of
            ' folders.
            _main.docdigital = True
            ' The scan folder the configuration names, where the file dialog starts.
            SetSetting("docpath", "Scanpfad", folder & Path.DirectorySeparatorChar)
            Dim kontakte = OpenContact(id)
            Click(kontakte, "RadMenuItem3")
            Dim list = DirectCast(DatabaseTestUi.Part(kontakte, "RadGridView2"), RadGridView)
            Assert.True(list.Visible)
            Assert.Equal(0, list.RowCount)

            ' „Dokumente hinzufügen": the file with its text goes into the archive.
            Dim added = Answering(Sub() DirectCast(DatabaseTestUi.Part(kontakte, "RadButton14"), Button).PerformClick(), files:=New Queue(Of String)({file}))
            Dim archived = Rows("SELECT Docid,Dateiname,CONVERT(Inhalt USING utf8mb4) AS Inhalt FROM Archiv WHERE KontaktID=@p0", id)
            Assert.True(archived.Rows.Count = 1, String.Join(" | ", added))
            Dim docid = archived.Rows(0)("Docid").ToString()
            Assert.Equal("Protokoll.txt", archived.Rows(0)("Dateiname").ToString())
            ' The stored text is read as utf8mb4 and checked in capitals.
            Assert.Contains("GARTENFEST", archived.Rows(0)("Inhalt").ToString())
            Assert.Equal(IO.File.ReadAllBytes(file), DirectCast(Execute("SELECT Docbinary FROM Dokumente WHERE id=@p0", docid), Byte()))
            Assert.Equal(1, list.RowCount)
            ' „Anzeige" opens the document out of the archive with the desktop's opener.
            Assert.Equal(IO.File.ReadAllBytes(file), IO.File.ReadAllBytes(DatabaseTestUi.Opened(Sub() ClickCell(list, list.Rows(0), "Anzeige"))))

            ' The full-text search finds it by a word of its text, in any case, and not by another.
            Dim search = Sub(words As String) Answering(Sub() DirectCast(DatabaseTestUi.Part(kontakte, "RadButton9"), Button).PerformClick(), inputs:=New Queue(Of String)({words}))
            search("kuchenspende")
            Assert.Equal(1, list.RowCount)
            ' A "+"-joined pair, one of whose words is absent, finds nothing, while the
            ' space-separated pair with the same absent word finds the document.
            search("Gartenfest+Weihnachten")
            Assert.Equal(0, list.RowCount)
            search("Weihnachten Gartenfest")
            Assert.Equal(1, list.RowCount)

            ' „Löschen" removes the chosen document from the archive.
            list.CurrentRow = list.Rows(0)
            Dim shown = Answering(Sub() DirectCast(DatabaseTestUi.Part(kontakte, "RadButton13"), Button).PerformClick())
            Assert.Contains(shown, Function(t) t.Contains("Dokument mit Docid " & docid & " wirklich löschen?"))
            Assert.Equal(0L, Convert.ToInt64(Execute("SELECT COUNT(*) FROM Archiv WHERE KontaktID=@p0", id)))
            ' Both the archive row and its stored document are gone.
            Assert.Equal(0L, Convert.ToInt64(Execute("SELECT COUNT(*) FROM Dokumente WHERE id=@p0", docid)))
            Assert.Equal(0, list.RowCount)
        Finally
            SetSetting("docpath", "Scanpfad", scans)
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub Adding_an_archived_document_again_asks_first()
        Dim folder = Path.Combine(Path.GetTempPath(), "archiv-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(folder)
        Dim file = Path.Combine(folder, "Protokoll.txt")
        IO.File.WriteAllText(file, "Protokoll vom Gartenfest")
        Dim id = Contact("Herr", "Arno", Unique("Archiv"))
        ' Counts the contact's archive rows anew on each call.
        Dim count = Function() Convert.ToInt64(Execute("SELECT COUNT(*) FROM Archiv WHERE KontaktID=@p0", id))
        Try
            _main.docdigital = True
            Dim kontakte = OpenContact(id)
            Click(kontakte, "RadMenuItem3")
            ' Each call builds new steps and a new file queue, because `Answering` consumes both.
            Dim add = Function(answer As String) Answering(Sub() DirectCast(DatabaseTestUi.Part(kontakte, "RadButton14"), Button).PerformClick(), files:=New Queue(Of String)({file}),
                steps:=New Dictionary(Of String, Action(Of Form)) From {{"JNInputBox", Sub(f) DirectCast(DatabaseTestUi.Part(f, answer), Button).PerformClick()}})
            ' The first add is answered with OK, should the question appear.
            add("But_OK")
            Assert.Equal(1L, count())
            ' The same file again: the question comes first; „Nein" stores nothing, „Ja" the second copy.
            add("But_Cancel")
            Assert.Equal(1L, count())
            add("But_OK")
            Assert.Equal(2L, count())
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    ' ---------------- training record, bank details, further info ----------------

    <Theory>
    <InlineData("RadMenuItem9", "RadGridView18", "Ausbildung", "Grundlehrgang", "True")>
    <InlineData("RadMenuItem1", "RadGridView3", "Bankdaten", "IBAN", "DE02120300000000202051")>
    <InlineData("RadMenuItem2", "RadGridView4", "Sonstigedaten", "", "")>
    Public Sub The_new_line_adds_the_contacts_one_record_and_Aendern_saves_it(menu As String, gridName As String, table As String, field As String, value As String)
        Dim id = Contact("Herr", "Bruno", Unique(table))
        Dim kontakte = OpenContact(id)
        Click(kontakte, menu)
        Dim grid = DirectCast(DatabaseTestUi.Part(kontakte, gridName), RadGridView)
        Assert.True(grid.Visible)
        Assert.Equal(0, grid.RowCount)

        ' Clicking the new-row line adds the contact's record without any dialog.
        Assert.Empty(Answering(Sub() ClickCell(grid, Nothing, "")))
        Assert.Equal(1L, Convert.ToInt64(Execute("SELECT COUNT(*) FROM " & table & " WHERE KontaktID=@p0", id)))
        Assert.Equal(1, grid.RowCount)
        ' Only one record per contact.
        Dim shown = Answering(Sub() ClickCell(grid, Nothing, ""))
        Assert.Contains(shown, Function(t) t.Contains("Es ist nur 1 Datensatz pro Kontakt zulässig!"))
        Assert.Equal(1L, Convert.ToInt64(Execute("SELECT COUNT(*) FROM " & table & " WHERE KontaktID=@p0", id)))
        ' `Sonstigedaten` has no field to edit here, so its case ends after the one-record check.
        If field = "" Then Return

        ' „Ändern" opens the record's fields; OK saves them.
        Dim steps As New Dictionary(Of String, Action(Of Form)) From {
            {"Editform1", Sub(f)
                              Dim box = DatabaseTestUi.AllControls(f).First(Function(c) c.Name = field)
                              ' A tick-box column is ticked, a text field typed into.
                              If TypeOf box Is CheckBox Then DirectCast(box, CheckBox).Checked = True Else box.Text = value
                              DirectCast(DatabaseTestUi.AllControls(f).First(Function(c) c.Name = "But_OK"), Button).PerformClick()
                          End Sub}}
        shown = Answering(Sub() ClickCell(grid, grid.Rows(0), "Ändern"), steps:=steps)
        Assert.Empty(steps)
        ' On failure the message lists the dialog texts; the next line then shows the values.
        Assert.True(value = Execute("SELECT " & field & " FROM " & table & " WHERE KontaktID=@p0", id).ToString(), String.Join(" | ", shown))
        Assert.Equal(value, Execute("SELECT " & field & " FROM " & table & " WHERE KontaktID=@p0", id).ToString())
        Assert.Equal(value, grid.Rows(0).Cells(field).Value.ToString())
    End Sub

    <Fact>
    Public Sub The_single_contact_window_adds_the_training_record_and_Aendern_ticks_Grundlehrgang()
        Dim id = Contact("Frau", "Greta", Unique("Ausbildung"))
        ' A list opens the contact in Kontaktsingle: the new line, then „Ändern" with „Grundlehrgang" ticked.
        _main.Kontaktbearbeitung = id
        ' Set inside the step from the grid cell after `Ändern`, and checked after the window has
        ' closed.
        Dim shown As Object = Nothing
        Dim steps As New Dictionary(Of String, Action(Of Form)) From {
            {"Kontaktsingle", Sub(f)
                                  Item(f, "RadMenuItem9").PerformClick()
                                  Dim grid = DirectCast(DatabaseTestUi.Part(f, "RadGridView18"), RadGridView)
                                  ClickCell(grid, Nothing, "")
                                  ' The grid click opens the edit form modally; it is answered by
                                  ' the `Editform1` step, which runs from the timer while this
                                  ' step waits.
                                  ClickCell(grid, grid.Rows(0), "Ändern")
                                  shown = grid.Rows(0).Cells("Grundlehrgang").Value
                                  f.Close()
                              End Sub},
            {"Editform1", Sub(f)
                              DirectCast(DatabaseTestUi.AllControls(f).First(Function(c) c.Name = "Grundlehrgang"), CheckBox).Checked = True
                              DirectCast(DatabaseTestUi.AllControls(f).First(Function(c) c.Name = "But_OK"), Button).PerformClick()
                          End Sub}}
        ' The single contact window is shown modally, so its own step does the work inside it.
        Dim texts = Answering(Sub() DirectCast(DatabaseTestUi.DefaultForm("Kontaktsingle"), Form).ShowDialog(), steps:=steps)
        ' Both steps ran and the cell shows the tick.
        Assert.True(steps.Count = 0 AndAlso True.Equals(shown), String.Join(" | ", texts))
        Assert.True(CBool(Execute("SELECT Grundlehrgang FROM Ausbildung WHERE KontaktID=@p0", id)))
    End Sub

    ' ---------------- contact photo ----------------

    <Fact>
    Public Sub The_picture_menu_stores_the_chosen_photo_under_the_contact_and_deletes_it()
        Dim folder = Path.Combine(Path.GetTempPath(), "bilder-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(folder)
        Dim photo = Path.Combine(folder, "Portrait.jpg")
        ' An 8×6 image with one red pixel, saved as JPEG, is the photo to choose.
        Using bitmap As New Drawing.Bitmap(8, 6)
            bitmap.SetPixel(1, 1, Drawing.Color.Red)
            bitmap.Save(photo, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Dim id = Contact("Frau", "Petra", Unique("Foto"))
        Dim kontakte = OpenContact(id)
        ' The attachment folder the configuration names.
        _main.anlagenpath = folder & Path.DirectorySeparatorChar
        _main.vorlagenpath = folder & Path.DirectorySeparatorChar
        Try
            Dim picture = DirectCast(DatabaseTestUi.Part(kontakte, "RadPictureBox1"), Telerik.WinControls.UI.RadPictureBox)
            Assert.Null(picture.Image)
            ' Right click on the picture, „Öffnen", the photo chosen.
            Answering(Sub() picture.ContextMenuProperties.OpenItem.PerformClick(), files:=New Queue(Of String)({photo}))
            ' The photo is stored as the contact id with ".jpg" in the folder "Bilder", byte for
            ' byte like the chosen file.
            Dim stored = Path.Combine(folder, "Bilder", id & ".jpg")
            Assert.True(File.Exists(stored))
            Assert.Equal(File.ReadAllBytes(photo), File.ReadAllBytes(stored))
            Assert.NotNull(picture.Image)
            Assert.Equal(8, picture.Image.Width)

            ' „Löschen" removes it.
            Answering(Sub() picture.ContextMenuProperties.RemoveItem.PerformClick())
            Assert.False(File.Exists(stored))
            Assert.Null(picture.Image)
        Finally
            ' Closes the contact window before the folder is deleted.
            DatabaseTestUi.Invoke(_main, "Formopen")
            Directory.Delete(folder, True)
        End Try
    End Sub

    ' ---------------- filter by donations ----------------

    ''' <summary>
    ''' Clicks „Filter" and fills the filter dialog as a user does (dates as tt.mm.jjjj, remark, the
    ''' entries chosen in its lists by name); returns the dialogs shown after it.
    ''' </summary>
    Private Shared Function Filter(kontakte As Form, von As String, bis As String, bemerkung As String, ParamArray chosen() As (List As String, Entry As String)) As List(Of String)
        Dim texts As New List(Of String)
        ' Its own timer, because the filter dialog has to be filled field by field rather than
        ' answered with OK.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' Every visible modal form is worked on every tick; no set of worked forms is
                ' kept.
                For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToList()
                    If TypeOf dialog Is PeldaTec.FilterBox Then
                        DatabaseTestUi.Part(dialog, "RadTextBox1").Text = von
                        DatabaseTestUi.Part(dialog, "RadTextBox2").Text = bis
                        DatabaseTestUi.Part(dialog, "RadTextBox3").Text = bemerkung
                        For Each c In chosen
                            Dim list = DirectCast(DatabaseTestUi.Part(dialog, c.List), ComboBox)
                            ' The entry is chosen by exact text; `FindStringExact` gives -1 when
                            ' there is no such entry, leaving the list without a selection.
                            list.SelectedIndex = list.FindStringExact(c.Entry)
                        Next
                        DirectCast(DatabaseTestUi.Part(dialog, "But_OK"), Button).PerformClick()
                    Else
                        ' Dialogs other than the filter, such as a "nothing found" message, are
                        ' recorded and closed with OK.
                        texts.Add(dialog.Text & ": " & String.Join(" ", dialog.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
                        dialog.DialogResult = DialogResult.OK
                        If dialog.Visible Then dialog.Close()
                    End If
                Next
            End Sub
        timer.Start()
        Try
            ' Runs while the timer answers the filter dialog and any message after it; the timer
            ' is stopped when the click returns.
            Item(kontakte, "CommandBarButton10").PerformClick()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return texts
    End Function

    <Fact>
    Public Sub The_donation_filter_offers_only_contacts_with_donations_in_the_dates_and_the_reset_all()
        Dim early = Contact("Herr", "Erich", Unique("Frueh"))
        Dim inside = Contact("Frau", "Ina", Unique("Drin"))
        Dim late = Contact("Frau", "Lena", Unique("Spaet"))
        ' The three donations lie on the last day before, in the middle of, and on the first day
        ' after the year used below.
        Donation(early, 10D, New Date(2024, 12, 31))
        Donation(inside, 20D, New Date(2025, 6, 1))
        Donation(late, 30D, New Date(2026, 1, 1))
        Dim kontakte = OpenContact(early)

        Assert.Empty(Filter(kontakte, "01.01.2025", "31.12.2025", ""))
        Dim ids = PickerIds(kontakte)
        Assert.Contains(inside, ids)
        Assert.DoesNotContain(early, ids)
        Assert.DoesNotContain(late, ids)
        ' Every contact the filter offers has a donation in the range, not only the contacts made
        ' here.
        Assert.True(ids.All(Function(k) Convert.ToInt64(Execute("SELECT COUNT(*) FROM Spenden WHERE KontaktID=@p0 AND Tag_der_Zuwendung BETWEEN '2025-01-01' AND '2025-12-31'", k)) > 0))
        ' The window shows the first contact the filter offers.
        Assert.Equal(ids(0), DatabaseTestUi.Part(kontakte, "RadTextBox22").Text)

        ' From a date on, with a remark: only the 'von' date and the remark count.
        Execute("UPDATE Spenden SET Bemerkungen='Sommerfest' WHERE KontaktID=@p0", late)
        Assert.Empty(Filter(kontakte, "01.01.2025", "", "sommerfest"))
        ' Only this test's contacts are compared, since other contacts in the database can match
        ' too.
        Assert.Equal({late}, PickerIds(kontakte).Where(Function(k) _contacts.Contains(k)).ToArray())

        ' A filter nothing matches says so and leaves no filter behind.
        Dim shown = Filter(kontakte, "01.01.2030", "", "")
        ' A filter with no hits reports 0 records and leaves the main window's filter empty.
        Assert.Contains(shown, Function(t) t.Contains("Abfrage ergibt 0 Datensätze"))
        Assert.Equal("", CStr(_main.DFilter))

        ' „Filter aufheben" offers every contact again.
        Click(kontakte, "CommandBarButton11")
        ids = PickerIds(kontakte)
        Assert.Contains(early, ids)
        Assert.Contains(inside, ids)
        Assert.Contains(late, ids)
    End Sub

    <Fact>
    Public Sub Aendern_opens_the_bank_details_of_a_contact_that_is_no_longer_active()
        Dim id = Contact("Herr", "Bruno", Unique("Bankdaten"))
        Dim kontakte = OpenContact(id)
        Click(kontakte, "RadMenuItem1")
        Dim grid = DirectCast(DatabaseTestUi.Part(kontakte, "RadGridView3"), RadGridView)
        ' The bank record is added while the contact is still active.
        Assert.Empty(Answering(Sub() ClickCell(grid, Nothing, "")))
        ' Made inactive only after the record exists, to check that `Ändern` still opens it.
        Execute("UPDATE Kontaktliste SET Status='inaktiv' WHERE id=@p0", id)

        Dim steps As New Dictionary(Of String, Action(Of Form)) From {
            {"Editform1", Sub(f)
                              DatabaseTestUi.AllControls(f).First(Function(c) c.Name = "IBAN").Text = "DE02120300000000202051"
                              DirectCast(DatabaseTestUi.AllControls(f).First(Function(c) c.Name = "But_OK"), Button).PerformClick()
                          End Sub}}
        Dim shown = Answering(Sub() ClickCell(grid, grid.Rows(0), "Ändern"), steps:=steps)
        ' A step still in the dictionary means the edit form never appeared; the message then
        ' lists the dialog texts.
        Assert.True(steps.Count = 0, String.Join(" | ", shown))
        Assert.Equal("DE02120300000000202051", Execute("SELECT IBAN FROM Bankdaten WHERE KontaktID=@p0", id).ToString())
    End Sub

    <Fact>
    Public Sub The_single_contact_window_finds_documents_by_words_typed_after_a_space()
        Dim id = Contact("Herr", "Arno", Unique("Archiv"))
        For Each content In {"PROTOKOLL VOM GARTENFEST", "KUCHENSPENDE"}
            ' Two archive rows with `Docid` 0 and their texts in capitals, inserted directly.
            Execute("INSERT Archiv (Datum,Ordnerdatum,Docgruppe,Dateiname,Docid,KontaktID,Inhalt) VALUES(NOW(),'','Allgemein','Protokoll.txt',0,@p0,@p1)", id, content)
        Next
        _main.docdigital = True
        _main.Kontaktbearbeitung = id
        Dim found = -1
        Dim steps As New Dictionary(Of String, Action(Of Form)) From {
            {"Kontaktsingle", Sub(f)
                                  Item(f, "RadMenuItem3").PerformClick()
                                  DirectCast(DatabaseTestUi.Part(f, "RadButton9"), Button).PerformClick()
                                  found = DirectCast(DatabaseTestUi.Part(f, "RadGridView2"), RadGridView).RowCount
                                  f.Close()
                              End Sub}}
        ' The search input begins with a space; the word after it must still find just one of the
        ' two documents.
        Dim texts = Answering(Sub() DirectCast(DatabaseTestUi.DefaultForm("Kontaktsingle"), Form).ShowDialog(), steps:=steps, inputs:=New Queue(Of String)({" gartenfest"}))
        Assert.True(steps.Count = 0 AndAlso found = 1, found & ": " & String.Join(" | ", texts))
    End Sub

    ''' <summary>Two new contacts registered for one new course, both without invoice (RENR 0): the one
    ''' whose registration is deleted, and another one whose registration must stay.</summary>
    Private Function UninvoicedRegistrations() As (Id As String, Other As String)
        Dim course = AddCourse(Unique("K"))
        Dim other = Contact("Herr", "Otto", Unique("Andere"))
        Dim id = Contact("Frau", "Tina", Unique("Abmeldung"))
        ' The other contact is registered first, then the one whose registration is deleted.
        For Each k In {other, id}
            Execute("INSERT Veranstaltungsteilnehmer (KontaktID,VeranstaltungsID,Anmeldedatum,RENR) VALUES(@p0,@p1,'2025-04-01',0)", k, course)
        Next
        ' Returned as a named tuple so tests read `Id` and `Other`.
        Return (id, other)
    End Function

    <Fact>
    Public Sub Deleting_a_registration_without_invoice_removes_only_that_registration()
        Dim registered = UninvoicedRegistrations()
        Dim id = registered.Id, other = registered.Other
        Dim kontakte = OpenContact(id)
        Click(kontakte, "RadMenuItem6")
        Dim grid = DirectCast(DatabaseTestUi.Part(kontakte, "RadGridView1"), RadGridView)
        ' The row is selected first, then removed from the grid as a user's delete does; the
        ' program asks about number 0, the missing invoice number.
        grid.Rows(0).IsSelected = True
        Dim shown = Answering(Sub() grid.Rows.Remove(grid.Rows(0)))
        Assert.Contains(shown, Function(t) t.Contains("Soll die Nummer 0 wirklich gelöscht werden?"))
        Assert.Equal(0L, Convert.ToInt64(Execute("SELECT COUNT(*) FROM Veranstaltungsteilnehmer WHERE KontaktID=@p0", id)))
        ' Only the chosen contact's registration is deleted; the other contact's registration for
        ' the same course stays.
        Assert.Equal(1L, Convert.ToInt64(Execute("SELECT COUNT(*) FROM Veranstaltungsteilnehmer WHERE KontaktID=@p0", other)))
    End Sub

    <Fact>
    Public Sub The_single_contact_window_deletes_only_the_chosen_registration_without_invoice()
        Dim registered = UninvoicedRegistrations()
        Dim id = registered.Id, other = registered.Other
        _main.Kontaktbearbeitung = id
        Dim steps As New Dictionary(Of String, Action(Of Form)) From {
            {"Kontaktsingle", Sub(f)
                                  Item(f, "RadMenuItem6").PerformClick()
                                  Dim grid = DirectCast(DatabaseTestUi.Part(f, "RadGridView1"), RadGridView)
                                  grid.Rows(0).IsSelected = True
                                  grid.Rows.Remove(grid.Rows(0))
                                  f.Close()
                              End Sub}}
        Dim texts = Answering(Sub() DirectCast(DatabaseTestUi.DefaultForm("Kontaktsingle"), Form).ShowDialog(), steps:=steps)
        Assert.True(texts.Any(Function(t) t.Contains("Soll die Nummer 0 wirklich gelöscht werden?")), String.Join(" | ", texts))
        Assert.Equal(0L, Convert.ToInt64(Execute("SELECT COUNT(*) FROM Veranstaltungsteilnehmer WHERE KontaktID=@p0", id)))
        Assert.Equal(1L, Convert.ToInt64(Execute("SELECT COUNT(*) FROM Veranstaltungsteilnehmer WHERE KontaktID=@p0", other)))
    End Sub

    ' ---------------- events added to a registration's invoice ----------------

    ''' <summary>Opens the invoice of the shown registration and adds the course with the quantity and
    ''' position typed; returns the dialogs' texts.</summary>
    Private Function AddEvent(kontakte As Form, kursNr As String, menge As String, posNr As String) As List(Of String)
        Dim steps As New Dictionary(Of String, Action(Of Form)) From {
            {"VA_Erfassung", Sub(f)
                                 Dim courses = DirectCast(DatabaseTestUi.Part(f, "Artikel_Nr"), RadDropDownList)
                                 ' Selects the course by value in the invoice window's article
                                 ' list; with no match the index is -1.
                                 courses.SelectedIndex = courses.Items.Cast(Of RadListDataItem)().ToList().FindIndex(Function(i) i.Value.ToString() = kursNr)
                                 DatabaseTestUi.Part(f, "Menge").Text = menge
                                 DatabaseTestUi.Part(f, "PosNR").Text = posNr
                                 ' The add button takes quantity and position as typed; the window
                                 ' is closed after it.
                                 DirectCast(DatabaseTestUi.Part(f, "ArtHinzu"), Button).PerformClick()
                                 f.Close()
                             End Sub}}
        Dim grid = DirectCast(DatabaseTestUi.Part(kontakte, "RadGridView1"), RadGridView)
        ' `Ändern` on the first registration opens the invoice window, which the step fills.
        Return Answering(Sub() ClickCell(grid, grid.Rows(0), "Ändern"), steps:=steps)
    End Function

    <Fact>
    Public Sub An_event_named_with_an_apostrophe_is_invoiced_and_added_with_a_comma_quantity()
        Dim id = "", kursNr = ""
        Dim kontakte = Registered(id, kursNr)
        ' Read before `Ändern` makes the invoice and advances the counter.
        _invoiceNumber = Execute("SELECT RNR FROM Verwaltung WHERE ID=1")
        ' The course name is changed to contain an apostrophe before the invoice is made.
        Execute("UPDATE Veranstaltungen SET Veranstaltung=@p1 WHERE KursNr=@p0", kursNr, "Töpfer's Kurs")
        Dim shown = AddEvent(kontakte, kursNr, "1,5", "")
        ' Ordered by position: the invoice line made by `Ändern` first, the added line second.
        Dim invoice = Rows("SELECT Artikeltext,Anzahl,Nettobetrag,Bruttobetrag,Projekt FROM Rechnungen WHERE KontaktID=@p0 ORDER BY PosNR", id)
        Assert.True(invoice.Rows.Count = 2, String.Join(" | ", shown))
        Assert.All(invoice.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal("Töpfer's Kurs", r("Artikeltext")))
        Assert.All(invoice.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal(kursNr & " Töpfer's Kurs", r("Projekt")))
        Assert.Equal(1.5, Convert.ToDouble(invoice.Rows(1)("Anzahl")), 2)
        ' Quantity "1,5" read as 1.5 times the net 40 gives 60, and 60 × 1.19 = 71.4 gross.
        Assert.Equal(60.0, Convert.ToDouble(invoice.Rows(1)("Nettobetrag")), 2)
        Assert.Equal(71.4, Convert.ToDouble(invoice.Rows(1)("Bruttobetrag")), 2)
    End Sub

    <Fact>
    Public Sub Adding_an_event_without_quantity_or_at_a_position_that_is_no_number_asks_for_a_valid_one()
        Dim id = "", kursNr = ""
        Dim kontakte = Registered(id, kursNr)
        _invoiceNumber = Execute("SELECT RNR FROM Verwaltung WHERE ID=1")
        ' No quantity is refused with a message; so is a position that is no number.
        Assert.Contains("Information: Bitte eine gültige Menge eingeben!", AddEvent(kontakte, kursNr, "", ""))
        Assert.Contains("Information: Bitte eine gültige Positionsnummer eingeben!", AddEvent(kontakte, kursNr, "1", "zehn"))
        ' The only invoice row left is the one `Ändern` made; neither refused add stored a line.
        Assert.Equal(1L, Convert.ToInt64(Execute("SELECT COUNT(*) FROM Rechnungen WHERE KontaktID=@p0", id)))
    End Sub

    ' ---------------- the donation filter's lists ----------------

    <Fact>
    Public Sub The_donation_filter_by_donation_type_alone_offers_the_contacts_with_such_a_donation()
        Dim donor = Contact("Frau", "Sara", Unique("Spenderin"))
        Dim other = Contact("Herr", "Olaf", Unique("Ohne"))
        Donation(donor, 15D, New Date(2025, 3, 1))
        Dim kontakte = OpenContact(donor)

        ' The donation type of id 1, which every donation from `Donation` has, is chosen by its
        ' name alone.
        Assert.Empty(Filter(kontakte, "", "", "", ("RadDropDownList1", Execute("SELECT Spendenart FROM Spendenart WHERE id=1").ToString())))
        Dim ids = PickerIds(kontakte)
        Assert.Contains(donor, ids)
        Assert.DoesNotContain(other, ids)
    End Sub

    <Fact>
    Public Sub The_donation_filter_with_dates_and_a_category_offers_only_the_contacts_of_that_category()
        Dim sponsor = Contact("Frau", "Vera", Unique("Sponsorin"))
        Dim other = Contact("Herr", "Kai", Unique("Kunde"))
        Donation(sponsor, 40D, New Date(2025, 5, 1))
        Donation(other, 50D, New Date(2025, 5, 2))
        ' The category comes from the sponsor's further data; the other contact has none.
        Execute("INSERT Sonstigedaten (KontaktID,Landesverband) VALUES(@p0,'Sponsor')", sponsor)
        Dim kontakte = OpenContact(sponsor)

        ' Both contacts donated in the year, so only the category separates them.
        Assert.Empty(Filter(kontakte, "01.01.2025", "31.12.2025", "", ("RadDropDownList5", "Sponsor")))
        Dim ids = PickerIds(kontakte)
        Assert.Contains(sponsor, ids)
        Assert.DoesNotContain(other, ids)
    End Sub

    <Fact>
    Public Sub The_donation_filter_by_facility_with_only_a_bis_date_keeps_the_facility()
        Dim donor = Contact("Frau", "Rita", Unique("Einrichtung"))
        Dim other = Contact("Herr", "Udo", Unique("Ohne"))
        Donation(donor, 25D, New Date(2025, 4, 1))
        Dim kontakte = OpenContact(donor)

        ' The 'bis' date counts only with a 'von' date; the facility counts anyway.
        Assert.Empty(Filter(kontakte, "", "31.12.2025", "", ("RadDropDownList2", Execute("SELECT Name FROM Einrichtung WHERE id=1").ToString())))
        Dim ids = PickerIds(kontakte)
        Assert.Contains(donor, ids)
        Assert.DoesNotContain(other, ids)
    End Sub

End Class
