' The contact window (as the main window's tree opens it) and the single-contact window (as the
' lists open it) through the program's own code, against the PELDATEC database the program made
' itself.
Imports System.Reflection
Imports System.Windows.Forms
Imports Telerik.WinControls.UI

''' <summary>
''' xUnit builds a new instance for each test, so the constructor and Dispose run around every
''' single test. The constructor saves the main-form fields listed in MainState and then sets the
''' values the contact window reads. Dispose writes the saved values back, so later tests find the
''' main form as it was.
''' </summary>
Public Class KontakteFormTests
    Implements IClassFixture(Of PeldaTecDatabaseFixture), IDisposable

    ''' <summary>
    ''' The database object the fixture shares with every test of this class.
    ''' </summary>
    Private ReadOnly _db As PeldaTec.DBClasses
    ''' <summary>
    ''' Late-bound, so its fields can be read and written by name without casts.
    ''' </summary>
    Private ReadOnly _main As Object
    ''' <summary>
    ''' Holds the values of the MainState fields as they were before this test, keyed by field name.
    ''' </summary>
    Private ReadOnly _state As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Each name has to be a public instance field of the main form. GetField with no binding flags
    ''' finds nothing else and returns Nothing, so the save and restore loops would then throw.
    ''' </summary>
    Private Shared ReadOnly MainState As String() = {"Lizname", "Bereich", "docdigital", "Personal", "LastMenuItem1", "dsatz", "anlagenpath", "Kontaktbearbeitung"}

    ''' <summary>
    ''' The licence name is read from the configuration row 'Lizenz', then trimmed and upper-cased
    ''' before it is set.
    ''' </summary>
    Public Sub New(fixture As PeldaTecDatabaseFixture)
        _db = fixture.Db
        _main = DatabaseTestUi.DefaultForm("MainForm1")
        For Each field In MainState
            ' Runs before any assignment below, so Dispose can restore exactly what the main form
            ' held when the test began.
            _state(field) = _main.GetType().GetField(field).GetValue(_main)
        Next
        ' What MainForm1_Load takes from the login and the configuration.
        _main.Lizname = Trim(UCase(_db.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt")))
        _main.Bereich = "ALLGEMEIN"
        _main.docdigital = False
        _main.Personal = False
    End Sub

    ''' <summary>
    ''' Restores in the same order as MainState. The fields are independent values, so the order
    ''' does not matter.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each field In MainState
            _main.GetType().GetField(field).SetValue(_main, _state(field))
        Next
    End Sub

    ''' <summary>
    ''' Fills the placeholders XXX, YYY, ZZZ and PPP of the configured connection string with the
    ''' login form's server, database name, port and password. The returned connection is already
    ''' open, and the caller must dispose it.
    ''' </summary>
    Private Shared Function Connection() As Devart.Data.MySql.MySqlConnection
        Dim login = DatabaseTestUi.DefaultForm("LoginForm1")
        Dim text As String = PeldaTec.My.MySettings.Default.PELDATECConnectionString1
        text = Replace(Replace(Replace(Replace(text, "XXX", login.Servername), "YYY", login.DBPeldaTecName), "ZZZ", login.Port), "PPP", login.PWRenverelMgtuser)
        Dim con As New Devart.Data.MySql.MySqlConnection(text)
        con.Open()
        Return con
    End Function

    Private Shared Function Scalar(sql As String, ParamArray values() As Object) As String
        Using con = Connection()
            Dim cmd As New Devart.Data.MySql.MySqlCommand(sql, con)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim result = cmd.ExecuteScalar()
            Return If(result Is Nothing OrElse TypeOf result Is DBNull, "", result.ToString())
        End Using
    End Function

    ''' <summary>A menu or command bar item of a form (the designer declares them Friend).</summary>
    Private Shared Function Item(owner As Object, name As String) As Telerik.WinControls.RadItem
        ' If no property has that name, GetProperty returns Nothing and the call throws before the
        ' cast.
        Return DirectCast(owner.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(owner), Telerik.WinControls.RadItem)
    End Function

    ''' <summary>
    ''' Opens the contact window as the tree node „Kontakte" of the main window does (first contact,
    ''' sub-view chosen from the configuration), without the main window around it.
    ''' </summary>
    Private Function OpenContacts() As Form
        ' LastMenuItem1 is set back to 0 because the window writes the sub-view picked from its
        ' menu into it (the tests below see 2 and 3). A value left over from an earlier test would
        ' therefore carry over.
        _main.LastMenuItem1 = 0
        _main.dsatz = 0
        ' The form comes from DatabaseTestUi.DefaultForm, not from New, so the window is the same
        ' instance the program itself would open.
        Dim kontakte = DirectCast(DatabaseTestUi.DefaultForm("Kontakte"), Form)
        ' The window is shown inside WithDialogsClosed. The assertion below demands that its
        ' result is empty, so opening the window must show no dialog at all.
        Dim shown = DatabaseTestUi.WithDialogsClosed(Sub() kontakte.Show())
        Assert.Empty(shown)
        ' Lets the window's pending messages run before its visibility and fields are checked.
        Application.DoEvents()
        Assert.True(kontakte.Visible)
        Return kontakte
    End Function

    ''' <summary>
    ''' Closing in the Finally of each test keeps an open window from disturbing the next test.
    ''' </summary>
    Private Shared Sub CloseContacts(kontakte As Form)
        kontakte.Close()
    End Sub

    <Fact>
    Public Sub The_contact_window_opens_with_the_first_contact_in_its_fields()
        ' The window's first contact is expected to be the lowest id among active and blocked
        ' contacts. If there is no such row, the result is "".
        Dim id = Scalar("SELECT MIN(id) FROM Kontaktliste WHERE Status='aktiv' OR Status='gesperrt'")
        Dim kontakte = OpenContacts()
        Try
            ' RadTextBox22 holds the current contact's id, and the other tests read the id from it
            ' as well.
            Assert.Equal(id, DatabaseTestUi.Part(kontakte, "RadTextBox22").Text)
            Assert.Equal(Scalar("SELECT Name FROM Kontaktliste WHERE id=@p0", id), DatabaseTestUi.Part(kontakte, "Nachname").Text)
            Assert.Equal(Scalar("SELECT Vorname FROM Kontaktliste WHERE id=@p0", id), DatabaseTestUi.Part(kontakte, "Vorname").Text)
            Assert.Equal(Scalar("SELECT Ort FROM Kontaktliste WHERE id=@p0", id), DatabaseTestUi.Part(kontakte, "Ort").Text)
            ' The status drop-down is compared by its SelectedValue, not by its Text.
            Assert.Equal(Scalar("SELECT Status FROM Kontaktliste WHERE id=@p0", id), DirectCast(DatabaseTestUi.Part(kontakte, "RadDropDownList3"), RadDropDownList).SelectedValue)
            ' The picker lists the contacts as "id - ...".
            Assert.StartsWith(id & " - ", DatabaseTestUi.Part(kontakte, "RadDropDownList1").Text)
            ' The sub-view menu takes its captions from the configuration.
            Assert.Equal(_db.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink2'", "Alias_Inhalt"), Item(kontakte, "RadMenuItem7").Text)
            ' RadMenuItem2 takes the caption of Kontaktlink7, and the next test shows that this
            ' item opens RadGridView4.
            Assert.Equal(_db.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink7'", "Alias_Inhalt"), Item(kontakte, "RadMenuItem2").Text)
            ' The sub-view of the first active Kontaktlink is shown, and only that one.
            Dim views = {"RadGridView1", "RadPanel2", "RadGridView17", "RadGridView18", "RadGridView19", "RadGridView3", "RadGridView4", "SplitContainer1"}
            ' First throws if none of Kontaktlink1 to Kontaktlink8 has the status 'aktiv', and the
            ' test then fails at this line.
            Dim first = Enumerable.Range(1, 8).First(Function(n) _db.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink" & n & "'", "Status") = "aktiv")
            For n = 1 To 8
                ' For n = first the expected value is True, and for every other n it is False, so
                ' exactly one view has to be visible.
                Assert.Equal(n = first, DatabaseTestUi.Part(kontakte, views(n - 1)).Visible)
            Next
        Finally
            CloseContacts(kontakte)
        End Try
    End Sub

    <Fact>
    Public Sub Weitere_Infos_shows_the_contacts_further_data_and_Anlagen_its_folder()
        ' A unique temporary folder, such as anlagen- followed by eight hex digits, so parallel or
        ' repeated runs never share attachments.
        Dim folder = Path.Combine(Path.GetTempPath(), "anlagen-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim kontakte = OpenContacts()
        Try
            ' The id is read from the open window instead of the database, so the checks follow
            ' whichever contact the window actually loaded.
            Dim id = DatabaseTestUi.Part(kontakte, "RadTextBox22").Text
            Item(kontakte, "RadMenuItem2").PerformClick()
            Dim further = DirectCast(DatabaseTestUi.Part(kontakte, "RadGridView4"), RadGridView)
            Assert.True(further.Visible)
            Assert.False(DatabaseTestUi.Part(kontakte, "RadGridView1").Visible)
            ' The grid has to hold exactly one row for each Sonstigedaten row of this contact,
            ' with no filter by status.
            Assert.Equal(CInt(Scalar("SELECT COUNT(*) FROM Sonstigedaten WHERE KontaktID=@p0", id)), further.RowCount)
            ' Clicking RadMenuItem2 records 2 in the main form, which is the item's number and not
            ' the Kontaktlink number.
            Assert.Equal(2, CInt(_main.LastMenuItem1))

            ' The attachment folder the configuration names; the contact's folder is made on opening.
            _main.anlagenpath = folder & Path.DirectorySeparatorChar
            ' Makes a subfolder and a file inside the contact's folder. The tree then has the id
            ' as its root with "Briefe" as its first child, and the list shows notiz.txt as its
            ' first item.
            Directory.CreateDirectory(Path.Combine(folder, id, "Briefe"))
            File.WriteAllText(Path.Combine(folder, id, "notiz.txt"), "x")
            Item(kontakte, "RadMenuItem3").PerformClick()
            Assert.True(DatabaseTestUi.Part(kontakte, "SplitContainer1").Visible)
            Assert.False(further.Visible)
            Dim tree = DirectCast(DatabaseTestUi.Part(kontakte, "TreeView1"), TreeView)
            Assert.Equal(id, tree.Nodes(0).Text)
            Assert.Equal("Briefe", tree.Nodes(0).Nodes(0).Text)
            Dim files = DirectCast(DatabaseTestUi.Part(kontakte, "ListView1"), ListView)
            Assert.Equal("notiz.txt", files.Items(0).Text)
            Assert.Equal(3, CInt(_main.LastMenuItem1))
        Finally
            CloseContacts(kontakte)
            ' Deletes recursively, and only if the folder was created, so the cleanup also works
            ' when the test failed early.
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub A_click_on_the_new_row_of_the_membership_list_adds_a_membership_of_the_contact()
        Dim kontakte = OpenContacts()
        ' The id starts empty, and the cleanup in Finally deletes nothing unless the id was read.
        Dim id As String = ""
        Dim before As Integer = 0
        Try
            id = DatabaseTestUi.Part(kontakte, "RadTextBox22").Text
            ' Counts all memberships of the contact, whatever their status, before the click.
            before = CInt(Scalar("SELECT COUNT(*) FROM Mitgliedsbeitraege WHERE KontaktID=@p0", id))
            Item(kontakte, "RadMenuItem8").PerformClick()
            Dim fees = DirectCast(DatabaseTestUi.Part(kontakte, "RadGridView17"), RadGridView)
            Assert.True(fees.Visible)
            ' Before the click, the grid shows as many rows as the database holds for this
            ' contact.
            Assert.Equal(before, fees.RowCount)

            ' A click on the grid's first line, the new-row line „Hier klicken, um eine neue Zeile
            ' hinzuzufügen".
            Dim lines = fees.Controls.OfType(Of DataGridView)().Single()
            ' OnCellClick is protected, so it is invoked through reflection. Column 2 of row 0 is
            ' a cell on the new-row line.
            GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(lines, {New DataGridViewCellEventArgs(2, 0)})

            ' The added membership has to be stored with Status 'aktiv'.
            Assert.Equal(before + 1, CInt(Scalar("SELECT COUNT(*) FROM Mitgliedsbeitraege WHERE KontaktID=@p0 AND Status='aktiv'", id)))
            Assert.Equal(before + 1, fees.RowCount)
        Finally
            CloseContacts(kontakte)
            If id <> "" Then
                Using con = Connection()
                    ' Deletes the memberships that have neither Mitgliedsart nor Beitrag, which
                    ' are the rows a click on the new-row line leaves behind. Any earlier row of
                    ' this kind for the contact goes as well.
                    Dim cmd As New Devart.Data.MySql.MySqlCommand("DELETE FROM Mitgliedsbeitraege WHERE KontaktID=@p0 AND Mitgliedsart IS NULL AND Beitrag IS NULL", con)
                    cmd.Parameters.AddWithValue("@p0", id)
                    cmd.ExecuteNonQuery()
                End Using
            End If
        End Try
    End Sub

    <Fact>
    Public Sub The_single_contact_window_shows_the_contact_and_moves_to_a_typed_donation()
        ' A unique last name, so the new contact can be recognised in the window.
        Dim name = "Kontaktsingle-" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim id As String
        Using con = Connection()
            ' The donations inserted below need this contact's id.
            Dim cmd As New Devart.Data.MySql.MySqlCommand("INSERT Kontaktliste (Anr_Titel,Vorname,Name,Ort,CuraPatNr,Status) VALUES('Frau','Paula',@p0,'Beispielstadt','0','aktiv')", con)
            cmd.Parameters.AddWithValue("@p0", name)
            cmd.ExecuteNonQuery()
            ' LAST_INSERT_ID is read on the same connection that did the insert, because it is
            ' kept per connection.
            id = New Devart.Data.MySql.MySqlCommand("SELECT LAST_INSERT_ID()", con).ExecuteScalar().ToString()
            ' Two donations a year apart with amounts 30 and 20, so that newest-first and
            ' oldest-first order select different rows.
            For Each donation In {New Object() {New Date(2025, 3, 1), 30}, New Object() {New Date(2024, 3, 1), 20}}
                Dim d As New Devart.Data.MySql.MySqlCommand("INSERT Spenden (KontaktID,KampagnenID,Betrag,Bezahlt,Tag_der_Zuwendung,SpendenzweckID,ZahlungsmethodeID,SpendenartID,EinrichtungID) VALUES(@p0,1,@p1,0,@p2,1,1,1,1)", con)
                d.Parameters.AddWithValue("@p0", id)
                d.Parameters.AddWithValue("@p1", donation(1))
                d.Parameters.AddWithValue("@p2", donation(0))
                d.ExecuteNonQuery()
            Next
        End Using
        ' The id of the newest donation, which the window is expected to show first.
        Dim later = Scalar("SELECT id FROM Spenden WHERE KontaktID=@p0 ORDER BY Tag_der_Zuwendung DESC LIMIT 1", id)
        ' The id of the oldest donation, which the window is expected to show at position 2.
        Dim earlier = Scalar("SELECT id FROM Spenden WHERE KontaktID=@p0 ORDER BY Tag_der_Zuwendung LIMIT 1", id)

        ' The contact is handed over through the main form before the window is created, and the
        ' window is expected to show this contact.
        _main.Kontaktbearbeitung = id
        Dim einzel = DirectCast(DatabaseTestUi.DefaultForm("Kontaktsingle"), Form)
        Dim seen As New Dictionary(Of String, String)
        Dim failure As Exception = Nothing
        ' ShowDialog blocks this method, so the checks run in timer ticks inside the dialog's
        ' message loop on the UI thread.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' Ticks that come before the window is visible do nothing. The timer stops at the
                ' first visible tick, so the checks run only once.
                If Not einzel.Visible Then Return
                timer.Stop()
                Try
                    seen("Nachname") = DatabaseTestUi.Part(einzel, "Nachname").Text
                    seen("Ort") = DatabaseTestUi.Part(einzel, "Ort").Text
                    ' RadMenuItem7 shows RadPanel2, the donation view, whose first record is read
                    ' next.
                    Item(einzel, "RadMenuItem7").PerformClick()
                    seen("panel") = DatabaseTestUi.Part(einzel, "RadPanel2").Visible.ToString()
                    seen("first") = DatabaseTestUi.Part(einzel, "RadTextBox2_1").Text
                    ' Typing "2" into the navigator's position box moves the view to the second
                    ' donation.
                    Item(einzel, "RadBindingNavigator2PositionItem").Text = "2"
                    seen("second") = DatabaseTestUi.Part(einzel, "RadTextBox2_1").Text
                Catch ex As Exception
                    ' An exception is kept here instead of being thrown, because a throw inside
                    ' the tick would not leave ShowDialog cleanly. It is raised again after the
                    ' cleanup.
                    failure = ex
                Finally
                    ' Closing in Finally ends ShowDialog even when a check failed, so the test
                    ' cannot hang.
                    einzel.Close()
                End Try
            End Sub
        timer.Start()
        Try
            einzel.ShowDialog()
        Finally
            ' The donations are deleted before the contact that they refer to.
            timer.Dispose()
            Using con = Connection()
                Dim cmd As New Devart.Data.MySql.MySqlCommand("DELETE FROM Spenden WHERE KontaktID=@p0", con)
                cmd.Parameters.AddWithValue("@p0", id)
                cmd.ExecuteNonQuery()
                cmd = New Devart.Data.MySql.MySqlCommand("DELETE FROM Kontaktliste WHERE id=@p0", con)
                cmd.Parameters.AddWithValue("@p0", id)
                cmd.ExecuteNonQuery()
            End Using
        End Try
        ' The failure from inside the window is raised only after the test data is gone, and it
        ' keeps the whole original exception text.
        If failure IsNot Nothing Then Throw New Xunit.Sdk.XunitException("Kontaktsingle: " & failure.ToString())

        Assert.Equal(name, seen("Nachname"))
        Assert.Equal("Beispielstadt", seen("Ort"))
        Assert.Equal("True", seen("panel"))
        ' The newest donation comes first in the view.
        Assert.Equal(later, seen("first"))
        Assert.Equal(earlier, seen("second"))
    End Sub

End Class
