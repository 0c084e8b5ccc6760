' The lists under „Auswertungen" as the main window's tree opens them, with their export, saved
' filters, charts and the contact they open, against the PELDATEC database the program made itself.
Imports System.Globalization
Imports System.Reflection
Imports System.Windows.Forms
Imports ClosedXML.Excel
Imports Telerik.WinControls.UI

''' <summary>
''' Each test inserts its own rows, with names carrying a random tag, and opens a list by running
''' the main window's tree handler. It then compares the grid with the database views the lists
''' read. The constructor saves the main window's public fields and its open-list flags. Dispose
''' closes the lists, puts the tree, fields and flags back, and deletes every row and saved filter
''' the test made.
''' </summary>
Public Class EvaluationsTests
    Inherits ImportExportTestBase
    Implements IClassFixture(Of PeldaTecDatabaseFixture), IDisposable

    ''' <summary>
    ''' Held as Object so that members such as Auswertung, User, Lizname and Kontaktbearbeitung are
    ''' reached late-bound at run time.
    ''' </summary>
    Private ReadOnly _main As Object
    Private ReadOnly _tree As RadTreeView
    Private ReadOnly _nodes As New List(Of RadTreeNode)
    ''' <summary>
    ''' Every public instance field of the main window as it was before the test, written back in
    ''' Dispose. This keeps values set here, such as User or Kontaktbearbeitung, from reaching the
    ''' next test.
    ''' </summary>
    Private ReadOnly _state As New Dictionary(Of FieldInfo, Object)
    ''' <summary>
    ''' A copy of the open-list flags, made with ToArray, so later changes to the live array leave
    ''' it untouched.
    ''' </summary>
    Private ReadOnly _lists As Boolean()
    ''' <summary>
    ''' Eight hex characters of a new GUID. They go into contact, course and article names, the user
    ''' name and filter names, so assertions can pick out this test's rows and Dispose can find its
    ''' filters by LIKE.
    ''' </summary>
    Private ReadOnly _tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    ''' <summary>
    ''' The main window's Load handler, taken off in the constructor and attached again in Dispose.
    ''' </summary>
    Private ReadOnly _start As EventHandler
    Private ReadOnly _wasVisible As Boolean
    ''' <summary>
    ''' Table name and id of each row Exec inserted, in insertion order. Dispose deletes them from
    ''' last to first.
    ''' </summary>
    Private ReadOnly _made As New List(Of Tuple(Of String, String))

    Public Sub New(fixture As PeldaTecDatabaseFixture)
        _main = DatabaseTestUi.DefaultForm("MainForm1")
        ' Taken before any field is changed below, so the restore in Dispose also undoes Lizname,
        ' Bereich and User.
        For Each field In _main.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public)
            _state(field) = field.GetValue(_main)
        Next
        ' A copy of the flags, not the array itself, because the restored field later gets these
        ' values copied back into it.
        _lists = CType(_main.Auswertung, Boolean()).ToArray()
        ' What MainForm1_Load takes from the login and the configuration.
        _main.Lizname = Trim(UCase(Setting("Alias_Inhalt", "Lizenz")))
        _main.Bereich = "ALLGEMEIN"
        _main.User = "AUSWERTUNG" & _tag.ToUpperInvariant()
        ' The lists open inside the main window, shown here without its start (login, tree, Infoboard).
        _start = DirectCast([Delegate].CreateDelegate(GetType(EventHandler), _main, "MainForm1_Load"), EventHandler)
        RemoveHandler DirectCast(_main, Form).Load, _start
        _wasVisible = _main.Visible
        _main.Show()
        ' Pumps pending messages so the window is shown and its controls exist before the tree is
        ' read and rebuilt.
        Application.DoEvents()
        ' The tree as MainForm1_Load builds it: the top nodes, the lists below „Auswertungen".
        _tree = DirectCast(DatabaseTestUi.Part(_main, "RadTreeView1"), RadTreeView)
        ' The existing top nodes are kept in order, so Dispose can put the same node objects back.
        _nodes.AddRange(_tree.Nodes.Cast(Of RadTreeNode)())
        _tree.Nodes.Clear()
        For Each name In {"Kontakte", "Personal", "Textverarbeitung", "KI-Assistent", "Auswertungen", "Verwaltung", "Import/Export"}
            _tree.Nodes.Add(New RadTreeNode(name))
        Next
        ' The list nodes are looked up by Name, here and in ClickNode.
        Dim lists = _tree.Nodes.Cast(Of RadTreeNode)().First(Function(n) n.Name = "Auswertungen")
        ' Inserted at positions 0 to 19, so the children stay in order Auswertungslink1 to
        ' Auswertungslink20. These are the names Open also uses to find each list's default
        ' window.
        For n = 1 To 20
            lists.Nodes.Insert(n - 1, New RadTreeNode("Auswertungslink" & n))
        Next
    End Sub

    ''' <summary>
    ''' Order matters: the list windows close first while their flags are still read, then the tree,
    ''' fields and flags are restored, and the database rows go last.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For n = 1 To 20
            ' A True flag marks a list window the test opened. It is cleared and that default
            ' window closed, so the next test opens a fresh one.
            If _main.Auswertung(n) Then
                _main.Auswertung(n) = False
                DirectCast(DatabaseTestUi.DefaultForm("Auswertungslink" & n), Form).Close()
            End If
        Next
        _tree.Nodes.Clear()
        For Each node In _nodes
            _tree.Nodes.Add(node)
        Next
        ' This restores the original array reference along with every other public field. The copy
        ' below then writes the saved flags into that same array.
        For Each field In _state
            field.Key.SetValue(_main, field.Value)
        Next
        Array.Copy(_lists, CType(_main.Auswertung, Boolean()), _lists.Length)
        If Not _wasVisible Then _main.Hide()
        AddHandler DirectCast(_main, Form).Load, _start
        ' The rows made here, newest first, and the filters saved under this test's names.
        For i = _made.Count - 1 To 0 Step -1
            Execute("DELETE FROM " & _made(i).Item1 & " WHERE id=@p0", _made(i).Item2)
        Next
        ' Filter names are saved as "alias - name" with the tag inside the name, so wrapping the
        ' tag in % matches all of them.
        Execute("DELETE FROM Benutzerfilter WHERE Filtername LIKE @p0", "%" & _tag & "%")
    End Sub

    ' ---------------- data ----------------

    ''' <summary>Runs one statement; returns the id an INSERT made (the row goes again when the test ends).</summary>
    Private Function Exec(sql As String, ParamArray values() As Object) As String
        ' A new connection per call. LAST_INSERT_ID belongs to the connection, so the id has to be
        ' read on this one before it closes.
        Using con = Connection()
            Dim cmd As New Devart.Data.MySql.MySqlCommand(sql, con)
            For i = 0 To values.Length - 1
                ' Values bind by position as @p0, @p1 and so on, so the SQL has to name its
                ' parameters that way.
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
            ' Read after every statement, but only INSERT ids are recorded. For other statements
            ' the value is not an id of a row they made.
            Dim id = New Devart.Data.MySql.MySqlCommand("SELECT LAST_INSERT_ID()", con).ExecuteScalar().ToString()
            ' The table is the second word of the statement, which works because these INSERTs are
            ' written as "INSERT Table (…" without INTO. For example "INSERT Spenden (…" records
            ' ("Spenden", id).
            If sql.StartsWith("INSERT ") Then _made.Add(Tuple.Create(sql.Split(" "c)(1), id))
            Return id
        End Using
    End Function

    ''' <summary>
    ''' Runs through the base class's Execute and turns NULL or no result into "". Other values
    ''' become invariant text, so they compare directly with the grid texts from AsText.
    ''' </summary>
    Private Shared Function Scalar(sql As String, ParamArray values() As Object) As String
        Dim result = Execute(sql, values)
        Return If(result Is Nothing OrElse TypeOf result Is DBNull, "", Convert.ToString(result, CultureInfo.InvariantCulture))
    End Function

    ''' <summary>
    ''' An empty firm makes a private contact addressed as "Frau", otherwise "Firma". A missing
    ''' facility is stored as NULL. The address and email are fixed, and the new contact id is
    ''' returned.
    ''' </summary>
    Private Function Contact(firma As String, vorname As String, name As String, Optional status As String = "aktiv", Optional einrichtung As Object = Nothing) As String
        Return Exec("INSERT Kontaktliste (Anr_Titel, Vorname, Name, Firma, Firma_Zusatz, Adresse, PLZ, Ort, Land, Email, Status, Angeh_EinrichtungID) VALUES (@p0, @p1, @p2, @p3, '', 'Hauptstraße 5', '12345', 'Musterstadt', 'Deutschland', 'post@example.org', @p4, @p5)",
                    If(firma = "", "Frau", "Firma"), vorname, name, firma, status, If(einrichtung, CObj(DBNull.Value)))
    End Function

    ''' <summary>
    ''' Defaults to facility 1 and campaign 1 and marks the donation as paid. Purpose, payment
    ''' method and kind are fixed to ids 1, 2 and 1, so the donation joins existing lookup rows.
    ''' </summary>
    Private Function Donation(kontaktId As String, betrag As Decimal, tag As Date, Optional einrichtung As Object = 1, Optional bemerkungen As String = "", Optional kampagne As Integer = 1) As String
        Return Exec("INSERT Spenden (KontaktID, KampagnenID, Betrag, Bezahlt, Tag_der_Zuwendung, SpendenzweckID, ZahlungsmethodeID, SpendenartID, Bemerkungen, EinrichtungID) VALUES (@p0, @p1, @p2, 1, @p3, 1, 2, 1, @p4, @p5)",
                    kontaktId, kampagne, betrag, tag, bemerkungen, einrichtung)
    End Function

    ' ---------------- the windows ----------------

    ''' <summary>Selects the node below „Auswertungen" as a click on it does.</summary>
    Private Sub ClickNode(name As String)
        ' Runs the tree's SelectedNodeChanged handler of the main window with this node in the
        ' event args, reached by name through DatabaseTestUi.Invoke.
        Dim lists = _tree.Nodes.Cast(Of RadTreeNode)().First(Function(x) x.Name = "Auswertungen")
        Dim node = lists.Nodes.Cast(Of RadTreeNode)().First(Function(x) x.Name = name)
        DatabaseTestUi.Invoke(_main, "RadTreeView1_SelectedNodeChanged", _tree, New RadTreeViewEventArgs(node))
    End Sub

    ''' <summary>Clicks the list's node in the main window's tree; returns the window it opened.</summary>
    Private Function Open(n As Integer) As Form
        ' Opening a list must show no dialog at all. Any message box noted by Dialogs fails the
        ' test here.
        Dim shown = Dialogs(Sub() ClickNode("Auswertungslink" & n))
        Assert.Empty(shown)
        ' The window comes back as the default instance named after the node. It has to be visible
        ' and placed inside the main window as MDI child.
        Dim list = DirectCast(DatabaseTestUi.DefaultForm("Auswertungslink" & n), Form)
        Assert.True(list.Visible)
        Assert.Same(_main, list.MdiParent)
        Return list
    End Function

    Private Shared Function Grid(list As Form) As RadGridView
        ' The number after the prefix gives the grid's name as RadGridView plus 9 more. For
        ' example "Auswertungslink4" parses to 4, so the grid is RadGridView13.
        Dim n = CInt(list.Name.Substring("Auswertungslink".Length))
        Return DirectCast(DatabaseTestUi.Part(list, "RadGridView" & (9 + n)), RadGridView)
    End Function

    ''' <summary>The rows the grid shows, as text by column name.</summary>
    Private Shared Function RowsOf(list As Form) As List(Of Dictionary(Of String, String))
        Dim g = Grid(list)
        ' ChildRows are the rows as the grid presents them after its filters and sorting. That is
        ' why the filter tests count rows here. Only data columns are taken, so the pencil command
        ' column drops out. The keys ignore case, so "ID" and "id" both work.
        Return g.ChildRows.Cast(Of GridViewRowInfo)().Select(
            Function(r) g.Columns.Cast(Of GridViewColumn)().Where(Function(c) TypeOf c Is GridViewDataColumn).ToDictionary(
                Function(c) c.Name, Function(c) AsText(r.Cells(c.Name).Value), StringComparer.OrdinalIgnoreCase)).ToList()
    End Function

    ''' <summary>
    ''' NULL becomes "" and dates are cut to yyyy-MM-dd. Numbers use invariant text, so 309.4 stays
    ''' "309.4", and a decimal keeps its scale: 222.0000 reads "222.0000".
    ''' </summary>
    Private Shared Function AsText(v As Object) As String
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
        If TypeOf v Is Date Then Return CDate(v).ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    Private Shared Sub Click(owner As Object, item As String)
        ' The menu item is found as a property by its name, public or not, and clicked through its
        ' RadItem.
        DirectCast(owner.GetType().GetProperty(item, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(owner), Telerik.WinControls.RadItem).PerformClick()
    End Sub

    ''' <summary>
    ''' Runs the action; each modal dialog it opens is first offered to answer (which returns True when
    ''' it dealt with it), else its texts are noted and it is confirmed. Returns the noted texts.
    ''' </summary>
    Private Shared Function Dialogs(action As Action, Optional answer As Func(Of Form, Boolean) = Nothing) As List(Of String)
        ' A modal dialog opened inside action runs its own message loop, which blocks action. This
        ' WinForms timer ticks on the UI thread inside that loop, so the handler can answer the
        ' dialog while action waits.
        Dim texts As New List(Of String)
        Dim busy As Boolean
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' Answering or confirming can open the next modal dialog, whose loop ticks this
                ' timer again. The flag stops a nested tick while the outer one still works
                ' through its list.
                If busy Then Return
                busy = True
                ' ToList takes a snapshot, because closing dialogs changes OpenForms during the
                ' loop.
                For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToList()
                    If answer IsNot Nothing AndAlso answer(dialog) Then Continue For
                    ' Caption and the texts of all controls, joined with spaces, so assertions can
                    ' look for a message by a part of it.
                    texts.Add(dialog.Text & ": " & String.Join(" ", DatabaseTestUi.AllControls(dialog).Select(Function(c) c.Text)))
                    Dim ok = DatabaseTestUi.AllControls(dialog).OfType(Of Button)().FirstOrDefault(Function(b) b.Name = "But_OK")
                    ' The dialog's own OK button is preferred. Without one, setting DialogResult
                    ' ends the modal loop with OK, and a dialog still showing after that is
                    ' closed.
                    If ok IsNot Nothing Then ok.PerformClick() Else dialog.DialogResult = DialogResult.OK
                    If dialog.Visible Then dialog.Close()
                Next
                busy = False
            End Sub
        timer.Start()
        Try
            action()
        Finally
            ' Stopped in Finally, so a failing action leaves no timer ticking into later tests.
            timer.Stop()
            timer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>Answers the name prompt („Filtername") with the next of the given names.</summary>
    Private Shared Function Names(ParamArray entered() As String) As Func(Of Form, Boolean)
        ' Each name prompt takes the next name in order. When the first name clashes and the
        ' program asks again, the second name is entered. Other dialogs return False and fall
        ' through to Dialogs' default handling.
        Dim queue As New Queue(Of String)(entered)
        Return Function(dialog)
                   If TypeOf dialog IsNot PeldaTec.InputBox Then Return False
                   DatabaseTestUi.Part(dialog, "VTextBox1").Text = queue.Dequeue()
                   DirectCast(DatabaseTestUi.Part(dialog, "But_OK"), Button).PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>Picks the entry with this text in the filter selection and confirms it.</summary>
    Private Shared Function Pick(entry As String) As Func(Of Form, Boolean)
        Return Function(dialog)
                   If TypeOf dialog IsNot PeldaTec.InputBoxFilter Then Return False
                   ' FindStringExact gives -1 for a missing text, so a name not in the selection
                   ' leaves nothing selected before OK is clicked.
                   Dim list = DirectCast(DatabaseTestUi.Part(dialog, "RadDropDownList1"), ComboBox)
                   list.SelectedIndex = list.FindStringExact(entry)
                   DirectCast(DatabaseTestUi.Part(dialog, "But_OK"), Button).PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>Runs the action; returns how many print previews it showed (each is closed).</summary>
    Private Shared Function Previews(action As Action) As Integer
        ' Every print preview is counted and closed. Any other dialog is noted by Dialogs and
        ' fails the Assert.Empty below.
        Dim count = 0
        Dim others = Dialogs(action,
                             Function(dialog)
                                 If TypeOf dialog IsNot RadPrintPreviewDialog Then Return False
                                 count += 1
                                 dialog.Close()
                                 Return True
                             End Function)
        Assert.Empty(others)
        Return count
    End Function

    ''' <summary>Runs the pencil („Ändern") of the row whose column has this value, as its click does.</summary>
    Private Shared Function Pencil(list As Form, column As String, value As String, whileOpen As Action(Of Form)) As List(Of String)
        ' The row is found by the text of the given column. The grid column is looked up first so
        ' its exact Name is used on the cells.
        Dim g = Grid(list)
        Dim name = g.Columns(column).Name
        Dim row = g.ChildRows.Cast(Of GridViewRowInfo)().First(Function(r) AsText(r.Cells(name).Value) = value)
        Dim pencilColumn = g.Columns.Cast(Of GridViewColumn)().First(Function(c) c.HeaderText = "Ändern")
        ' Each window names its command-cell handler after its own grid. The first non-public
        ' instance method ending in "_CommandCellClick" is taken and called with the pencil cell
        ' of that row.
        Dim handler = list.GetType().GetMethods(BindingFlags.Instance Or BindingFlags.NonPublic).First(Function(m) m.Name.EndsWith("_CommandCellClick"))
        Return Dialogs(Sub() DatabaseTestUi.Invoke(list, handler.Name, g, New GridViewCellEventArgs(row, pencilColumn, Nothing)),
                       Function(dialog)
                           ' Only the contact window is handed to whileOpen and then closed. Other
                           ' dialogs are noted and returned for the caller to check.
                           If TypeOf dialog IsNot PeldaTec.Kontaktsingle Then Return False
                           whileOpen(dialog)
                           dialog.Close()
                           Return True
                       End Function)
    End Function

    Private Function Title(n As Integer, count As String) As String
        ' The list's alias from the settings plus the row count in brackets. For an alias A and
        ' count "12" this gives "A (12)".
        Return Setting("Alias_Inhalt", "Auswertungslink" & n) & " (" & count & ")"
    End Function

    ' ---------------- one test per list ----------------

    <Fact>
    Public Sub Firm_donations_are_listed_under_Firmenspenden_and_private_ones_under_Privatspenden()
        ' An empty first name with a firm gives a firm contact. The next line, with no firm, gives
        ' a private one.
        Dim firm = Contact("Stiftung " & _tag, "", "Kaiser")
        Dim person = Contact("", "Erika", "Privat " & _tag)
        Donation(firm, 500D, New Date(2025, 3, 1))
        Donation(firm, 250D, New Date(2024, 5, 10))
        Donation(person, 75D, New Date(2025, 12, 24))

        Dim firms = Open(1)
        ' The title counts every row of the view, not only this test's, so the expected count is
        ' read from the view at run time.
        Assert.Equal(Title(1, Scalar("SELECT COUNT(*) FROM Firmenspenderabfrage")), Grid(firms).TitleText)
        Dim rows = RowsOf(firms).Where(Function(r) r("KontaktNr") = firm).ToList()
        ' Newest donation first.
        Assert.Equal({"500", "250"}, rows.Select(Function(r) r("Betrag")))
        Assert.Equal("Stiftung " & _tag, rows(0)("Firma"))
        Assert.Equal("2025-03-01", rows(0)("Tag_der_Zuwendung"))
        Assert.DoesNotContain(RowsOf(firms), Function(r) r("KontaktNr") = person)

        Dim persons = Open(2)
        ' Opening the second list hides the first one.
        Assert.False(firms.Visible)
        Assert.Equal(Title(2, Scalar("SELECT COUNT(*) FROM Spenderabfrage")), Grid(persons).TitleText)
        Dim row = Assert.Single(RowsOf(persons), Function(r) r("KontaktNr") = person)
        ' The name column reads "Name,  Vorname" with a comma and two spaces.
        Assert.Equal("Privat " & _tag & ",  Erika", row("Name"))
        Assert.Equal("75", row("Betrag"))
        Assert.DoesNotContain(RowsOf(persons), Function(r) r("KontaktNr") = firm)
    End Sub

    <Fact>
    Public Sub Teilnehmer_Kurse_lists_each_registration_with_course_and_participant()
        Dim person = Contact("", "Hans", "Teilnehmer " & _tag)
        ' The course's own contact is 0. The course number carries the tag, so the registration
        ' can be checked by it.
        Dim course = Exec("INSERT Veranstaltungen (Veranstaltung, KontaktID, Ort, Beginn, Ende, KursNr, Status) VALUES (@p0, 0, 'Musterstadt', @p1, @p2, @p3, 'aktiv')",
                          "Grundkurs " & _tag, New Date(2026, 11, 2), New Date(2026, 11, 3), "K-" & _tag)
        Exec("INSERT Veranstaltungsteilnehmer (KontaktID, VeranstaltungsID, Anmeldedatum, RENR) VALUES (@p0, @p1, @p2, 0)", person, course, New Date(2026, 10, 1))

        Dim list = Open(3)
        Assert.Equal(Title(3, Scalar("SELECT COUNT(*) FROM Veranstaltungsteilnehmerabfrage")), Grid(list).TitleText)
        Dim row = Assert.Single(RowsOf(list), Function(r) r("KontaktID") = person)
        Assert.Equal("K-" & _tag, row("KursNr"))
        Assert.Equal("Grundkurs " & _tag, row("Veranstaltung"))
        Assert.Equal(course, row("VeranstaltungsID"))
        Assert.Equal("Hans", row("Vorname"))
        Assert.Equal("2026-10-01", row("Anmeldedatum"))
    End Sub

    <Fact>
    Public Sub Rechnungsliste_shows_one_row_per_invoice_with_its_total()
        Dim firm = Contact("Rechnungsfirma " & _tag, "", "Kunde")
        ' An invoice number from 700000000 to 799999998, drawn by the database, so it is unlikely
        ' to meet an existing invoice.
        Dim number = 700000000L + CLng(Scalar("SELECT FLOOR(RAND() * 99999999)"))
        ' Two positions of one invoice with gross 71.4 and 238.0. The list must show one row whose
        ' total is 71.4 + 238.0 = 309.4.
        For Each pos In {New Object() {10, 71.4}, New Object() {20, 238.0}}
            Exec("INSERT Rechnungen (KontaktID, RENR, PosNR, `Artikel-Nr`, Datum, Artikeltext, Anzahl, Einzelpreis, MWST, Nettobetrag, Bruttobetrag, Bezahlt, ANR, Projekt) VALUES (@p0, @p1, @p2, 'A-1', @p3, 'Position', 1, 1, 19, 1, @p4, 0, 0, @p5)",
                 firm, number, pos(0), New Date(2026, 11, 20), pos(1), "Projekt " & _tag)
        Next

        Dim list = Open(4)
        Assert.Equal(Title(4, Scalar("SELECT COUNT(*) FROM Rechnungsliste")), Grid(list).TitleText)
        Dim row = Assert.Single(RowsOf(list), Function(r) r("RENR") = number.ToString())
        Assert.Equal(firm, row("KontaktID"))
        Assert.Equal("309.4", row("Rechnungsbetrag"))
        Assert.Equal("Projekt " & _tag, row("Projekt"))
        ' Compared after trimming; the recipient joins the firm and the name with one space.
        Assert.Equal("Rechnungsfirma " & _tag & " Kunde", Trim(row("ReEmpf")))
    End Sub

    ''' <summary>A member with fee, further data and bank details.</summary>
    Private Function Member(name As String, beitrag As Decimal, letzte As Date, naechste As Date, zahlungsweise As String, austritt As Object, Optional status As String = "aktiv") As String
        ' A contact with a yearly membership, further data and bank details, each row recorded by
        ' Exec for deletion. A missing leave date is stored as NULL.
        Dim id = Contact("", "Mia", name)
        Exec("INSERT Mitgliedsbeitraege (KontaktID, Mitgliedsart, Beitrag, Bezahlt, Letzte_Zahlung, Naechste_Zahlung, Zahlung_Zeitraum, Status) VALUES (@p0, 'Mitglied', @p1, 1, @p2, @p3, 'jährlich', @p4)",
             id, beitrag, letzte, naechste, status)
        Exec("INSERT Sonstigedaten (KontaktID, Geburtsdatum, Landesverband, Arbeitskreis, Eintrittsdatum, Austrittsdatum, Zeitung) VALUES (@p0, @p1, 'Nord', 'Jugend', @p2, @p3, 1)",
             id, New Date(1970, 4, 12), New Date(2020, 1, 1), If(austritt, CObj(DBNull.Value)))
        Exec("INSERT Bankdaten (KontaktID, Kontoinhaber, Zahlungsweise, IBAN, Mandat, Mandat_vom) VALUES (@p0, @p1, @p2, 'DE02120300000000202051', 'M-1', @p3)",
             id, "Mia " & name, zahlungsweise, New Date(2020, 1, 1))
        Return id
    End Function

    <Fact>
    Public Sub Mitgliederliste_shows_the_active_memberships_with_the_members_data()
        ' Both members are due next month; only the status of the membership differs, active
        ' against "inaktiv".
        Dim active = Member("Aktiv " & _tag, 60D, New Date(2026, 1, 15), Date.Today.AddMonths(1), "Lastschrift", Nothing)
        Dim ended = Member("Beendet " & _tag, 30D, New Date(2025, 1, 15), Date.Today.AddMonths(1), "Lastschrift", Nothing, "inaktiv")

        Dim list = Open(5)
        Assert.Equal(Title(5, Scalar("SELECT COUNT(*) FROM Mitgliederliste")), Grid(list).TitleText)
        Dim row = Assert.Single(RowsOf(list), Function(r) r("KontaktID") = active)
        Assert.Equal("Aktiv " & _tag & ",  Mia", row("Empf"))
        Assert.Equal("60", row("Beitrag"))
        Assert.Equal("2020-01-01", row("Eintrittsdatum"))
        Assert.Equal("Nord", row("Landesverband"))
        Assert.DoesNotContain(RowsOf(list), Function(r) r("KontaktID") = ended)
    End Sub

    <Fact>
    Public Sub Membership_lists_select_leavers_direct_debits_fee_invoices_and_standing_donations()
        ' The direct-debit member has no leave date. The invoiced one pays 120 a year by invoice
        ' and leaves in 16 days.
        Dim debit = Member("Lastschrift " & _tag, 60D, New Date(2026, 1, 15), Date.Today.AddMonths(1), "Lastschrift", Nothing)
        Dim invoiced = Member("Rechnung " & _tag, 120D, Date.Today.AddMonths(-6), Date.Today.AddMonths(6), "Rechnung", Date.Today.AddDays(16))
        ' Node, view, the members the list holds and those it leaves out.
        Dim expected = {
            New Object() {8, "Austrittsliste", invoiced, debit},
            New Object() {9, "Beitragseinzugsliste", debit, invoiced},
            New Object() {10, "Beitragsrechnungsliste", invoiced, debit},
            New Object() {12, "Dauerspendenliste", debit, Nothing},
            New Object() {17, "Dauerspendenliste", invoiced, Nothing}}
        ' Lists 12 and 17 both count from Dauerspendenliste. A Nothing in the last slot skips the
        ' check for a member left out.
        For Each e In expected
            Dim list = Open(CInt(e(0)))
            Assert.Equal(Title(CInt(e(0)), Scalar("SELECT COUNT(*) FROM " & CStr(e(1)))), Grid(list).TitleText)
            Dim rows = RowsOf(list)
            Assert.Single(rows, Function(r) r("KontaktID") = CStr(e(2)))
            If e(3) IsNot Nothing Then Assert.DoesNotContain(rows, Function(r) r("KontaktID") = CStr(e(3)))
        Next
        ' List 17 was opened last in the loop, so its default window still holds the rows. There
        ' the amount is the fee of 120 and the name reads "Vorname Name".
        Dim standing = RowsOf(DirectCast(DatabaseTestUi.DefaultForm("Auswertungslink17"), Form)).First(Function(r) r("KontaktID") = invoiced)
        Assert.Equal("120", standing("Betrag"))
        Assert.Equal("Mia Rechnung " & _tag, standing("Name"))
    End Sub

    <Fact>
    Public Sub Sales_lists_split_invoice_positions_into_articles_and_training_items()
        Dim firm = Contact("Käufer " & _tag, "", "Kunde")
        Dim article = "V-" & _tag
        ' The article's two positions add to 3 + 2 = 5 pieces and 71.4 + 47.6 = 119 gross in 2023.
        ' The TEILNEHMER position must appear only in the training list.
        For Each pos In {New Object() {article, "Handbuch " & _tag, 3, 71.4}, New Object() {article, "Handbuch " & _tag, 2, 47.6}, New Object() {"TEILNEHMER", "Kursgebühr", 2, 238.0}}
            Exec("INSERT Rechnungen (KontaktID, RENR, PosNR, `Artikel-Nr`, Datum, Artikeltext, Anzahl, Einzelpreis, MWST, Nettobetrag, Bruttobetrag, Bezahlt, ANR) VALUES (@p0, 1, 10, @p1, @p2, @p3, @p4, 1, 19, 1, @p5, 0, 0)",
                 firm, pos(0), New Date(2023, 6, 1), pos(1), pos(2), pos(3))
        Next

        Dim sales = Open(6)
        Assert.Equal(Title(6, Scalar("SELECT COUNT(*) FROM Verkaufsstatistik")), Grid(sales).TitleText)
        Dim row = Assert.Single(RowsOf(sales), Function(r) r("Artikel-Nr") = article)
        Assert.Equal("2023", row("Jahr"))
        Assert.Equal("5", row("Menge"))
        Assert.Equal("119", row("Umsatz"))
        Assert.DoesNotContain(RowsOf(sales), Function(r) r("Artikel-Nr") = "TEILNEHMER")

        Dim training = Open(7)
        Assert.Equal(Title(7, Scalar("SELECT COUNT(*) FROM Umsatzstatistik_Ausbildung")), Grid(training).TitleText)
        row = Assert.Single(RowsOf(training), Function(r) r("Artikel-Nr") = "TEILNEHMER" AndAlso r("Jahr") = "2023")
        ' Every TEILNEHMER position of 2023 in the database adds to this row, so the expected sum
        ' is read from the table.
        Assert.Equal(Scalar("SELECT SUM(Bruttobetrag) FROM Rechnungen WHERE `Artikel-Nr`='TEILNEHMER' AND YEAR(Datum)=2023"), row("Umsatz"))
        Assert.DoesNotContain(RowsOf(training), Function(r) r("Artikel-Nr") = article)
    End Sub

    <Fact>
    Public Sub Lagerliste_shows_each_articles_stock_and_its_purchase_value()
        ' Article numbers from 800000000 upward, drawn the same way as the invoice numbers above.
        Dim number = 800000000L + CLng(Scalar("SELECT FLOOR(RAND() * 99999999)"))
        Exec("INSERT Artikel (ArtNr, Lager, Artikelname, Einheit, `VK-Preis`, `EK-Preis`, Produktgruppe, MWST) VALUES (@p0, 12, @p1, 'Stk', 39.90, 18.50, 'Material', 19)", number, "Verbandkasten " & _tag)

        Dim list = Open(11)
        ' More follows the count after " - ", so only the start of the title is compared.
        Assert.StartsWith(Title(11, Scalar("SELECT COUNT(*) FROM Lagerliste")) & " - ", Grid(list).TitleText)
        Dim row = Assert.Single(RowsOf(list), Function(r) r("ArtNr") = number.ToString())
        Assert.Equal("Verbandkasten " & _tag, row("Artikelname"))
        Assert.Equal("12", row("Lager"))
        ' Stock 12 times purchase price 18.50 gives 222, shown with four decimals.
        Assert.Equal("222.0000", row("EK-Gesamt"))
    End Sub

    ''' <summary>The rows the chart of the window draws (its data source), as "Jahr=Summe" or "Periode=Summe".</summary>
    Private Shared Function ChartData(list As Form, chart As String, category As String) As List(Of String)
        ' The chart's data source is a BindingSource over DataRowViews. Each row gives its
        ' category column and its "Summe" column as text.
        Dim view = CType(CType(DatabaseTestUi.Part(list, chart), RadChartView).DataSource, BindingSource)
        Return view.Cast(Of DataRowView)().Select(Function(r) AsText(r(category)) & "=" & AsText(r("Summe"))).ToList()
    End Function

    <Fact>
    Public Sub Spendenstatistik_sums_the_donations_per_year_also_for_one_facility_and_prints_its_chart()
        Dim facility = "Einrichtung " & _tag
        Dim facilityId = Exec("INSERT Einrichtung (Name, Beschreibung, Status) VALUES (@p0, 'Test', 'aktiv')", facility)
        Dim person = Contact("", "Sina", "Statistik " & _tag)
        Donation(person, 40D, New Date(2021, 3, 1), facilityId)
        Donation(person, 60D, New Date(2022, 5, 1), facilityId)
        Donation(person, 15D, New Date(2022, 9, 1), facilityId)
        Dim list = Open(13)
        ' This title counts distinct donation years after 1900, not donation rows.
        Dim all = Scalar("SELECT COUNT(DISTINCT YEAR(Tag_der_Zuwendung)) FROM Spenden WHERE YEAR(Tag_der_Zuwendung) > 1900")
        Assert.Equal(Title(13, all), Grid(list).TitleText)
        Dim year2022 = RowsOf(list).Single(Function(r) r("Jahr") = "2022")
        ' Before a facility is chosen, the 2022 row sums every donation of that year in the
        ' database.
        Assert.Equal(Scalar("SELECT SUM(Betrag) FROM Spenden WHERE YEAR(Tag_der_Zuwendung)=2022"), year2022("Summe"))

        Dim choice = DirectCast(DatabaseTestUi.Part(list, "RadDropDownList2"), ComboBox)
        ' Choosing the new facility narrows grid and chart to its donations: 40 in 2021 and 60 +
        ' 15 = 75 in 2022.
        choice.SelectedIndex = choice.FindStringExact(facility)
        Assert.Equal({"2021=40", "2022=75"}, RowsOf(list).Select(Function(r) r("Jahr") & "=" & r("Summe")))
        Assert.Equal({"2021=40", "2022=75"}, ChartData(list, "RadChartView1", "Jahr"))

        ' The print item must show exactly one preview and no other dialog.
        Assert.Equal(1, Previews(Sub() Click(list, "RadMenuItem4")))
    End Sub

    <Fact>
    Public Sub Monthly_statistics_sum_the_donations_of_the_last_two_years_per_month_and_print_their_chart()
        Dim facility = "Monate " & _tag
        Dim facilityId = Exec("INSERT Einrichtung (Name, Beschreibung, Status) VALUES (@p0, 'Test', 'aktiv')", facility)
        Dim person = Contact("", "Tom", "Monat " & _tag)
        ' The first of the current month. The two donations dated on it add to 20 + 5 = 25, and
        ' the one three months back gives 30.
        Dim thisMonth = New Date(Date.Today.Year, Date.Today.Month, 1)
        Donation(person, 20D, thisMonth, facilityId)
        Donation(person, 5D, thisMonth, facilityId)
        Donation(person, 30D, thisMonth.AddMonths(-3), facilityId)
        ' Older than the 24 months the list shows.
        Donation(person, 99D, thisMonth.AddMonths(-24), facilityId)
        Dim list = Open(14)
        Dim choice = DirectCast(DatabaseTestUi.Part(list, "RadDropDownList2"), ComboBox)
        choice.SelectedIndex = choice.FindStringExact(facility)
        Dim earlier = thisMonth.AddMonths(-3)
        ' Rows oldest first as "Monat/Jahr=Summe". The chart's Periode column is expected to read
        ' the same month/year text.
        Dim expected = {earlier.Month & "/" & earlier.Year & "=30", thisMonth.Month & "/" & thisMonth.Year & "=25"}
        Assert.Equal(expected, RowsOf(list).Select(Function(r) r("Monat") & "/" & r("Jahr") & "=" & r("Summe")))
        Assert.Equal(expected, ChartData(list, "RadChartView2", "Periode"))

        Assert.Equal(1, Previews(Sub() Click(list, "RadMenuItem4")))
    End Sub

    <Fact>
    Public Sub Spendenaufrufe_lists_the_donations_with_a_remark_for_a_facility()
        Dim person = Contact("", "Ute", "Aufruf " & _tag)
        ' Only the donation with a remark and facility 1 is expected in the list. The one without
        ' a remark and the one with facility 0 must not add a row for this contact.
        Dim answered = Donation(person, 80D, New Date(2026, 12, 1), 1, "Weihnachtsaufruf " & _tag)
        Dim unremarked = Donation(person, 10D, New Date(2026, 12, 2), 1, "")
        Dim noFacility = Donation(person, 20D, New Date(2026, 12, 3), 0, "Ohne Einrichtung " & _tag)

        Dim list = Open(15)
        ' This title is the bare alias with no count, so the rows are counted against the view
        ' below.
        Assert.Equal(Setting("Alias_Inhalt", "Auswertungslink15"), Grid(list).TitleText)
        Dim rows = RowsOf(list)
        Assert.Equal(CInt(Scalar("SELECT COUNT(*) FROM Spendenaufrufe")), rows.Count)
        Dim row = Assert.Single(rows, Function(r) r("KontaktID") = person)
        Assert.Equal(answered, row("id"))
        ' The name is built as salutation, first name and name, and Contact gave a private person
        ' "Frau".
        Assert.Equal("Frau Ute Aufruf " & _tag, row("Name"))
        Assert.Equal("80", row("Betrag"))
        Assert.Equal("Weihnachtsaufruf " & _tag, row("Bemerkungen"))
    End Sub

    <Fact>
    Public Sub Kontaktliste_lists_the_active_and_blocked_contacts()
        Dim active = Contact("", "Ada", "Aktiv " & _tag)
        Dim blocked = Contact("", "Bea", "Gesperrt " & _tag, "gesperrt")
        Dim deleted = Contact("", "Cem", "Geloescht " & _tag, "gelöscht")

        Dim list = Open(16)
        ' The title counts active and blocked contacts only, so a deleted contact adds nothing.
        Assert.Equal(Title(16, Scalar("SELECT COUNT(*) FROM Kontaktliste WHERE Status='aktiv' OR Status='gesperrt'")), Grid(list).TitleText)
        Dim rows = RowsOf(list)
        Assert.Equal("Ada", Assert.Single(rows, Function(r) r("id") = active)("Vorname"))
        Assert.Equal("gesperrt", Assert.Single(rows, Function(r) r("id") = blocked)("Status"))
        Assert.DoesNotContain(rows, Function(r) r("id") = deleted)
    End Sub

    <Fact>
    Public Sub The_placeholder_lists_open_with_their_empty_grid()
        For Each n In {18, 19}
            Dim list = Open(n)
            ' Lists 18 and 19 show the count 0 in their title and have no rows.
            Assert.Equal(Title(n, "0"), Grid(list).TitleText)
            Assert.Equal(0, Grid(list).RowCount)
        Next
    End Sub

    <Fact>
    Public Sub PLZ_Suche_hands_the_configured_address_to_the_desktops_opener()
        Dim address = Setting("docpath", "Auswertungslink20")
        Try
            SetSetting("docpath", "Auswertungslink20", "https://plz.example/suche?ort=" & _tag)
            Dim shown As List(Of String) = Nothing
            ' DatabaseTestUi.Opened reports what was handed to the desktop's opener. The node must
            ' open the configured address and show no dialog.
            Assert.Equal("https://plz.example/suche?ort=" & _tag, DatabaseTestUi.Opened(Sub() shown = Dialogs(Sub() ClickNode("Auswertungslink20"))))
            Assert.Empty(shown)
            ' No window of its own.
            Assert.False(_main.Auswertung(20))
        Finally
            ' The saved address is written back even if an assertion fails.
            SetSetting("docpath", "Auswertungslink20", address)
        End Try
    End Sub

    ' ---------------- the rules the lists rest on ----------------

    <Fact>
    Public Sub Export_writes_xlsx_and_csv_named_by_alias_and_time_holding_the_rows_shown()
        Dim folder = Path.Combine(Path.GetTempPath(), "export-" & _tag) & "/"
        Dim exportpfad = Setting("docpath", "Exportpfad")
        Dim firm = Contact("Exportfirma " & _tag, "", "Kunde")
        For Each number In {1, 2}
            ' Two invoices of one firm with gross 100 and 200, both with the tagged project,
            ' numbered from 900000000 upward.
            Exec("INSERT Rechnungen (KontaktID, RENR, PosNR, `Artikel-Nr`, Datum, Artikeltext, Anzahl, Einzelpreis, MWST, Nettobetrag, Bruttobetrag, Bezahlt, ANR, Projekt) VALUES (@p0, @p1, 10, 'A-1', @p2, 'Position', 1, 1, 19, 1, @p3, 0, 0, @p4)",
                 firm, 900000000L + CLng(Scalar("SELECT FLOOR(RAND() * 99999999)")), New Date(2026, 11, 20), 100.0 * number, "Ausfuhr " & _tag)
        Next
        Try
            SetSetting("docpath", "Exportpfad", folder)
            Dim list = Open(4)
            ' What the user narrowed the list to is what is exported.
            Grid(list).FilterDescriptors.Add(New Telerik.WinControls.Data.FilterDescriptor("Projekt", Telerik.WinControls.Data.FilterOperator.Contains, _tag))
            ' The expected header row: visible data columns without the pencil, in grid order.
            Dim headers = Grid(list).Columns.Cast(Of GridViewColumn)().Where(Function(c) c.IsVisible AndAlso TypeOf c Is GridViewDataColumn AndAlso Not TypeOf c Is GridViewCommandColumn).Select(Function(c) c.HeaderText).ToList()

            ' A window one second either side of both exports; the time in each file name must be
            ' one of these seconds.
            Dim before = Date.Now.AddSeconds(-1)
            Dialogs(Sub() Click(list, "RadMenuItem2"))
            Dialogs(Sub() Click(list, "RadMenuItem3"))
            Dim after = Date.Now.AddSeconds(1)

            ' Alias „Agb.-/Rechnungsliste" with "/" and "." as "_", then the time without dots and colons.
            Dim alias_ = Replace(Replace(Setting("Alias_Inhalt", "Auswertungslink4"), "/", "_"), ".", "_")
            ' One candidate per whole second, formatted with the current culture's default date
            ' and time text. Spaces become "_", and dots and colons are dropped.
            Dim stamps = Enumerable.Range(0, CInt((after - before).TotalSeconds) + 1).Select(Function(s) Replace(Replace(Replace(before.AddSeconds(s).ToString(), " ", "_"), ".", ""), ":", "")).ToList()
            Dim xlsx = Directory.GetFiles(folder, "*.xlsx").Single()
            Dim csv = Directory.GetFiles(folder, "*.csv").Single()
            Assert.Contains(Path.GetFileName(xlsx), stamps.Select(Function(s) alias_ & "_" & s & ".xlsx"))
            Assert.Contains(Path.GetFileName(csv), stamps.Select(Function(s) alias_ & "_" & s & ".csv"))

            Dim lines = File.ReadAllLines(csv, Text.Encoding.UTF8)
            Assert.Equal(String.Join(",", headers), lines(0))
            ' One header line and the two filtered invoices.
            Assert.Equal(3, lines.Length)
            Assert.All(lines.Skip(1), Sub(l) Assert.Contains("Ausfuhr " & _tag, l))
            Assert.Contains(lines, Function(l) l.Contains("Exportfirma " & _tag & " Kunde"))

            Using book As New XLWorkbook(xlsx)
                Dim sheet = book.Worksheets.First()
                Assert.Equal(headers, Enumerable.Range(1, headers.Count).Select(Function(c) sheet.Cell(1, c).GetString()))
                Dim project = headers.IndexOf("Projekt") + 1
                Dim amount = headers.IndexOf("Betrag €") + 1
                ' Rows after the header whose project cell is empty are not counted.
                Dim data = Enumerable.Range(2, sheet.LastRowUsed().RowNumber() - 1).Select(Function(r) sheet.Row(r)).Where(Function(r) r.Cell(project).GetString() <> "").ToList()
                Assert.Equal(2, data.Count)
                ' Sorted before comparing, so the order of rows in the sheet does not matter.
                Assert.Equal({200.0, 100.0}, data.Select(Function(r) r.Cell(amount).GetDouble()).OrderByDescending(Function(v) v))
            End Using
        Finally
            SetSetting("docpath", "Exportpfad", exportpfad)
            ' The temporary folder and both files go even when an assertion failed.
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub A_grid_filter_saved_under_a_name_is_applied_again_after_the_list_is_reopened()
        Dim person = Contact("", "Fritz", "Filter " & _tag)
        Donation(person, 11D, New Date(2026, 2, 1), 1, "Frühjahr " & _tag)
        Donation(person, 12D, New Date(2026, 3, 1), 1, "Frühjahr " & _tag)
        Donation(person, 13D, New Date(2026, 4, 1), 1, "Sommer " & _tag)
        ' Saved filters are named "alias - name", with the alias of the private donation list.
        Dim alias_ = Setting("Alias_Inhalt", "Auswertungslink2")
        Dim name = "Frühjahr " & _tag

        Dim list = Open(2)
        ' Without a filter there is nothing to save.
        Assert.Contains(Dialogs(Sub() Click(list, "RadMenuItem6")), Function(t) t.Contains("Keine Filterangaben vorhanden"))
        Grid(list).FilterDescriptors.Add(New Telerik.WinControls.Data.FilterDescriptor("Bemerkungen", Telerik.WinControls.Data.FilterOperator.Contains, name))
        ' The ids of the two spring donations, sorted for comparing after the saved filter is
        ' applied.
        Dim filtered = RowsOf(list).Select(Function(r) r("ID")).OrderBy(Function(i) i).ToList()
        Assert.Equal(2, filtered.Count)
        ' The name prompt is answered with the filter name, and the confirmation message is noted.
        Dim shown = Dialogs(Sub() Click(list, "RadMenuItem6"), Names(name))
        Assert.Contains(shown, Function(t) t.Contains("unter '" & alias_ & " - " & name & "' gespeichert"))
        ' Stored as the grid's filter expression, without brackets.
        Assert.Equal(Grid(list).FilterDescriptors.Expression.Replace("[", "").Replace("]", ""), Scalar("SELECT Filter FROM Benutzerfilter WHERE Filtername=@p0", alias_ & " - " & name))
        ' A name in use is asked for again.
        shown = Dialogs(Sub() Click(list, "RadMenuItem6"), Names(name, name & " 2"))
        ' The first name clashes with the saved one, so the program reports it and asks again. The
        ' second name is then saved once.
        Assert.Contains(shown, Function(t) t.Contains("Der Filtername '" & alias_ & " - " & name & "' existiert bereits"))
        Assert.Equal("1", Scalar("SELECT COUNT(*) FROM Benutzerfilter WHERE Filtername=@p0", alias_ & " - " & name & " 2"))

        ' Reopened, the list shows everything until the saved filter is applied.
        Open(1)
        ' Opening list 1 first, then list 2 again, shows the reopened list unfiltered.
        list = Open(2)
        ' All three donations of this contact show again.
        Assert.Equal(3, RowsOf(list).Where(Function(r) r("KontaktNr") = person).Count())
        ' The selection entry is picked by the entered name alone, without the alias prefix, and
        ' applying it shows no dialog.
        Assert.Empty(Dialogs(Sub() Click(list, "RadMenuItem8"), Pick(name)))
        Assert.Equal(filtered, RowsOf(list).Select(Function(r) r("ID")).OrderBy(Function(i) i))
        ' After the saved filter is applied, the title counts the two remaining rows.
        Assert.Equal(Title(2, "2"), Grid(list).TitleText)
        ' Once a saved filter is applied, saving is off.
        Assert.False(CType(list.GetType().GetProperty("RadMenuItem6", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(list), Telerik.WinControls.RadItem).Enabled)
    End Sub

    <Fact>
    Public Sub Firmenspenden_and_Spendenaufrufe_save_and_apply_their_own_named_filters()
        Dim name = "Frühjahr " & _tag
        ' A firm and a private contact, each with two spring donations and one summer donation.
        For Each person In {Contact("Filterfirma " & _tag, "", "Kunde"), Contact("", "Frida", "Aufrufe " & _tag)}
            Donation(person, 31D, New Date(2026, 2, 1), 1, name)
            Donation(person, 32D, New Date(2026, 3, 1), 1, name)
            Donation(person, 33D, New Date(2026, 4, 1), 1, "Sommer " & _tag)
        Next
        ' List, „Aktuellen Filter speichern", „Filter abrufen/anwenden", the id column.
        For Each e In {New Object() {1, "RadMenuItem6", "RadMenuItem8", "ID"}, New Object() {15, "RadMenuItem4", "RadMenuItem5", "id"}}
            Dim n = CInt(e(0))
            Dim list = Open(n)
            Grid(list).FilterDescriptors.Add(New Telerik.WinControls.Data.FilterDescriptor("Bemerkungen", Telerik.WinControls.Data.FilterOperator.Contains, name))
            Assert.All(RowsOf(list), Sub(r) Assert.Equal(name, r("Bemerkungen")))
            Dim filtered = RowsOf(list).Select(Function(r) r(CStr(e(3)))).OrderBy(Function(i) i).ToList()
            ' At least two rows, because list 15 can show the spring donations of both contacts
            ' while list 1 shows only the firm's.
            Assert.True(filtered.Count >= 2)
            Dim shown = Dialogs(Sub() Click(list, CStr(e(1))), Names(name))
            Assert.Contains(shown, Function(t) t.Contains(" - " & name & "' gespeichert"))

            ' The other list is opened first so this one comes back unfiltered, with the summer
            ' donation again.
            Open(If(n = 1, 15, 1))
            list = Open(n)
            Assert.True(RowsOf(list).Count > filtered.Count)
            Assert.Empty(Dialogs(Sub() Click(list, CStr(e(2))), Pick(name)))
            Assert.Equal(filtered, RowsOf(list).Select(Function(r) r(CStr(e(3)))).OrderBy(Function(i) i))
        Next
    End Sub

    <Fact>
    Public Sub Nach_Spenden_filtern_keeps_the_donations_of_the_chosen_campaign()
        Dim person = Contact("", "Gabi", "Kampagne " & _tag)
        ' One donation in campaign 4 and one in campaign 1; the filter dialog should keep only the
        ' first.
        Dim called = Donation(person, 21D, New Date(2026, 1, 1), 1, "", 4)
        Dim single_ = Donation(person, 22D, New Date(2026, 1, 2), 1, "", 1)
        ' The campaign's name is read so the dialog's entry can be picked by its exact text.
        Dim campaign = Scalar("SELECT Bezeichnung FROM Kampagnen WHERE id=4")

        Dim list = Open(2)
        Dim shown = Dialogs(Sub() Click(list, "RadMenuItem4"),
                            Function(dialog)
                                ' Only the filter dialog is answered here, choosing the campaign
                                ' and confirming. Any other dialog is noted and fails the check
                                ' below.
                                If TypeOf dialog IsNot PeldaTec.FilterBox Then Return False
                                Dim choice = DirectCast(DatabaseTestUi.Part(dialog, "RadDropDownList4"), ComboBox)
                                choice.SelectedIndex = choice.FindStringExact(campaign)
                                DirectCast(DatabaseTestUi.Part(dialog, "But_OK"), Button).PerformClick()
                                Return True
                            End Function)
        Assert.Empty(shown)
        Dim rows = RowsOf(list)
        Assert.Contains(rows, Function(r) r("ID") = called)
        Assert.DoesNotContain(rows, Function(r) r("ID") = single_)
        Assert.All(rows, Sub(r) Assert.Equal(campaign, r("Kampagne")))
        ' The list keeps exactly the view's rows of that campaign, not only this test's.
        Assert.Equal(CInt(Scalar("SELECT COUNT(*) FROM Spenderabfrage WHERE Kampagne=@p0", campaign)), rows.Count)
    End Sub

    <Fact>
    Public Sub The_pencil_opens_the_rows_contact_and_the_list_shows_its_changes_afterwards()
        Dim person = Contact("", "Olga", "Stift " & _tag)
        Dim firm = Contact("Stiftfirma " & _tag, "", "Stift " & _tag)
        ' The member's contact serves list 5, whose rows are keyed by KontaktID.
        Dim memberId = Member("Stift " & _tag, 60D, New Date(2026, 1, 15), Date.Today.AddMonths(1), "Lastschrift", Nothing)
        Dim remarked = Donation(person, 90D, New Date(2026, 6, 1), 1, "Aufruf " & _tag)
        Dim course = Exec("INSERT Veranstaltungen (Veranstaltung, KontaktID, Ort, Beginn, Ende, KursNr, Status) VALUES (@p0, 0, 'Musterstadt', @p1, @p2, 'K-1', 'aktiv')",
                          "Stiftkurs " & _tag, New Date(2026, 11, 2), New Date(2026, 11, 3))
        ' List, the column and value of the row, its contact, the column showing the name.
        Dim cases = {
            New Object() {1, "ID", Donation(firm, 91D, New Date(2026, 6, 2)), firm, "Name"},
            New Object() {2, "ID", remarked, person, "Name"},
            New Object() {3, "ID", Exec("INSERT Veranstaltungsteilnehmer (KontaktID, VeranstaltungsID, Anmeldedatum, RENR) VALUES (@p0, @p1, @p2, 0)", person, course, New Date(2026, 10, 1)), person, "Name"},
            New Object() {5, "KontaktID", memberId, memberId, "Empf"},
            New Object() {15, "id", remarked, person, "Name"}}
        For Each c In cases
            Dim n = CInt(c(0))
            Dim contactId = CStr(c(3))
            ' Set beforehand, so the check after opening shows that opening a list clears it to
            ' "".
            _main.Kontaktbearbeitung = "vorher"
            Dim list = Open(n)
            Assert.Equal("", _main.Kontaktbearbeitung)
            Dim before = Scalar("SELECT Name FROM Kontaktliste WHERE id=@p0", contactId)
            Dim seen As New Dictionary(Of String, String)
            Dim shown = Pencil(list, CStr(c(1)), CStr(c(2)),
                               Sub(dialog)
                                   ' While the contact window is open, the main window's
                                   ' Kontaktbearbeitung holds the contact's id, and the surname
                                   ' field still shows the name from before.
                                   seen("Kontakt") = _main.Kontaktbearbeitung
                                   seen("Nachname") = DatabaseTestUi.Part(dialog, "Nachname").Text
                                   ' The user changes the contact while it is open.
                                   Exec("UPDATE Kontaktliste SET Name=@p0 WHERE id=@p1", "Neu" & n & " " & _tag, contactId)
                               End Sub)
            Assert.Empty(shown)
            Assert.Equal(contactId, seen("Kontakt"))
            Assert.Equal(before, seen("Nachname"))
            ' Reloaded once the contact window is closed.
            Dim row = Assert.Single(RowsOf(list), Function(r) r(CStr(c(1))) = CStr(c(2)))
            ' The name column holds the new name, for example "Neu5 " plus the tag for list 5.
            Assert.Contains("Neu" & n & " " & _tag, row(CStr(c(4))))
        Next
    End Sub

    <Fact>
    Public Sub Firmenspenden_scrolls_sideways_to_its_pencil_column()
        Dim firms = Open(1)
        Dim inner = DatabaseTestUi.AllControls(Grid(firms)).OfType(Of DataGridView)().Single()
        Dim pencil = inner.Columns.Cast(Of DataGridViewColumn)().Single(Function(c) c.HeaderText = "Ändern").Index
        ' At first the pencil column ends past the grid's visible width.
        Assert.True(inner.GetColumnDisplayRectangle(pencil, False).Right > inner.ClientSize.Width)
        ' The user takes the scroll bar to its end; Mono's grid scrolls on the bar's Scroll event.
        Dim bar = DirectCast(GetType(DataGridView).GetProperty("HorizontalScrollBar", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(inner), ScrollBar)
        ' The highest value a user can reach with the thumb. For example Maximum 500 and
        ' LargeChange 200 give 301.
        Dim last = bar.Maximum - bar.LargeChange + 1
        bar.Value = last
        ' Setting Value does not raise Scroll, so the protected OnScroll is called with a
        ' ThumbPosition event at that value.
        GetType(ScrollBar).GetMethod("OnScroll", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(bar, {New ScrollEventArgs(ScrollEventType.ThumbPosition, last)})
        ' The pencil column's right edge now lies inside the visible width.
        Assert.InRange(inner.GetColumnDisplayRectangle(pencil, False).Right, 1, inner.ClientSize.Width)
    End Sub

    <Fact>
    Public Sub Columns_follow_the_users_Tabellenmanager_row_else_the_row_for_all_else_the_designer()
        ' The first opening records the visible columns before this test adds a row of its own for
        ' the user.
        Dim designer = Open(12)
        Dim designed = Grid(designer).Columns.Cast(Of GridViewColumn)().Where(Function(c) c.IsVisible).Select(Function(c) c.Name).ToList()
        Assert.Contains("PLZ", designed)
        ' Tabellenmanager rows are keyed as "table|user", with "Alle" standing for every user.
        Dim mine = "Dauerspendenliste|" & CStr(_main.User)
        Dim all = "Dauerspendenliste|Alle"
        ' A row for all users is added only when missing. Exec records it, so Dispose removes it
        ' again, while an existing row is left as it is.
        If Scalar("SELECT COUNT(*) FROM Tabellenmanager WHERE Tabelle=@p0", all) = "0" Then Exec("INSERT Tabellenmanager (Tabelle, Spalten, Alias, LKZ) VALUES (@p0, 'KontaktID,Name,Ort', 'Ident-Nr.,Spender,Wohnort', 'N')", all)
        Dim forAll = Scalar("SELECT Spalten FROM Tabellenmanager WHERE LKZ='N' AND Tabelle=@p0", all).Split(","c)
        ' The user's list also names the ident number, which is no column of this grid and shows no other.
        Exec("INSERT Tabellenmanager (Tabelle, Spalten, Alias, LKZ) VALUES (@p0, 'Name,Betrag,Zahlweise,Ident-Nr.', 'Spender,Beitrag,Rhythmus,Ident-Nr.', 'N')", mine)

        Dim list = Open(12)
        Dim visible = Grid(list).Columns.Cast(Of GridViewColumn)().Where(Function(c) c.IsVisible AndAlso TypeOf c IsNot GridViewCommandColumn).ToList()
        ' The user's row sets both the order of the columns and their headers, taken from its
        ' alias list.
        Assert.Equal({"Name", "Betrag", "Zahlweise"}, visible.Select(Function(c) c.Name))
        Assert.Equal({"Spender", "Beitrag", "Rhythmus"}, visible.Select(Function(c) c.HeaderText))

        ' A user with no row of their own. Opening list 13 and then list 12 reopens the list under
        ' that user.
        _main.User = "ANDERER" & _tag.ToUpperInvariant()
        Open(13)
        list = Open(12)
        visible = Grid(list).Columns.Cast(Of GridViewColumn)().Where(Function(c) c.IsVisible AndAlso TypeOf c IsNot GridViewCommandColumn).ToList()
        ' Compared as sets of names, ignoring case and order.
        Assert.Equal(forAll.Select(Function(c) c.ToUpperInvariant()).OrderBy(Function(c) c), visible.Select(Function(c) c.Name.ToUpperInvariant()).OrderBy(Function(c) c))
    End Sub

    <Fact>
    Public Sub The_sum_rows_of_the_amount_lists_show_the_total_of_the_amounts_listed()
        ' A member with a fee of 60, so the membership list has at least one fee to add up.
        Member("Summe " & _tag, 60D, New Date(2026, 1, 15), Date.Today.AddMonths(1), "Lastschrift", Nothing)
        ' Node and the column its sum rows add up.
        For Each e In {New Object() {5, "Beitrag"}, New Object() {6, "Umsatz"}, New Object() {12, "Betrag"}, New Object() {17, "Betrag"}}
            Dim list = Open(CInt(e(0)))
            Dim column = Grid(list).Columns(CStr(e(1)))
            Dim shown = RowsOf(list)
            ' The shown texts parsed back as invariant decimals, an empty cell counting as 0.
            Dim total = shown.Sum(Function(r) If(r(column.Name) = "", 0D, Decimal.Parse(r(column.Name), CultureInfo.InvariantCulture)))
            ' The sum rows exist only in the inner DataGridView. Its column is found by the same
            ' header text as the grid column.
            Dim inner = DatabaseTestUi.AllControls(Grid(list)).OfType(Of DataGridView)().Single()
            Dim cell = inner.Columns.Cast(Of DataGridViewColumn)().Single(Function(c) c.HeaderText = column.HeaderText).Index
            Dim texts = inner.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToString(r.Cells(cell).Value)).ToList()
            ' One sum row above the rows and one below them.
            Assert.Equal(String.Format("{0:C2}", total), texts.Last())
            ' The rows above the data rows: for 10 inner rows and 8 shown, that is the first 10 -
            ' 1 - 8 = 1 row.
            Assert.Contains(String.Format("{0:C2}", total), texts.Take(texts.Count - 1 - shown.Count))
        Next
    End Sub

End Class
