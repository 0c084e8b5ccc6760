' The start of the program through its own code: the update check, the database "Datenbank initialisieren" made,
' the login window, the main window's tree and Infoboard, the settings pages for areas and access
' restrictions, help and the licence dialogs.
Imports System.Diagnostics
Imports System.Globalization
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Through IClassFixture one PeldaTecDatabaseFixture is made for all tests of this class and handed
''' to each test instance, so they all work on the same initialised database.
''' </summary>
Public Class StartLoginTests
    Implements IClassFixture(Of PeldaTecDatabaseFixture)

    ''' <summary>
    ''' The shared database helper, used both to seed rows and to check what the windows saved.
    ''' </summary>
    Private ReadOnly _db As PeldaTec.DBClasses

    Public Sub New(fixture As PeldaTecDatabaseFixture)
        _db = fixture.Db
    End Sub

    ''' <summary>
    ''' Reads a property or field of any visibility by walking up the runtime type's base classes.
    ''' DeclaredOnly is used at each level because a private member of a base class is not found
    ''' through the derived type. A property wins over a field of the same name, and a name found
    ''' nowhere throws MissingMemberException.
    ''' </summary>
    Private Shared Function Member(owner As Object, name As String) As Object
        Dim t = owner.GetType()
        Do While t IsNot Nothing
            Dim p = t.GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing Then Return p.GetValue(owner)
            Dim f = t.GetField(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return f.GetValue(owner)
            t = t.BaseType
        Loop
        Throw New MissingMemberException(owner.GetType().Name, name)
    End Function

    ''' <summary>
    ''' Joins the texts with "|", so an ordered list of node texts can be compared as one string.
    ''' </summary>
    Private Shared Function Texts(names As IEnumerable(Of String)) As String
        Return String.Join("|", names)
    End Function

    ''' <summary>
    ''' Runs the action while a timer works the dialogs it opens: the login window gets the next of
    ''' the given passwords for "admin" and "Start", a message box is closed, a yes/no prompt is
    ''' answered "Ja". Returns the texts of the message boxes and prompts.
    ''' </summary>
    Private Shared Function WithLogin(passwords As Queue(Of String), action As Action) As List(Of String)
        Dim shown As New List(Of String)
        ' This is a Windows Forms timer, so its ticks run on the UI thread, including inside the
        ' modal loops of the dialogs that the action opens.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' The visible forms are copied to a list first, because answering a dialog closes
                ' it and changes Application.OpenForms while the loop is running.
                For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToList()
                    Select Case f.GetType().Name
                        Case "RadMessageBoxForm"
                            shown.Add(CStr(Member(f, "MessageText")))
                            ' Setting DialogResult on a modal form closes it, as if OK had been
                            ' pressed.
                            f.DialogResult = DialogResult.OK
                        Case "JNInputBox"
                            shown.Add(DirectCast(Member(f, "Lbl_Prompt"), Control).Text)
                            DirectCast(Member(f, "But_OK"), Telerik.WinControls.UI.RadButton).PerformClick()
                        Case "LoginForm1"
                            ' Once the queue is empty, a login window is left alone; the caller
                            ' reads the remaining count to learn whether a login took place.
                            If passwords.Count > 0 Then
                                DirectCast(Member(f, "VTextBox1"), Control).Text = "admin"
                                DirectCast(Member(f, "VTextBox2"), Control).Text = passwords.Dequeue()
                                ' The click is posted with BeginInvoke, so it runs after this tick
                                ' returns rather than inside the loop over the open forms.
                                f.BeginInvoke(New Action(Sub() DirectCast(Member(f, "But_OK"), Telerik.WinControls.UI.RadButton).PerformClick()))
                            End If
                    End Select
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return shown
    End Function

    <Fact>
    Public Sub Datenbank_initialisieren_made_the_tables_views_seed_rows_and_the_program_user()
        Dim table As DataTable = Nothing, connection As Devart.Data.MySql.MySqlConnection = Nothing, count As String = ""
        ' Load_TabledataMySql fills table through its argument. The names are lowercased so they
        ' can be compared with the lowercase names below.
        _db.Load_TabledataMySql("SELECT LOWER(TABLE_NAME) AS n, TABLE_TYPE AS t FROM information_schema.TABLES WHERE TABLE_SCHEMA='PELDATEC'", table, connection, count)
        Dim tables = table.Select("t='BASE TABLE'").Select(Function(r) r("n").ToString()).ToList()
        ' The RENVEREL invoice views are made later, by the first RENVEREL invoice output.
        Dim views = table.Select("t='VIEW'").Select(Function(r) r("n").ToString()).Where(Function(n) Not n.StartsWith("renverel_")).ToList()
        For Each name In {"archiv", "dokumente", "bereiche", "zugriffsbeschraenkungen", "benutzerverwaltung", "konfiguration", "kontaktliste", "sonstigedaten", "spenden", "rechnungen", "artikel", "veranstaltungen", "vorlagen"}
            Assert.Contains(name, tables)
        Next
        ' Every view of the initialisation, from the first to the last one it makes.
        For Each name In {"veranstaltungsteilnehmerabfrage", "spenderabfrage", "mitgliederliste", "rechnungsliste1", "rechnungsliste", "allespenderabfrage", "gesamtauswahl", "artikelgruppen"}
            Assert.Contains(name, views)
        Next
        ' The count covers every view apart from the renverel_ ones, the eight listed above among
        ' them.
        Assert.Equal(25, views.Count)
        ' The program itself works as BDPMGTUSER, with the seeded administrator, area and licence row.
        _db.Load_TabledataMySql("SELECT CURRENT_USER() AS u", table, connection, count)
        ' CURRENT_USER() returns user@host, so only the user part is checked.
        Assert.StartsWith("BDPMGTUSER@", table.Rows(0)("u").ToString())
        ' The seeded administrator row is read back by the user name 'admin'.
        Assert.Equal("Peldatec", _db.feldreadMySQL("Benutzerverwaltung", "Benutzername", "'admin'", "Passwort"))
        Assert.Equal("Allgemein", _db.feldreadMySQL("Bereiche", "id", "1", "Bereich"))
        Assert.NotEqual("", _db.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt"))
    End Sub

    <Fact>
    Public Sub Login_refuses_a_wrong_password_and_accepts_the_seeded_administrator()
        ' A successful login writes User and Loginname into the main window's default instance.
        ' They are saved here and restored in the Finally block.
        Dim main = DatabaseTestUi.DefaultForm("MainForm1")
        Dim user As String = main.User, loginname As String = main.Loginname
        Dim shared_ = DatabaseTestUi.DefaultForm("LoginForm1")
        Using login As New PeldaTec.LoginForm1()
            ' The new login window gets the connection settings of the default instance, so it
            ' checks against the same database.
            login.Servername = shared_.Servername
            login.Port = shared_.Port
            login.DBPeldaTecName = shared_.DBPeldaTecName
            login.PWRenverelMgtuser = shared_.PWRenverelMgtuser
            Try
                DatabaseTestUi.Part(login, "VTextBox1").Text = "admin"
                DatabaseTestUi.Part(login, "VTextBox2").Text = "PELDATEC"
                ' The OK handler is invoked directly, while WithDialogsClosed closes the message
                ' box it shows and returns the message texts.
                Dim shown = DatabaseTestUi.WithDialogsClosed(Sub() DatabaseTestUi.Invoke(login, "But_OK_Click", Nothing, EventArgs.Empty))
                Assert.Contains(shown, Function(t) t.Contains("Ungültiger Benutzername oder Passwort!"))
                ' After a refused login the return text stays empty.
                Assert.Equal("", Member(login, "m_ReturnText"))

                ' The name is compared without regard to case, the password exactly.
                DatabaseTestUi.Part(login, "VTextBox1").Text = "Admin"
                DatabaseTestUi.Part(login, "VTextBox2").Text = "Peldatec"
                shown = DatabaseTestUi.WithDialogsClosed(Sub() DatabaseTestUi.Invoke(login, "But_OK_Click", Nothing, EventArgs.Empty))
                Assert.Empty(shown)
                Assert.Equal("OK", Member(login, "m_ReturnText"))
                ' The accepted name is stored in upper case, so "Admin" becomes "ADMIN".
                Assert.Equal("ADMIN", main.User)
            Finally
                main.User = user
                main.Loginname = loginname
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub The_main_window_builds_its_tree_and_Infoboard_from_the_licence_name()
        Dim main = DatabaseTestUi.DefaultForm("MainForm1")
        Dim login = DatabaseTestUi.DefaultForm("LoginForm1")
        Dim tree As Object = DatabaseTestUi.Part(main, "RadTreeView1")
        Dim licence = _db.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt")
        Dim keys = {"Servername", "Port", "DBPeldaTecName", "PWRenverelMgtuser"}
        ' The ini values and all public fields of the main window are saved because the start
        ' overwrites them. The Finally block writes the saved values back.
        Dim ini = keys.ToDictionary(Function(k) k, Function(k) _db.IniRead("Konfiguration", k))
        Dim fields = main.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public).ToDictionary(Function(f) f, Function(f) f.GetValue(main))
        Dim configHome = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        ' A new GUID folder gives this run a fresh trial state of its own.
        Dim trialHome = Path.Combine(Path.GetTempPath(), "peldatec-start-" & Guid.NewGuid().ToString("N"))
        Try
            ' The login window reads its server from the ini; a trial of its own is fresh.
            _db.IniWrite("Konfiguration", "Servername", login.Servername)
            _db.IniWrite("Konfiguration", "Port", login.Port)
            _db.IniWrite("Konfiguration", "DBPeldaTecName", login.DBPeldaTecName)
            _db.IniWrite("Konfiguration", "PWRenverelMgtuser", login.PWRenverelMgtuser)
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", trialHome)

            For Each name In {"BDPFAKT", "FENSADEX"}
                ' The licence name is written into Konfiguration, and the start then builds the
                ' tree and the Infoboard for that name.
                _db.ExecSQLSQLMySql("UPDATE Konfiguration SET Alias_Inhalt='" & name & "' WHERE Name='Lizenz'")
                ' The tree is emptied before each start, so the checks below see only the nodes
                ' built by this round.
                tree.Nodes.Clear()
                ' The first showing of the main window runs its start; later starts run it again.
                Dim passwords As New Queue(Of String)({"Peldatec"})
                Dim shown = WithLogin(passwords,
                    Sub()
                        main.Show()
                        ' The password is used up only if Show ran the start. If it is still
                        ' queued, the window was already shown in an earlier round, so the load
                        ' handler is invoked directly.
                        If passwords.Count > 0 Then DatabaseTestUi.Invoke(main, "MainForm1_Load", main, EventArgs.Empty)
                    End Sub)
                ' An empty list means the start showed no message box or prompt.
                Assert.Empty(shown)
                Assert.Equal(name, main.Lizname)
                Assert.Equal("ADMIN", main.User)

                ' The tree is typed Object and its nodes are reached late-bound, so they are cast
                ' from IEnumerable.
                Dim nodes As IEnumerable(Of Object) = CType(tree.Nodes, IEnumerable).Cast(Of Object)()
                ' Nodes hidden by the start do not count, so only the visible ones are compared.
                Dim shownNodes = nodes.Where(Function(n) n.Visible).Select(Function(n) CStr(n.Text))
                Assert.Equal("Kontakte|Textverarbeitung|KI-Assistent|Auswertungen|Verwaltung|Import/Export", Texts(shownNodes))
                ' Gives the joined texts of the child nodes under the first top-level node with
                ' the given text.
                Dim children = Function(text As String) Texts(CType(nodes.First(Function(n) n.Text = text).Nodes, IEnumerable).Cast(Of Object)().Select(Function(n) CStr(n.Text)))
                Assert.Equal("Kontakt hinzufügen|Kontakt löschen", children("Kontakte"))
                Assert.Equal("Recherche|Textüberarbeitung", children("KI-Assistent"))
                ' The administrator sees the settings rows of Konfiguration and the user administration.
                Assert.EndsWith("|Benutzer", children("Verwaltung"))
                Assert.StartsWith("Einstellungslink", children("Verwaltung"))

                Dim board = DatabaseTestUi.DefaultForm("Infoboard_vb")
                Assert.True(main.Infoboard_open)
                Assert.Same(main, board.MdiParent)
                ' The Infoboard shows today's date in German long form, such as "01. Januar …".
                Assert.Equal(Date.Now.ToString("dd. MMMM yyyy", CultureInfo.CreateSpecificCulture("de-DE")), DatabaseTestUi.Part(board, "RadLabel5").Text)
                ' The two licence names lead to different Import/Export entries and Infoboard
                ' labels.
                If name = "BDPFAKT" Then
                    Assert.Equal("", children("Import/Export"))
                    Assert.Equal("Kunden-/Artikelverwaltung/Fakturierung", DatabaseTestUi.Part(board, "RadLabel7").Text)
                    Assert.Equal("Aktuelle Umsätze", DatabaseTestUi.Part(board, "RadLabel10").Text)
                Else
                    Assert.Equal("Spenden(.STA)|Spenden(.CSV)|Stammdaten(.CSV)|DB-Migration", children("Import/Export"))
                    Assert.Equal("Hilfswerk Musterstadt", DatabaseTestUi.Part(board, "RadLabel7").Text)
                    Assert.Equal("Aktuelle Spenden", DatabaseTestUi.Part(board, "RadLabel10").Text)
                End If
                ' The board is closed, so the next round opens it anew.
                board.Close()
            Next
        Finally
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", configHome)
            _db.ExecSQLSQLMySql("UPDATE Konfiguration SET Alias_Inhalt='" & licence & "' WHERE Name='Lizenz'")
            For Each k In keys
                _db.IniWrite("Konfiguration", k, ini(k))
            Next
            tree.Nodes.Clear()
            main.Hide()
            For Each f In fields
                f.Key.SetValue(main, f.Value)
            Next
            Try
                ' A missing folder makes Directory.Delete throw DirectoryNotFoundException, which
                ' is an IOException, so this also covers a run in which the folder was never made.
                Directory.Delete(trialHome, True)
            Catch ex As IOException
            End Try
        End Try
    End Sub

    <Fact>
    Public Sub Areas_and_access_restrictions_are_saved_and_reloaded()
        ' An eight-character GUID suffix keeps the area name unique, so the Select below finds
        ' exactly this row.
        Dim name = "Bereich " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim settings As New PeldaTec.Einstellungen()
        ' Any dialogs raised while the settings window loads are closed.
        DatabaseTestUi.WithDialogsClosed(Sub() settings.Show())

        ' "Bereich hinzufügen" asks for the name, "Speichern" keeps an edit of the grid.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each box In Application.OpenForms.OfType(Of PeldaTec.InputBox)().Where(Function(f) f.Visible).ToList()
                    DatabaseTestUi.Part(box, "VTextBox1").Text = name
                    DirectCast(DatabaseTestUi.Part(box, "But_OK"), Telerik.WinControls.UI.RadButton).PerformClick()
                Next
            End Sub
        timer.Start()
        Try
            DatabaseTestUi.Invoke(settings, "RadButton5_Click", Nothing, EventArgs.Empty)
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        ' Member returns Object; the assignment narrows it to the DataTable behind the areas grid.
        Dim areas As DataTable = Member(settings, "dataTable3")
        Dim added = areas.Select("Bereich = '" & name & "'")
        Assert.Equal(1, added.Length)
        Dim areaId = added(0)("id").ToString()
        ' The grid's row is edited in memory, and the save button has to write the change to the
        ' database.
        added(0)("Bereich") = name & " neu"
        Assert.Contains(DatabaseTestUi.WithDialogsClosed(Sub() DatabaseTestUi.Invoke(settings, "RadButton6_Click", Nothing, EventArgs.Empty)), Function(t) t.Contains("Ihre Änderung wurde gespeichert!"))

        ' "Beschränkung hinzufügen" for the administrator and the new area.
        Dim adminId = _db.feldreadMySQL("Benutzerverwaltung", "Benutzername", "'admin'", "id")
        Try
            Dim users = DirectCast(DatabaseTestUi.Part(settings, "RadDropDownList1"), Telerik.WinControls.UI.RadDropDownList)
            Dim ranges = DirectCast(DatabaseTestUi.Part(settings, "RadDropDownList2"), Telerik.WinControls.UI.RadDropDownList)
            ' SelectedValue takes the id as an Integer; feldreadMySQL returns it as text.
            users.SelectedValue = CInt(adminId)
            ' Entering the list reloads the areas, the new one among them.
            DatabaseTestUi.Invoke(settings, "RadDropDownList2_GotFocus", ranges, EventArgs.Empty)
            ranges.SelectedValue = CInt(areaId)
            ' Adding the restriction must show no message at all.
            Assert.Empty(DatabaseTestUi.WithDialogsClosed(Sub() DatabaseTestUi.Invoke(settings, "RadButton7_Click", Nothing, EventArgs.Empty)))

            ' A settings window opened anew shows both, as saved.
            settings.Close()
            ' A new window reads from the database, so what it shows is what was saved.
            Dim reopened As New PeldaTec.Einstellungen()
            DatabaseTestUi.WithDialogsClosed(Sub() reopened.Show())
            Dim reloaded As DataTable = Member(reopened, "dataTable3")
            ' The area is looked up by id, because its name has changed.
            Assert.Equal(name & " neu", reloaded.Select("id = " & areaId)(0)("Bereich"))
            Dim restrictions As DataTable = Member(reopened, "dataTable4")
            Dim restriction = restrictions.Select("Bereich = '" & name & " neu'")
            Assert.Equal(1, restriction.Length)
            Assert.Equal("admin", restriction(0)("Name"))

            ' Deleting the row and "Speichern" removes the restriction again.
            restriction(0).Delete()
            Assert.Contains(DatabaseTestUi.WithDialogsClosed(Sub() DatabaseTestUi.Invoke(reopened, "RadButton8_Click", Nothing, EventArgs.Empty)), Function(t) t.Contains("Ihre Änderung wurde gespeichert!"))
            ' Once the restriction is deleted, no row for the area is left, and the lookup returns
            ' "".
            Assert.Equal("", _db.feldreadMySQL("Zugriffsbeschraenkungen", "BereichID", areaId, "id"))
            reopened.Close()
        Finally
            settings.Dispose()
            ' The restrictions go first, since they point at the area through BereichID. Both
            ' deletes run even when an assertion above failed.
            _db.ExecSQLSQLMySql("DELETE FROM Zugriffsbeschraenkungen WHERE BereichID=" & areaId)
            _db.ExecSQLSQLMySql("DELETE FROM Bereiche WHERE id=" & areaId)
        End Try
    End Sub

    <Fact>
    Public Sub The_update_check_asks_only_for_a_higher_served_version_and_Nein_goes_on()
        ' The constructor's check, as from a folder named BDPMGTAPP, against the static stand-in's version file.
        Dim served = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "servers", "www", "Version_PeldaTecSetup.txt")
        Dim version = File.ReadAllText(served)
        ' The check is private and shared (static), so it is reached through reflection and
        ' invoked without an instance.
        Dim check = GetType(PeldaTec.MainForm1).GetMethod("CheckApplicationUpdate", BindingFlags.NonPublic Or BindingFlags.Static)
        Dim asked As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' Only modal forms are answered. The question's text is recorded and its "No"
                ' button is clicked.
                For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                    asked.Add(CStr(Member(dialog, "msgbox_text")))
                    DatabaseTestUi.AllControls(dialog).OfType(Of Button)().Single(Function(b) b.Text = "No").PerformClick()
                Next
            End Sub
        timer.Start()
        Try
            ' The served version is the program's own: no question, the start goes on.
            Assert.False(check.Invoke(Nothing, Nothing))
            Assert.Empty(asked)
            ' A higher one: the question, and "Nein" goes on as well.
            File.WriteAllText(served, "1.0.0.1")
            Assert.False(check.Invoke(Nothing, Nothing))
            ' Assert.Single also proves that the question was asked exactly once.
            Assert.Contains("Ein Update von Version 1.0.0.0 auf Version 1.0.0.1", Assert.Single(asked))
        Finally
            timer.Stop()
            timer.Dispose()
            ' The version file is written back, so later runs see the program's own version again.
            File.WriteAllText(served, version)
        End Try
    End Sub

    <Fact>
    Public Sub Help_opens_the_configured_help_address_with_the_desktop_opener()
        ' Opened runs the action and returns the address that was handed to the desktop opener.
        Dim opened = DatabaseTestUi.Opened(
            Sub()
                Using login As New PeldaTec.LoginForm1()
                    DatabaseTestUi.Invoke(login, "RadButton3_Click", Nothing, EventArgs.Empty)
                End Using
            End Sub)
        Assert.Equal(System.Configuration.ConfigurationManager.AppSettings("Hilfelink"), opened)
        ' The address serves the help document (the static stand-in's placeholder).
        Assert.Equal(1, UglyToad.PdfPig.PdfDocument.Open(New Net.WebClient().DownloadData(opened)).NumberOfPages)
    End Sub

    <Fact>
    Public Sub Lizenzierung_opens_the_register_dialog_which_keeps_no_key_that_does_not_fit()
        ' Both XDG folders point into a new temporary home, so the register dialog finds a fresh
        ' installation. The old values are restored in the Finally block.
        Dim dataHome = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
        Dim configHome = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Dim home = Path.Combine(Path.GetTempPath(), "peldatec-register-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(home, "data"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(home, "config"))
        Try
            Using login As New PeldaTec.LoginForm1()
                ' A fresh installation: the demo licence data is written and the dialog opens beside the login window.
                DatabaseTestUi.Invoke(login, "RadButton4_Click", Nothing, EventArgs.Empty)
                ' Exactly one register dialog must be visible.
                Dim register = Application.OpenForms.OfType(Of PeldaTec.FrmRegister)().Single(Function(f) f.Visible)
                Try
                    Assert.Equal("Max Mustermann", DatabaseTestUi.Part(register, "RadTextBox1").Text)
                    Assert.Equal("", DatabaseTestUi.Part(register, "RadTextBox6").Text)
                    ' The key has the right shape, but it does not fit the data and this PC.
                    DatabaseTestUi.Part(register, "RadTextBox6").Text = "ABCDEF-123456-ABCDEF-123456-ABCDEF"
                    Dim shown = DatabaseTestUi.WithDialogsClosed(Sub() DirectCast(DatabaseTestUi.Part(register, "But_OK"), Telerik.WinControls.UI.RadButton).PerformClick())
                    Assert.Contains(shown, Function(t) t.Contains("Der Lizenzkey ist für diese Angaben und diesen PC nicht gültig."))
                    Assert.True(register.Visible)
                    ' A new DBClasses reads the ini from the redirected folder, where the demo key
                    ' is still stored.
                    Assert.Equal("DEMO-LICENSE-KEY-PLACEHOLDER", New PeldaTec.DBClasses().IniRead("Lizenz", "UserLicenseKey"))
                Finally
                    register.Close()
                End Try
            End Using
        Finally
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", dataHome)
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", configHome)
            Try
                Directory.Delete(home, True)
            Catch ex As IOException
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' An expired trial ends the program when the register dialog is closed without a key, as the
    ''' "Nein" answer does. The program ends its process there, so the licence test runs in a test
    ''' process of its own (ExpiredTrialRun) and writes what it saw to a file.
    ''' </summary>
    <Theory>
    <InlineData("Ja")>
    <InlineData("Nein")>
    Public Sub An_expired_trial_ends_the_program_whether_or_not_the_register_dialog_was_opened(answer As String)
        Dim home = Path.Combine(Path.GetTempPath(), "peldatec-expired-" & Guid.NewGuid().ToString("N"))
        ' The lock file in the redirected config folder holds the trial's first and last run.
        Dim lockFile = Path.Combine(home, "config", "sevLock", "PeldaTec.lock")
        Directory.CreateDirectory(Path.GetDirectoryName(lockFile))
        Dim stamp = Function(d As Date) d.ToUniversalTime().ToString("yyyy-MM-dd'T'HH:mm:ss'Z'", CultureInfo.InvariantCulture)
        ' A first run 40 days ago is past the 30-day trial named in the expected message. The
        ' timestamps are written in UTC as ISO 8601.
        File.WriteAllLines(lockFile, {"FirstRun=" & stamp(Date.Now.AddDays(-40)), "LastRun=" & stamp(Date.Now.AddDays(-1))})
        Dim seen = Path.Combine(home, "seen.txt")
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        ' The child runs only ExpiredTrialRun's test through the xUnit console under mono.
        ' -noshadow makes it run from this folder.
        Dim info As New ProcessStartInfo("mono", "xunit.console.exe PeldaTec.Tests.dll -noshadow -method PeldaTec.Tests.ExpiredTrialRun.Lizenztest_answers_the_prompt") With {
            .WorkingDirectory = folder, .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        ' These variables are set for the child process only; the parent's own environment stays
        ' as it is.
        info.EnvironmentVariables("XDG_CONFIG_HOME") = Path.Combine(home, "config")
        info.EnvironmentVariables("XDG_DATA_HOME") = Path.Combine(home, "data")
        info.EnvironmentVariables("PELDATEC_EXPIRED_TRIAL_SEEN") = seen
        info.EnvironmentVariables("PELDATEC_EXPIRED_TRIAL_ANSWER") = answer
        Try
            Using child = Process.Start(info)
                ' Both output streams are read asynchronously, so the child is not blocked by a
                ' full pipe; the text itself is not used.
                child.StandardOutput.ReadToEndAsync()
                child.StandardError.ReadToEndAsync()
                ' The child must end within 120000 ms (two minutes), and with exit code 0.
                Assert.True(child.WaitForExit(120000), "the test process did not end")
                Assert.Equal(0, child.ExitCode)
            End Using
            Dim lines = File.ReadAllLines(seen)
            Assert.Contains(lines, Function(l) l.Contains("der Testzeitraum von 30 Tagen ist abgelaufen"))
            ' The register dialog was noted only when the prompt was answered "Ja".
            Assert.Equal(answer = "Ja", lines.Contains("FrmRegister"))
            Assert.Contains("Lizenztest", lines)
            ' "login goes on" is noted after Lizenztest returns, so its absence shows that the
            ' process ended inside Lizenztest.
            Assert.DoesNotContain("login goes on", lines)
        Finally
            Try
                Directory.Delete(home, True)
            Catch ex As IOException
            End Try
        End Try
    End Sub

    <Theory>
    <InlineData("RadGridView2", 40)>
    <InlineData("RadGridView3", 10)>
    Public Sub In_personnel_mode_the_Infoboard_lists_the_birthdays_and_anniversaries_of_the_next_month(grid As String, years As Integer)
        Dim main = DatabaseTestUi.DefaultForm("MainForm1")
        ' Every public field of the main window is saved and set back in the Finally block.
        Dim fields = main.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public).ToDictionary(Function(f) f, Function(f) f.GetValue(main))
        ' The result says whether this test showed the window, and so whether it has to close it
        ' at the end.
        Dim shown = DatabaseTestUi.ShowMainWindow(main)
        Dim name = "Infoboard-" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' Born 40 years and joined 10 years before the first of next month, which in December is in January.
        Dim nextMonth = New Date(Date.Today.Year, Date.Today.Month, 1).AddMonths(1)
        _db.ExecSQLSQLMySql("INSERT Kontaktliste (Vorname,Name,Ort,CuraPatNr,Status) VALUES('Jana','" & name & "','Beispielstadt','0','aktiv')")
        Dim id = _db.feldreadMySQL("Kontaktliste", "Name", "'" & name & "'", "id")
        _db.ExecSQLSQLMySql("INSERT Sonstigedaten (KontaktID,Geburtsdatum,Eintrittsdatum) VALUES(" & id & ",'" & nextMonth.AddYears(-40).ToString("yyyy-MM-dd") & "','" & nextMonth.AddYears(-10).ToString("yyyy-MM-dd") & "')")
        ' The board loads its edit picture by a Windows path, which the picture loader here takes
        ' literally as one file name (which the file functions here would map to the picture itself).
        Dim picture = "'" & Application.StartupPath & "\images\edit.png'"
        ' The single quotes keep each path one argument, and the copy is removed with rm in the
        ' Finally block.
        Process.Start("cp", "'" & Path.Combine(Application.StartupPath, "images", "edit.png") & "' " & picture).WaitForExit()
        Try
            ' The licence name is trimmed and put in upper case, as the start stores it.
            main.Lizname = Trim(UCase(_db.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt")))
            ' Personal switches the main window into personnel mode, in which the board fills the
            ' birthday and anniversary lists.
            main.Personal = True
            ' The button opens the Infoboard and must show no dialog.
            Assert.Empty(DatabaseTestUi.WithDialogsClosed(Sub() DatabaseTestUi.Invoke(main, "RadButton1_Click", Nothing, EventArgs.Empty)))
            Dim board = DatabaseTestUi.DefaultForm("Infoboard_vb")
            ' The birthday list counts the years of age, the anniversary list the years since joining.
            Dim rows = DirectCast(DatabaseTestUi.Part(board, grid), Telerik.WinControls.UI.RadGridView).ChildRows
            ' Column 2 holds "Name, Vorname" and column 3 the count of years. The one-element
            ' array requires exactly one row for this contact.
            Assert.Equal({years}, rows.Where(Function(r) CStr(r.Cells(2).Value) = name & ", Jana").Select(Function(r) CInt(r.Cells(3).Value)))
        Finally
            DatabaseTestUi.Invoke(main, "Formopen")
            _db.ExecSQLSQLMySql("DELETE FROM Sonstigedaten WHERE KontaktID=" & id)
            _db.ExecSQLSQLMySql("DELETE FROM Kontaktliste WHERE id=" & id)
            ' -f keeps rm quiet if the copy was never made.
            Process.Start("rm", "-f " & picture).WaitForExit()
            For Each f In fields
                f.Key.SetValue(main, f.Value)
            Next
            ' The window is closed only when this test showed it.
            If shown Then main.Close()
        End Try
    End Sub
End Class

''' <summary>Runs only inside the test process started by StartLoginTests, which sets the variables.</summary>
Public Class ExpiredTrialFactAttribute
    Inherits FactAttribute

    Public Sub New()
        ' Outside the child process the variable is not set, so an ordinary test run skips this
        ' fact.
        If Environment.GetEnvironmentVariable("PELDATEC_EXPIRED_TRIAL_SEEN") Is Nothing Then Skip = "runs in the process StartLoginTests starts"
    End Sub
End Class

Public Class ExpiredTrialRun

    <ExpiredTrialFact>
    Public Sub Lizenztest_answers_the_prompt()
        Dim seen = Environment.GetEnvironmentVariable("PELDATEC_EXPIRED_TRIAL_SEEN")
        Dim answer = Environment.GetEnvironmentVariable("PELDATEC_EXPIRED_TRIAL_ANSWER")
        ' Each note is appended as its own line, which the parent reads back with ReadAllLines.
        Dim note = Sub(text As String) File.AppendAllText(seen, text & vbLf)
        Using form As New PeldaTec.LoginForm1()
            Dim timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each open As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
                        If TypeOf open Is PeldaTec.JNInputBox Then
                            ' Line breaks in the prompt become spaces, so the parent can find the
                            ' message on one line. "Ja" clicks OK and anything else clicks Cancel.
                            note(DatabaseTestUi.Part(open, "Lbl_Prompt").Text.Replace(vbCrLf, " "))
                            DirectCast(DatabaseTestUi.Part(open, If(answer = "Ja", "But_OK", "But_Cancel")), Telerik.WinControls.UI.RadButton).PerformClick()
                        ElseIf TypeOf open Is Telerik.WinControls.RadMessageBoxForm Then
                            note(DirectCast(open, Telerik.WinControls.RadMessageBoxForm).MessageText)
                            open.DialogResult = DialogResult.OK
                        ElseIf TypeOf open Is PeldaTec.FrmRegister Then
                            ' Closed without a key.
                            note("FrmRegister")
                            ' Cancel closes the register dialog without a key.
                            open.DialogResult = DialogResult.Cancel
                        End If
                    Next
                End Sub
            timer.Start()
            ' This note is written before the call, so the parent sees that Lizenztest was
            ' reached.
            note("Lizenztest")
            ' Lizenztest is private, so it is invoked on the form through reflection.
            GetType(PeldaTec.LoginForm1).GetMethod("Lizenztest", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, Nothing)
            timer.Stop()
            ' This line is reached only if Lizenztest returns instead of ending the process.
            note("login goes on")
        End Using
    End Sub
End Class
