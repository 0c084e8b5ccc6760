' Database jobs through the program's own code (DBClasses, a typed TableAdapter, the password
' dialog) against the private MariaDB that test.sh starts, with PELDATEC made by the program's
' own "Datenbank initialisieren".
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>Points the program at the test run's MariaDB and makes PELDATEC through Einstellungen.</summary>
Public Class PeldaTecDatabaseFixture

    ''' <summary>
    ''' The one DBClasses instance that every test in DatabaseTests reaches as fixture.Db; a field
    ''' initialiser, so it is built before the constructor body sets the connection values.
    ''' </summary>
    Public ReadOnly Db As New PeldaTec.DBClasses()

    ''' <summary>
    ''' xUnit gives each test class that declares this fixture its own instance, so this constructor
    ''' can run several times in one run; the check at the top lets every run after the first reuse
    ''' the database.
    ''' </summary>
    Public Sub New()
        ' The two-argument If falls back to "3307" only when the variable is unset (Nothing); a
        ' variable set to an empty text gives an empty port.
        Dim port = If(Environment.GetEnvironmentVariable("PELDATEC_DB_PORT"), "3307")
        ' DefaultForm returns Object, so the property writes below are bound at run time; a
        ' misspelt property name fails only when its line runs.
        Dim login = DatabaseTestUi.DefaultForm("LoginForm1")
        login.Servername = "127.0.0.1"
        login.Port = port
        login.DBPeldaTecName = "PELDATEC"
        login.PWRenverelMgtuser = "PeldaTec$" & Year(Now) & "#"
        ' A database the program made earlier in this run is used as it is.
        Dim ready As String = ""
        ' The read runs under WithDialogsClosed so that a modal dialog it opens is closed and
        ' cannot block the constructor; the dialog texts are thrown away.
        DatabaseTestUi.WithDialogsClosed(Sub() ready = Db.feldreadMySQL("Benutzerverwaltung", "Benutzername", "'admin'", "LKZ"))
        ' Only "N" skips the setup; any other answer leads to initialisation, including the empty
        ' text that a read finding no row gives.
        If ready = "N" Then Return
        Dim settings As New PeldaTec.Einstellungen()
        Dim shown = DatabaseTestUi.InitialiseDatabase(settings, "127.0.0.1", port, "PELDATEC", login.PWRenverelMgtuser)
        ' Success is recognised only by a dialog naming the app account; otherwise every dialog
        ' text, joined with " | ", goes into the exception so the failure shows what the program
        ' reported.
        If Not shown.Any(Function(t) t.Contains("wurde für den App-Benutzer 'BDPMGTUSER'")) Then
            Throw New InvalidOperationException("Datenbank initialisieren: " & String.Join(" | ", shown))
        End If
    End Sub
End Class

''' <summary>Reaches the program's forms from the test assembly and closes the dialogs they open.</summary>
Friend Module DatabaseTestUi

    ''' <summary>The program's default instance of a form (what the program writes as LoginForm1).</summary>
    Function DefaultForm(name As String) As Object
        ' MyProject is the class the VB My namespace makes in the program's assembly; its members
        ' are not public to this assembly, so they are reached by reflection.
        Dim myProject = GetType(PeldaTec.DBClasses).Assembly.GetType("PeldaTec.My.MyProject")
        Dim forms = myProject.GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
        ' My.Forms makes a form on its first read and makes a new one once the old one is
        ' disposed, so two calls give the same instance only while it lives.
        Return forms.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(forms)
    End Function

    ''' <summary>A control of a form (the designer declares them Friend).</summary>
    Function Part(owner As Object, name As String) As Control
        ' Designer controls declared WithEvents are compiled as properties, which is why
        ' GetProperty finds them; a name with no such property makes GetProperty return Nothing
        ' and the GetValue call throws.
        Return DirectCast(owner.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(owner), Control)
    End Function

    ''' <summary>Notes the connection settings of the ini file; the action gives them back.</summary>
    Function KeepIni(db As PeldaTec.DBClasses) As Action
        ' The five Konfiguration keys are read once, now, so that the returned action writes back
        ' the values from before the test changed them.
        Dim before = {"Servername", "Port", "DBPeldaTecName", "PWRenverelMgtuser", "Programmversion"}.ToDictionary(Function(k) k, Function(k) db.IniRead("Konfiguration", k))
        ' The closure holds the dictionary, so the restore can run at any later time, typically
        ' from a Finally block.
        Return Sub()
                   For Each k In before.Keys.ToList()
                       db.IniWrite("Konfiguration", k, before(k))
                   Next
               End Sub
    End Function

    ''' <summary>„Datenbank initialisieren" of the settings window as the server's administrator; gives the
    ''' texts of the dialogs it showed.</summary>
    Function InitialiseDatabase(settings As Object, server As String, port As String, database As String, password As String) As List(Of String)
        ' The controls are filled by name exactly as a user would type them; the click handler
        ' reads them from there.
        Part(settings, "MariaDBServer").Text = server
        Part(settings, "MariaPort").Text = port
        ' A fixed administrator login is used for creating the database and its account, not the
        ' app account's password.
        Part(settings, "Admin").Text = "root"
        Part(settings, "AdminPW").Text = "peldatec"
        Part(settings, "DBPeldaTecName").Text = database
        Part(settings, "PWRenverelMgtuser").Text = password
        ' The handler gets Nothing as sender; its message boxes are answered by WithDialogsClosed
        ' and their texts are returned.
        Return WithDialogsClosed(Sub() Invoke(settings, "RadButton1_Click", Nothing, EventArgs.Empty))
    End Function

    ''' <summary>Runs a (private) event handler of a form as its click would.</summary>
    Sub Invoke(owner As Object, handler As String, ParamArray args() As Object)
        Try
            ' A method name that does not exist makes GetMethod return Nothing, and the resulting
            ' error is not caught here.
            owner.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(owner, args)
        Catch ex As TargetInvocationException
            ' Throwing the inner exception means assertions and test output see the handler's own
            ' exception rather than the reflection wrapper.
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>
    ''' Runs the action and closes each dialog it shows, answering a yes/no prompt with "J";
    ''' returns the dialogs' title and texts.
    ''' </summary>
    Function WithDialogsClosed(action As Action) As List(Of String)
        Dim texts As New List(Of String)
        ' This is a Windows Forms timer, so it ticks on the UI thread, and only while a message
        ' loop runs; the ticks therefore fire inside the modal loop of the dialog the action is
        ' waiting on.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' ToList takes a snapshot because closing dialogs changes Application.OpenForms
                ' during the loop; only modal forms listed there are seen.
                For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                    ' Title, ": ", then the text of every control; the tests search these lines
                    ' with Contains.
                    texts.Add(dialog.Text & ": " & String.Join(" ", AllControls(dialog).Select(Function(c) c.Text)))
                    Dim answer = AllControls(dialog).OfType(Of TextBoxBase)().FirstOrDefault()
                    ' The first text box of the dialog is filled, which is how a prompt that
                    ' expects "J" typed in gets its answer.
                    If answer IsNot Nothing Then answer.Text = "J"
                    ' The program's own dialogs are ended through their But_OK button so its click
                    ' code runs; other dialogs get DialogResult OK, which ends a modal loop.
                    Dim ok = AllControls(dialog).OfType(Of Button)().FirstOrDefault(Function(b) b.Name = "But_OK")
                    If ok IsNot Nothing Then
                        ok.PerformClick()
                    Else
                        dialog.DialogResult = DialogResult.OK
                    End If
                    ' A dialog that is still visible after that is closed outright.
                    If dialog.Visible Then dialog.Close()
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            ' The timer is stopped and disposed even when the action throws, so no tick reaches
            ' dialogs of a later test.
            timer.Stop()
            timer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>Every control of a window, nested ones too.</summary>
    Function AllControls(parent As Control) As IEnumerable(Of Control)
        ' Depth-first: each control comes before its children. The query is lazy, so each
        ' enumeration walks the current tree again.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>
    ''' Runs the action with an opener of the test's own first on the path in place of „xdg-open";
    ''' returns the file or address it was given.
    ''' </summary>
    Function Opened(action As Action) As String
        ' A GUID in "N" form (32 hex digits) gives each call its own directory.
        Dim bin = IO.Path.Combine(IO.Path.GetTempPath(), "opener-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(bin)
        Dim noted = IO.Path.Combine(bin, "opened.txt")
        ' The script writes its first argument with printf '%s', so the file holds exactly that
        ' argument with no trailing newline.
        IO.File.WriteAllText(IO.Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > '" & noted & "'" & vbLf)
        ' The script must be executable before the action runs, hence the wait for chmod.
        Diagnostics.Process.Start("chmod", "+x " & IO.Path.Combine(bin, "xdg-open")).WaitForExit()
        Dim searchPath = Environment.GetEnvironmentVariable("PATH")
        ' Prepending with ":" puts this directory first in the search path; only processes started
        ' after this point see the change.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & searchPath)
        Try
            action()
            ' The opener runs as a separate process, so this polls up to 100 × 50 ms = 5 s; Length
            ' > 0 waits for printf's output, not merely for the file to exist.
            For i = 1 To 100
                If IO.File.Exists(noted) AndAlso New IO.FileInfo(noted).Length > 0 Then Exit For
                Threading.Thread.Sleep(50)
            Next
            ' An empty result means the opener was never started, or had not written anything by
            ' the time the wait ran out.
            Return If(IO.File.Exists(noted), IO.File.ReadAllText(noted), "")
        Finally
            ' PATH is restored and the directory deleted even when the action or the wait fails.
            Environment.SetEnvironmentVariable("PATH", searchPath)
            IO.Directory.Delete(bin, True)
        End Try
    End Function

    ''' <summary>
    ''' Shows MainForm1 as the MDI window the program's other windows open in, as after the login;
    ''' its Load (the login with its licence check) is not run. Returns whether it was shown here.
    ''' </summary>
    Function ShowMainWindow(main As Form) As Boolean
        ' False means the window was already shown and nothing was changed, so the caller knows it
        ' did not show the window itself.
        If main.Visible Then Return False
        ' LoadEvent is the static key under which Form keeps its Load handlers in the component's
        ' Events list.
        Dim key = GetType(Form).GetField("LoadEvent", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim events = DirectCast(GetType(System.ComponentModel.Component).GetProperty("Events", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(main), System.ComponentModel.EventHandlerList)
        ' events(key) is the combined delegate of all Load handlers, so removing it drops every
        ' one for good on this instance; Show then raises Load with no handler.
        events.RemoveHandler(key, events(key))
        main.Show()
        ' DoEvents handles the pending messages, so the window exists on screen before child
        ' windows are opened in it.
        Application.DoEvents()
        Return True
    End Function
End Module

''' <summary>
''' xUnit builds a new instance of this class for each test; the fixture, and with it the database,
''' is shared by all of them.
''' </summary>
Public Class DatabaseTests
    Implements IClassFixture(Of PeldaTecDatabaseFixture)

    Private ReadOnly _db As PeldaTec.DBClasses

    Public Sub New(fixture As PeldaTecDatabaseFixture)
        _db = fixture.Db
    End Sub

    <Fact>
    Public Sub Load_TabledataMySql_counts_rows_and_reads_the_administrator_flag_as_a_number()
        ' Load_TabledataMySql fills these three variables, and the test reads them after each
        ' call.
        Dim table As DataTable = Nothing, connection As Devart.Data.MySql.MySqlConnection = Nothing, count As String = ""
        _db.Load_TabledataMySql("SELECT * FROM Benutzerverwaltung WHERE Benutzername='admin' AND LKZ='N'", table, connection, count)
        Assert.Equal("1 Datensatz", count)
        ' LoginForm1 and MainForm1 read the flag as the text "1".
        Assert.Equal("1", Trim(table.Rows(0)("Administrator").ToString))
        _db.Load_TabledataMySql("SELECT * FROM Benutzerverwaltung WHERE Benutzername='niemand'", table, connection, count)
        Assert.Equal("keine Datensätze", count)
        ' UNION ALL doubles the rows, so there are at least two; with only the row 'Allgemein' in
        ' Bereiche the count would be "2 Datensätze".
        _db.Load_TabledataMySql("SELECT * FROM Bereiche UNION ALL SELECT * FROM Bereiche", table, connection, count)
        Assert.Equal(table.Rows.Count & " Datensätze", count)
    End Sub

    <Fact>
    Public Sub feldreadMySQL_reads_one_field()
        ' The key value goes into the SQL as written, so text keys carry their own quotes
        ' ('ADMIN') and numbers none; the key column may be an expression such as UPPER(...).
        Assert.Equal("Allgemein", _db.feldreadMySQL("Bereiche", "id", "1", "Bereich"))
        Assert.Equal("1", _db.feldreadMySQL("Benutzerverwaltung", "UPPER(Benutzername)", "'ADMIN'", "Administrator"))
        ' A key with no matching row gives the empty text, not an error.
        Assert.Equal("", _db.feldreadMySQL("Bereiche", "id", "-1", "Bereich"))
    End Sub

    <Fact>
    Public Sub UID_DataGridView2MySQL_inserts_updates_and_deletes_the_grid_rows()
        Dim key As New Telerik.WinControls.UI.RadTextBoxControl() With {.Text = "N"}
        Dim defaults(,) As String = {{"", "", ""}}
        Dim table As DataTable = Nothing, connection As Devart.Data.MySql.MySqlConnection = Nothing, count As String = ""
        ' The first 8 hex digits of a GUID make the name unique, so repeated runs do not collide
        ' and the lookup by name finds a single row.
        Dim name = "Testbereich " & Guid.NewGuid().ToString("N").Substring(0, 8)

        _db.Load_TabledataMySql("SELECT * FROM Bereiche WHERE LKZ='N'", table, connection, count)
        Dim added = table.NewRow()
        added("Bereich") = name
        added("LKZ") = "N"
        table.Rows.Add(added)
        ' The empty text means the save succeeded; the added row is sent as an insert, and the
        ' server assigns its id, which is read back by name.
        Assert.Equal("", _db.UID_DataGridView2MySQL("Bereiche", key, "LKZ", table, defaults, "", "", "id", "id"))
        Dim id = _db.feldreadMySQL("Bereiche", "Bereich", "'" & name & "'", "id")
        Assert.NotEqual("", id)

        ' Reloading gives a table that holds the new row with its id, so it can be selected and
        ' changed.
        _db.Load_TabledataMySql("SELECT * FROM Bereiche WHERE LKZ='N'", table, connection, count)
        table.Select("id=" & id)(0)("Bereich") = name & " neu"
        Assert.Equal("", _db.UID_DataGridView2MySQL("Bereiche", key, "LKZ", table, defaults, "", "", "id", "id"))
        Assert.Equal(name & " neu", _db.feldreadMySQL("Bereiche", "id", id, "Bereich"))

        ' AcceptChanges marks every row Unchanged, so the deletion is the only change the next
        ' save sees.
        table.AcceptChanges()
        table.Select("id=" & id)(0).Delete()
        Assert.Equal("", _db.UID_DataGridView2MySQL("Bereiche", key, "LKZ", table, defaults, "", "", "id", "id"))
        Assert.Equal("", _db.feldreadMySQL("Bereiche", "id", id, "Bereich"))
    End Sub

    <Fact>
    Public Sub TableAdapter_fills_and_saves_through_its_own_commands()
        ' Reached late-bound, as the typed tables derive from a type of System.Data.DataSetExtensions.
        Dim data As Object = New PeldaTec.PELDATECDataSet1()
        Dim adapter As Object = New PeldaTec.PELDATECDataSet1TableAdapters.bereicheTableAdapter()
        ' table is the same object as data.bereiche, typed as DataTable so that Select and Rows
        ' bind early.
        Dim table As DataTable = data.bereiche
        ' Fill clears the table first by default (ClearBeforeFill) and returns the total number of
        ' rows, so before is the stored row count.
        Dim before As Integer = adapter.Fill(data.bereiche)
        Assert.Equal(1, table.Select("Bereich = 'Allgemein'").Length)

        Dim name = "Adapterbereich " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim row As DataRow = data.bereiche.NewbereicheRow()
        row("Bereich") = name
        row("LKZ") = "N"
        table.Rows.Add(row)
        ' Update returns the number of rows it changed: here the one insert.
        Assert.Equal(1, adapter.Update(data.bereiche))
        Assert.Equal(before + 1, adapter.Fill(data.bereiche))
        Dim stored = table.Select("Bereich = '" & name & "'")
        Assert.Equal(1, stored.Length)
        stored(0)("Bereich") = name & " neu"
        Assert.Equal(1, adapter.Update(data.bereiche))
        Assert.Equal(name & " neu", _db.feldreadMySQL("Bereiche", "id", stored(0)("id").ToString(), "Bereich"))
        ' Delete only marks the row; the next Update sends the DELETE, and the refill then returns
        ' the starting count.
        stored(0).Delete()
        Assert.Equal(1, adapter.Update(data.bereiche))
        Assert.Equal(before, adapter.Fill(data.bereiche))
    End Sub

    <Fact>
    Public Sub Password_dialog_changes_the_password_through_its_parameterised_commands()
        ' The password dialog acts for the user named in this box of the login window's default
        ' instance.
        DatabaseTestUi.Part(DatabaseTestUi.DefaultForm("LoginForm1"), "VTextBox1").Text = "admin"
        Try
            ' The new password holds a quote and a colon, so statements built by pasting the value
            ' into SQL would break or store something else.
            Assert.Contains(ChangePassword("Peldatec", "Neu'Pw:1"), Function(t) t.Contains("Das Kennwort wurde geändert!"))
            Assert.Equal("Neu'Pw:1", _db.feldreadMySQL("Benutzerverwaltung", "Benutzername", "'admin'", "Passwort"))
            ' The old password differs only in letter case, so the check must compare
            ' case-sensitively for this to be refused.
            Assert.Contains(ChangePassword("neu'pw:1", "egal"), Function(t) t.Contains("Das alte Kennwort stimmt nicht"))
            Assert.Equal("Neu'Pw:1", _db.feldreadMySQL("Benutzerverwaltung", "Benutzername", "'admin'", "Passwort"))
        Finally
            ' The original password is restored even on failure; if the change never happened,
            ' this call is simply refused.
            ChangePassword("Neu'Pw:1", "Peldatec")
        End Try
        Assert.Equal("Peldatec", _db.feldreadMySQL("Benutzerverwaltung", "Benutzername", "'admin'", "Passwort"))
    End Sub

    ''' <summary>
    ''' [new] is bracketed because New is a keyword. Each call uses a fresh, never-shown dialog with
    ''' the new password typed twice.
    ''' </summary>
    Private Shared Function ChangePassword(old As String, [new] As String) As List(Of String)
        Dim dialog As New PeldaTec.Passwort()
        DatabaseTestUi.Part(dialog, "altes_PW").Text = old
        DatabaseTestUi.Part(dialog, "VTextBox1").Text = [new]
        DatabaseTestUi.Part(dialog, "VTextBox2").Text = [new]
        Return DatabaseTestUi.WithDialogsClosed(Sub() DatabaseTestUi.Invoke(dialog, "But_OK_Click", Nothing, EventArgs.Empty))
    End Function

    <Fact>
    Public Sub A_failing_statement_reports_the_server_error()
        ' On failure the method returns "Fehler <code>: <message>"; 1146 is the server's error for
        ' a missing table.
        Dim result = _db.ExecSQLSQLMySql("UPDATE Gibtsnicht SET x=1")
        Assert.StartsWith("Fehler 1146: ", result)
        ' The comparison ignores case because the server may report the table name in a different
        ' case.
        Assert.Contains("gibtsnicht", result, StringComparison.OrdinalIgnoreCase)
    End Sub

    <Fact>
    Public Sub Datenbank_initialisieren_under_another_name_builds_the_views_on_that_databases_tables()
        ' Initialising writes new connection settings to the ini file; the Finally block puts the
        ' old ones back.
        Dim restoreIni = DatabaseTestUi.KeepIni(_db)
        Dim login = DatabaseTestUi.DefaultForm("LoginForm1")
        Dim other = "PELDATEC_ZWEI"
        ' A contact that only the first database holds.
        Dim only = "Nur PELDATEC " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Assert.Equal("", _db.ExecSQLSQLMySql("INSERT Kontaktliste (Name, Status) VALUES ('" & only & "', 'aktiv')"))
        Try
            Dim settings As New PeldaTec.Einstellungen()
            ' The same server, port and app password as the fixture, under another database name.
            Dim shown = DatabaseTestUi.InitialiseDatabase(settings, login.Servername, login.Port, other, login.PWRenverelMgtuser)
            Assert.Contains(shown, Function(t) t.Contains("wurde für den App-Benutzer 'BDPMGTUSER'"))
            ' The program's account has rights on its databases only.
            Assert.StartsWith("Fehler", _db.ExecSQLSQLMySql("SELECT User FROM mysql.user"))
            Dim table As DataTable = Nothing, connection As Devart.Data.MySql.MySqlConnection = Nothing, count As String = ""
            ' The view is named with its database, so it is read from PELDATEC_ZWEI whatever
            ' database the connection defaults to.
            _db.Load_TabledataMySql("SELECT Kontaktname FROM " & other & ".Kontaktsuche", table, connection, count)
            Dim listed = table.Rows.Cast(Of DataRow)().Select(Function(r) Convert.ToString(r(0))).ToList()
            _db.Load_TabledataMySql("SELECT id FROM " & other & ".Kontaktliste WHERE Status IN ('aktiv','gesperrt')", table, connection, count)
            Assert.Equal(table.Rows.Count, listed.Count)
            Assert.DoesNotContain(listed, Function(n) n.Contains(only))
        Finally
            restoreIni()
            _db.ExecSQLSQLMySql("DELETE FROM Kontaktliste WHERE Name='" & only & "'")
            _db.ExecSQLSQLMySql("DROP DATABASE IF EXISTS " & other)
        End Try
    End Sub

    <Fact>
    Public Sub Datenbank_initialisieren_with_an_empty_app_password_makes_the_account_with_the_default_password()
        Dim restoreIni = DatabaseTestUi.KeepIni(_db)
        Dim login = DatabaseTestUi.DefaultForm("LoginForm1")
        Dim other = "PELDATEC_DREI"
        Dim settings As New PeldaTec.Einstellungen()
        Try
            ' Dropping the account first means the initialisation has to create it anew, this time
            ' with an empty app password.
            Assert.Equal("", settings.ExecSQLSQLMySql_NewDB("DROP USER 'BDPMGTUSER'", "root", "peldatec", "mysql"))
            Dim shown = DatabaseTestUi.InitialiseDatabase(settings, login.Servername, login.Port, other, "")
            Assert.Contains(shown, Function(t) t.Contains("wurde für den App-Benutzer 'BDPMGTUSER'"))
            ' The program connects with the default password that the save wrote to the ini file.
            Assert.Equal(login.PWRenverelMgtuser, _db.IniRead("Konfiguration", "PWRenverelMgtuser"))
            ' A separate client library with Pooling=false really opens the connection as
            ' BDPMGTUSER; if the password were wrong, Open would throw.
            Using connection As New MySqlConnector.MySqlConnection("Server=" & login.Servername & ";Port=" & login.Port & ";User ID=BDPMGTUSER;Password=" & login.PWRenverelMgtuser & ";Database=" & other & ";Pooling=false")
                connection.Open()
            End Using
        Finally
            restoreIni()
            ' Cleanup runs as root through the settings window, since the app account's rights are
            ' in question here.
            settings.ExecSQLSQLMySql_NewDB("DROP DATABASE IF EXISTS " & other, "root", "peldatec", "mysql")
            ' The new account has rights on the new database only: it gets them back on PELDATEC.
            settings.ExecSQLSQLMySql_NewDB("GRANT ALL PRIVILEGES ON " & login.DBPeldaTecName & ".* TO 'BDPMGTUSER'", "root", "peldatec", "mysql")
        End Try
    End Sub

    <Fact>
    Public Sub Record_and_edit_form_updates_save_a_plain_check_box()
        ' Next's upper bound is exclusive, so the number lies in 900000–999998, well apart from
        ' ordinary contact ids; it also keys the cleanup.
        Dim kontakt = New Random().Next(900000, 999999).ToString
        Assert.Equal("", _db.ExecSQLSQLMySql("INSERT Mitgliedsbeitraege (KontaktID, Bezahlt) VALUES (" & kontakt & ", 0)"))
        Dim id = _db.feldreadMySQL("Mitgliedsbeitraege", "KontaktID", kontakt, "id")
        Try
            Dim panel As New Panel()
            ' The check box's Name is the column it is saved to; the Panel only serves to hold a
            ' Controls collection.
            Dim paid As New CheckBox With {.Name = "Bezahlt", .Checked = True}
            panel.Controls.Add(paid)
            Assert.Equal("", _db.Update_DatensatzMySQL(panel.Controls, "Mitgliedsbeitraege", {{"0", "id"}}, id, "id", False, {{"", ""}}))
            ' The field reads back as the text of a .NET Boolean, "True" or "False".
            Assert.Equal("True", _db.feldreadMySQL("Mitgliedsbeitraege", "id", id, "Bezahlt"))
            paid.Checked = False
            ' The edit-form variant is given a text box named "id" that holds the record key; it
            ' is added only before that call.
            panel.Controls.Add(New TextBox With {.Name = "id", .Text = id})
            Assert.Equal("", _db.Update_EditformDatensatzMySQL(panel.Controls, "Mitgliedsbeitraege", {{"0", "id"}}, id, "id", False, {{"", ""}}))
            Assert.Equal("False", _db.feldreadMySQL("Mitgliedsbeitraege", "id", id, "Bezahlt"))
        Finally
            _db.ExecSQLSQLMySql("DELETE FROM Mitgliedsbeitraege WHERE KontaktID=" & kontakt)
        End Try
    End Sub
End Class
