Imports System.Net
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports Telerik.WinControls
Imports Telerik.WinControls.Styles
Imports System.Data.SqlClient
Imports sevSoft
Imports Telerik.Licensing
Imports Devart.Data.MySql
Imports Telerik.WinControls.UI

''' <summary>
''' Login dialog that also runs the start-up checks. The ShowDialog overload must run first: it
''' fills Servername, DBPeldaTecName, Port and PWRenverelMgtuser from the INI "Konfiguration"
''' section, and every connection string built later in this class depends on them. It then checks
''' for a second instance and runs Lizenztest before the form appears. But_OK checks the credentials
''' against Benutzerverwaltung and hands the user to MainForm1. RadButton2 opens the settings for
''' administrators, and RadButton4 restarts registration.
''' </summary>
Public Class LoginForm1

    ''' <summary>
    ''' Shared helper for INI reads and writes and for MySQL table loads; every handler here uses
    ''' this one instance.
    ''' </summary>
    Dim oDBClasses As New DBClasses
    ''' <summary>
    ''' Only stored from ShowDialog's BlankValid argument.
    ''' </summary>
    Protected m_BlankValid As Boolean = True
    ''' <summary>
    ''' Holds "OK" only after But_OK accepts the login. ShowDialog, the cancel button and a failed
    ''' login set it to "". ShowDialog passes it back out through EnteredText.
    ''' </summary>
    Protected m_ReturnText As String = ""
    ''' <summary>
    ''' Host put in place of XXX in the connection string. An empty value means nothing is
    ''' configured: But_OK stays disabled, and RadButton2 allows the settings dialog without a
    ''' login.
    ''' </summary>
    Public Servername As String
    ''' <summary>
    ''' Configured server after name resolution. It may hold two hosts split by "|", and the
    ''' dropdown handler picks one of them into Servername.
    ''' </summary>
    Public Servername1 As String
    Public Loginname As String
    Public User As String
    Public Port As String
    Public DBPeldaTecName As String
    Public DBSelect As String
    Public DB1Text As String
    Public DB2Text As String
    Public DB1Name As String
    Public DB2Name As String
    Public Scanordner As String
    ''' <summary>
    ''' Put in place of PPP in the connection string.
    ''' </summary>
    Public PWRenverelMgtuser As String
    Public UserID As String
    Public Programmversion As String
    Public XRechnung As String
    Public Test As String
    Public Archivfunktion As String
    ''' <summary>
    ''' Count of running processes that match this application; starts at 0 for each form instance.
    ''' </summary>
    Dim zahl As Integer
    ''' <summary>
    ''' Untyped license fields read from the INI "Lizenz" section. They are copied into the lock's
    ''' user-data slots before a key is generated.
    ''' </summary>
    Public UserName
    Public UserCompany
    Public UserAddress
    Public UserPostalcode
    Public UserCity
    Public UserLicenseKey
    Public UserOtherInfo1
    ''' <summary>
    ''' Set True only by Lizenztest, when a matching full key is found or the demo is still within
    ''' its days.
    ''' </summary>
    Public LicOK As Boolean
    Private Personal As Boolean

    ''' <summary>
    ''' Styling only: rounded shapes and solid fills for the Telerik buttons, text boxes and
    ''' dropdown. No login state is touched.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        VButton1.BackColor = Color.Transparent
        VButton1.ButtonElement.Shape = New RoundRectShape(10)
        VButton1.ButtonElement.ButtonFillElement.GradientStyle = GradientStyles.Solid
        VButton1.ButtonElement.ButtonFillElement.BackColor = Color.FromArgb(242, 252, 250)

        VButton2.BackColor = Color.Transparent
        VButton2.ButtonElement.Shape = New RoundRectShape(10)
        VButton2.ButtonElement.ButtonFillElement.GradientStyle = GradientStyles.Solid
        VButton2.ButtonElement.ButtonFillElement.BackColor = Color.FromArgb(242, 252, 250)

        But_OK.BackColor = Color.Transparent
        But_OK.ButtonElement.Shape = New RoundRectShape(10)
        But_OK.ButtonElement.ButtonFillElement.GradientStyle = GradientStyles.Solid
        But_OK.ButtonElement.ButtonFillElement.BackColor = Color.FromArgb(242, 252, 250)

        VTextBox1.BackColor = Color.Transparent
        VTextBox1.TextBoxElement.Shape = New RoundRectShape(5)
        VTextBox1.TextBoxElement.Fill.GradientStyle = GradientStyles.Solid
        VTextBox1.TextBoxElement.Fill.BackColor = Color.FromArgb(255, 255, 255)

        VTextBox2.BackColor = Color.Transparent
        VTextBox2.TextBoxElement.Shape = New RoundRectShape(5)
        VTextBox2.TextBoxElement.Fill.GradientStyle = GradientStyles.Solid
        VTextBox2.TextBoxElement.Fill.BackColor = Color.FromArgb(255, 255, 255)

        RadDropDownList1.BackColor = Color.Transparent
        RadDropDownList1.RootElement.BackColor = Color.Transparent
        ' The flags choose which corners are rounded. The text box rounds the first pair and the
        ' arrow button the second pair, so together they form one rounded outline.
        RadDropDownList1.RootElement.Shape = New RoundRectShape(5, True, True, True, True)
        RadDropDownList1.DropDownListElement.BackColor = Color.Transparent
        RadDropDownList1.DropDownListElement.Shape = New RoundRectShape(5, True, True, True, True)
        RadDropDownList1.DropDownListElement.ArrowButton.Shape = New RoundRectShape(5, False, False, True, True)
        RadDropDownList1.DropDownListElement.ArrowButton.Fill.GradientStyle = GradientStyles.Solid
        RadDropDownList1.DropDownListElement.ArrowButton.Fill.BackColor = Color.FromArgb(242, 252, 250)
        RadDropDownList1.DropDownListElement.ArrowButton.Border.ForeColor = Color.FromArgb(148, 202, 188)
        ' Only the arrow button's left border is kept, which draws a single divider against the
        ' text area.
        RadDropDownList1.DropDownListElement.ArrowButton.Border.RightWidth = 0
        RadDropDownList1.DropDownListElement.ArrowButton.Border.TopWidth = 0
        RadDropDownList1.DropDownListElement.ArrowButton.Border.BottomWidth = 0
        RadDropDownList1.DropDownListElement.TextBox.BackColor = Color.Transparent
        RadDropDownList1.DropDownListElement.TextBox.Shape = New RoundRectShape(5, True, True, False, False)
        RadDropDownList1.DropDownListElement.TextBox.Fill.GradientStyle = GradientStyles.Solid
        RadDropDownList1.DropDownListElement.TextBox.Fill.BackColor = Color.FromArgb(255, 255, 255)
        RadDropDownList1.DropDownListElement.TextBox.Padding = New Padding(5, 4, 3, 3)
        ' Clips the control to its root shape, so the transparent corners show the form behind
        ' them.
        RadDropDownList1.RootElement.ApplyShapeToControl = True

    End Sub

    ''' <summary>
    ''' Escapes text for a single-quoted MySQL literal: backslashes are doubled, then quotes are
    ''' doubled. Example: a\'b becomes a\\''b. Both login queries pass user input through this.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Opens the settings dialog. With a server configured, both fields must be filled and the
    ''' account must be an administrator. With no server and a blank field, settings open without a
    ''' login, so a first configuration can be entered.
    ''' </summary>
    Private Sub RadButton2_Click(sender As Object, e As EventArgs) Handles RadButton2.Click

        Dim strSQL As String
        Dim RueckText As String
        Dim dt_upd As New DataTable

        If Servername <> "" And (VTextBox1.Text = "" Or VTextBox2.Text = "") Then
            RadMessageBox.Show(Me, "Bitte Admin-Benutzername und Passwort eingeben, um in die Einstellungen zu öffnen!", "Fehler")
            Exit Sub
        End If

        ' User is cleared so that no earlier name is carried into the settings dialog.
        If Servername = "" And (VTextBox1.Text = "" Or VTextBox2.Text = "") Then
            User = ""
            Me.Cursor = Cursors.Default
            Einstellungen.ShowDialog()
            Einstellungen.Dispose()
            Exit Sub
        End If

        ' The template from settings holds the placeholders XXX, YYY, ZZZ and PPP, replaced by
        ' server, database name, port and password. But_OK and Load_DatasetMySQL build the
        ' connection the same way.
        Dim ConnectionString As String = My.Settings.PELDATECConnectionString1
        ConnectionString = Replace(ConnectionString, "XXX", Servername)
        ConnectionString = Replace(ConnectionString, "YYY", DBPeldaTecName)
        ConnectionString = Replace(ConnectionString, "ZZZ", Port)
        ConnectionString = Replace(ConnectionString, "PPP", PWRenverelMgtuser)
        Dim con As MySqlConnection = New MySqlConnection(ConnectionString)
        ' Open is outside any Try, so an unreachable server raises the exception out of this click
        ' handler.
        con.Open()

        Loginname = VTextBox1.Text

        ' UPPER on both sides makes the user name case-insensitive. For example, "admin" becomes
        ' 'ADMIN'. BINARY makes the password compare byte for byte, so case matters there. LKZ='N'
        ' limits the search to rows whose LKZ is N.
        strSQL = "SELECT * FROM Benutzerverwaltung WHERE UPPER(Benutzername) = '" + SqlText(UCase(VTextBox1.Text)) + "' AND BINARY Passwort = '" + SqlText(VTextBox2.Text) + "' AND LKZ='N'"
        RueckText = ""

        ' Only the row count of dt_upd decides the outcome here; RueckText is not checked.
        oDBClasses.Load_TabledataMySql(strSQL, dt_upd, con, RueckText)

        If dt_upd.Rows.Count = 0 Then
            RadMessageBox.Show("Ungültiger Benutzername oder Passwort!", "Fehler")
            dt_upd = Nothing
            con.Close()
            Me.Cursor = Cursors.Default
            Exit Sub

        Else
            ' Only the first matching row is checked, and its Administrator column must trim to
            ' the text "1".
            If Trim(dt_upd.Rows(0)("Administrator").ToString) <> "1" Then
                Me.Cursor = Cursors.Default
                RadMessageBox.Show("Zugriff nur für Administratoren!", "Fehler")
                dt_upd = Nothing
                con.Close()
                Exit Sub
            Else
                ' On success the matched id and the uppercased name are kept. Einstellungen is
                ' disposed after closing, so the next access creates a fresh default instance.
                UserID = dt_upd.Rows(0)("id").ToString
                dt_upd = Nothing
                con.Close()
                Me.Cursor = Cursors.Default
                User = UCase(VTextBox1.Text)
                Einstellungen.ShowDialog()
                Einstellungen.Dispose()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Opens the help link from AppSettings "Hilfelink". If a browser exists at the fixed install
    ''' path, it opens the link in app mode with the URL quoted. On Unix the link goes to xdg-open.
    ''' Otherwise the link is passed straight to Process.Start.
    ''' </summary>
    Private Sub RadButton3_Click(sender As Object, e As EventArgs) Handles RadButton3.Click

        Dim myProcess As Process

        Dim fullPath As String = System.Configuration.ConfigurationManager.AppSettings("Hilfelink")

        If My.Computer.FileSystem.FileExists("C:\Program Files (x86)\Google\Chrome\Application\chrome.exe") Then
            myProcess = New Process()
            myProcess.StartInfo.FileName = "C:\Program Files (x86)\Google\Chrome\Application\chrome.exe"
            myProcess.StartInfo.Arguments = "--app=" & """" & fullPath & """"

            myProcess.Start()
        ElseIf Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", fullPath)
        Else
            Process.Start(fullPath)
        End If
        Exit Sub

    End Sub
    ''' <summary>
    ''' Restarts registration. It reads the license data the same way Lizenztest does and lets the
    ''' lock generate the expected key. It then compares that key with the stored one.
    ''' UserOtherInfo1 is not recomputed here, so it reuses the value Lizenztest set during
    ''' ShowDialog.
    ''' </summary>
    Private Sub RadButton4_Click(sender As Object, e As EventArgs) Handles RadButton4.Click

        Dim Lock As New sevLock("YOUR_SEVLOCK_KEY")

        UserLicenseKey = oDBClasses.IniRead("Lizenz", "UserLicenseKey")

        ' An empty key means first use. Default demo data is written so that the reads below
        ' return a complete set.
        If UserLicenseKey = "" Then
            oDBClasses.IniWrite("Lizenz", "UserName", "Max Mustermann")
            oDBClasses.IniWrite("Lizenz", "UserCompany", "")
            oDBClasses.IniWrite("Lizenz", "UserAddress", "")
            oDBClasses.IniWrite("Lizenz", "UserPostalcode", "99999")
            oDBClasses.IniWrite("Lizenz", "UserCity", "Musterstadt")
            oDBClasses.IniWrite("Lizenz", "UserLicenseKey", "DEMO-LICENSE-KEY-PLACEHOLDER")
        End If

        UserName = oDBClasses.IniRead("Lizenz", "UserName")

        UserCompany = oDBClasses.IniRead("Lizenz", "UserCompany")

        UserAddress = oDBClasses.IniRead("Lizenz", "UserAddress")

        UserPostalcode = oDBClasses.IniRead("Lizenz", "UserPostalcode")

        UserCity = oDBClasses.IniRead("Lizenz", "UserCity")

        UserLicenseKey = oDBClasses.IniRead("Lizenz", "UserLicenseKey")

        With Lock

            .UserMode = sevLock.sevLockUserMode.sevUserModeMultiple

            .AppId = "PeldaTec"

            Dim err As sevLock.sevLockErrCode = Lock.ErrCode

            .UserData(sevLock.sevLockUserData.sevUserData0) = UserName
            .UserData(sevLock.sevLockUserData.sevUserData1) = UserCompany
            .UserData(sevLock.sevLockUserData.sevUserData2) = UserAddress
            .UserData(sevLock.sevLockUserData.sevUserData3) = UserPostalcode
            .UserData(sevLock.sevLockUserData.sevUserData4) = UserCity
            .UserData(sevLock.sevLockUserData.sevUserData6) = UserOtherInfo1

            ' The generated key depends on the slots set just above, so those must be filled
            ' first. Slot 9 receives the result only afterwards.
            Dim Lk As String = Lock.CreateNewKey("PeldaTec")

            .UserData(sevLock.sevLockUserData.sevUserData9) = Lk
            If UserLicenseKey = Lk Then

                If UserLicenseKey = "DEMO-LICENSE-KEY-PLACEHOLDER" Then
                    Dim Ans As String = ""
                    Dim Txt As String = "Hinweis!" & vbCrLf & "Diese Anwendung läuft als Demoversion." & vbCrLf & vbCrLf & "Möchten Sie die Version jetzt registrieren oder lizensieren?"
                    Dim Ergebnis As DialogResult = JNInputBox.ShowDialog("Möchten Sie die Version jetzt registrieren oder lizensieren?", Txt, "", Ans, True)
                    Dim result As String = Ans
                    ' Only an explicit N, in either case, cancels. Any other answer, including an
                    ' empty one, continues.
                    If UCase(result) = "N" Then
                        Exit Sub
                    End If
                    ' Stored license data is cleared before the registration dialog is shown
                    ' modally.
                    Lock.RemoveData(sevLock.sevLockRemoveData.sevRemoveLicenceData)
                    FrmRegister.ShowDialog()
                Else
                    Dim Ans As String = ""
                    Dim Txt As String = "Hinweis!" & vbCrLf & "Diese Anwendung wurde bereits freigeschaltet." & vbCrLf & vbCrLf & "Freischaltung erneut durchführen?"
                    Dim Ergebnis As DialogResult = JNInputBox.ShowDialog("Möchten Sie die Version jetzt neu freischalten?", Txt, "", Ans, True)
                    Dim result As String = Ans
                    If UCase(result) = "N" Then
                        Exit Sub
                    End If
                    Lock.RemoveData(sevLock.sevLockRemoveData.sevRemoveLicenceData)
                    FrmRegister.ShowDialog()
                End If
            Else
                ' A stored key that does not match opens registration non-modally, so this handler
                ' returns at once.
                FrmRegister.Show()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Start-up entry point. It resets the connection fields and reads the INI settings. It loads
    ''' the logo and title, fills the dropdown and shows the version. It then enforces a single
    ''' instance, runs Lizenztest and empties the temp folder. Only after all that is the form shown
    ''' modally, and the outcome is returned through EnteredText.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal TitleText As String, ByVal PromptText As String, ByVal DefaultText As String, ByRef EnteredText As String, ByVal BlankValid As Boolean) As DialogResult

        m_ReturnText = ""
        Servername1 = ""
        Servername = ""
        Port = ""
        Scanordner = ""
        DBSelect = ""
        DB1Text = ""
        DB1Name = ""
        DB2Text = ""
        DB2Name = ""
        ' Stays disabled until a server name has been read, so a login cannot be tried without a
        ' target.
        But_OK.Enabled = False
        ApplicationTitle.Text = "Kontakt-Management"
        ' Archivfunktion is a String, so this stores the text "False".
        Archivfunktion = False

        Try

            Servername1 = oDBClasses.IniRead("Konfiguration", "Servername")

            If Servername1 <> "" Then
                ' Only these two host names are resolved, and each is replaced by its first DNS
                ' address. If resolution throws, the Catch below shows the error. Servername then
                ' stays "", so But_OK remains disabled. A value containing "|" never matches here.
                If UCase(Servername1) = "BDPMGTSRV" Or UCase(Servername1) = "BDPMGTSRV.LOCAL" Then
                    Dim IPAddress As String = ""
                    GetIPAddress(Servername1, IPAddress)
                    If IPAddress <> "" And UCase(Servername1) = "BDPMGTSRV" Then
                        Servername1 = Replace(UCase(Servername1), "BDPMGTSRV", IPAddress)
                    End If
                    If IPAddress <> "" And UCase(Servername1) = "BDPMGTSRV.LOCAL" Then
                        Servername1 = Replace(UCase(Servername1), "BDPMGTSRV.LOCAL", IPAddress)
                    End If
                End If
            End If

            ' Servername first takes the whole value. The dropdown handler later splits any "|"
            ' pair.
            Servername = Servername1
            RadLabel1.Visible = True
            RadDropDownList1.Visible = True

            User = ""
            VTextBox1.Visible = True
            VTextBox2.Visible = True
            UsernameLabel.Visible = True
            PasswordLabel.Visible = True

            VButton2.Visible = True
            ' These values fill the remaining placeholders of the connection string.
            DBPeldaTecName = oDBClasses.IniRead("Konfiguration", "DBPeldaTecName")
            Port = oDBClasses.IniRead("Konfiguration", "Port")
            PWRenverelMgtuser = oDBClasses.IniRead("Konfiguration", "PWRenverelMgtuser")
            Programmversion = oDBClasses.IniRead("Konfiguration", "Programmversion")
            DBSelect = oDBClasses.IniRead("Konfiguration", "DBSelect")

        Catch ex As Exception
            ' ex.ToString includes the stack trace in the message.
            RadMessageBox.Show(Me, "PeldaTec Startfehler. Ursache: " & ex.ToString, "Fehler")
        End Try

        If Servername <> "" Then

            But_OK.Enabled = True
            Try
                ' The logo path is the application folder plus the Alias_Inhalt of the
                ' Konfiguration row Name='AppLogo', with backslashes flipped. If that row is
                ' missing, feldread returns "" and the path is just the folder. Image.FromFile
                ' then throws, and the Catch falls back to the bundled logo and the default title.
                PictureBox1.BackgroundImage = Image.FromFile(Replace(My.Application.Info.DirectoryPath & feldread("Konfiguration", "Name", "'AppLogo'", "Alias_Inhalt"), "\", "/"))
                PictureBox1.Refresh()
                ApplicationTitle.Text = feldread("Konfiguration", "Name", "'AppName'", "Alias_Inhalt") & "Management"
            Catch
                PictureBox1.BackgroundImage = Image.FromFile(My.Application.Info.DirectoryPath & "/images/renverel_logo.png")
                PictureBox1.Refresh()
                ApplicationTitle.Text = "Kontakt-Management"
            End Try

        End If

        Dim Lock As New sevLock("YOUR_SEVLOCK_KEY")

        LicOK = False

        RadButton4.Visible = True

        ' Defaults to the non-personal mode, matching the "Kontakte" entry that is preselected
        ' below.
        MainForm1.Personal = False
        RadDropDownList1.TabStop = False
        ' "Kontakte" is the only item added here. Selecting it lets the SelectedIndexChanged
        ' handler narrow a "|" server value to its left host.
        Dim newitem As New Telerik.WinControls.UI.RadListDataItem With {
                .Text = "Kontakte"
            }
        RadDropDownList1.Items.Add(newitem)
        RadDropDownList1.SelectedIndex = 0
        RadDropDownList1.Refresh()

        Copyright.Text = "© Example Vendor, 2022-" & Year(Now())
        ' A network-deployed (ClickOnce) installation reports its deployment version; otherwise
        ' the assembly version is shown.
        If Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
            Version.Text = Deployment.Application.ApplicationDeployment.CurrentDeployment.CurrentVersion.ToString
        Else
            Version.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End If

        Dim procName As String = Process.GetCurrentProcess.ProcessName.ToString

        ' Get the process info
        Dim myProcs() As Process =
            Process.GetProcessesByName(procName)

        ' If there is more then 1 process by the name, then show a msg, and then close program.
        For i As Integer = 0 To myProcs.Length - 1
            ' Process.ToString includes the process name. This process matches too, so a count of
            ' 2 means another copy is already running, and the program exits with code 1.
            Dim myPro As Process = myProcs(i)
            If InStr(UCase(myPro.ToString), "PELDATEC") > 0 Then zahl = zahl + 1
            If zahl >= 2 Then
                RadMessageBox.Show("PeldaTecApp läuft bereits! Es kann nur 1x gestartet werden. Schauen Sie in die Taskleiste.", "Information")
                Environment.Exit(1)
                Me.Dispose()
                Me.Close()
            End If
        Next

        'Mehr als 1 Programmstart verhindern

        Lizenztest()  'Prüfung auf Lizenz

        ' Every file in the per-user PeldaTec\tmp folder is deleted on each start. The folder must
        ' already exist for GetFiles to list it.
        For Each li_file As String In My.Computer.FileSystem.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PeldaTec\tmp")
            'Deleting files 
            My.Computer.FileSystem.DeleteFile(li_file)
        Next

        m_BlankValid = BlankValid

        Me.Text = "Kontakt-Management"

        ' Blocks until a handler calls Close; only then is m_ReturnText copied out.
        Me.ShowDialog()
        EnteredText = m_ReturnText

        ' Closing a modal form with Close leaves DialogResult as Cancel, so callers tell success
        ' apart by EnteredText being "OK".
        Return Me.DialogResult

    End Function
    ''' <summary>
    ''' Checks the entered credentials with the same query as the settings button. Only the exact
    ''' RueckText "1 Datensatz" from Load_TabledataMySql counts as success; any other text is shown
    ''' as an invalid login.
    ''' </summary>
    Private Sub But_OK_Click(sender As Object, e As EventArgs) Handles But_OK.Click

        Dim strSQL As String
        Dim RueckText As String
        Dim dt_upd As New DataTable

        Dim ConnectionString As String = My.Settings.PELDATECConnectionString1
        ConnectionString = Replace(ConnectionString, "XXX", Servername)
        ConnectionString = Replace(ConnectionString, "YYY", DBPeldaTecName)
        ConnectionString = Replace(ConnectionString, "ZZZ", Port)
        ConnectionString = Replace(ConnectionString, "PPP", PWRenverelMgtuser)
        Dim con As MySqlConnection = New MySqlConnection(ConnectionString)

        Dim OleDbCommand As New MySqlCommand("SELECT * FROM Benutzerverwaltung WHERE UPPER(Benutzername) = '" + SqlText(UCase(VTextBox1.Text)) + "' AND BINARY Passwort = '" + SqlText(VTextBox2.Text) + "' AND LKZ='N'", con)
        con.Open()
        Dim OleDbDataReader As MySqlDataReader = OleDbCommand.ExecuteReader()

        ' Loginname is set before the check, so it also keeps the name from a failed attempt.
        MainForm1.Loginname = VTextBox1.Text
        strSQL = "SELECT * FROM Benutzerverwaltung WHERE UPPER(Benutzername) = '" + SqlText(UCase(VTextBox1.Text)) + "' AND BINARY Passwort = '" + SqlText(VTextBox2.Text) + "' AND LKZ='N'"
        RueckText = ""
        oDBClasses.Load_TabledataMySql(strSQL, dt_upd, con, RueckText)
        If RueckText = "1 Datensatz" Then
            dt_upd = Nothing
            con.Close()
            Me.Cursor = Cursors.WaitCursor
            ' The wait cursor stays on while the caller goes on loading. MainForm1 gets the name
            ' in uppercase, as it was matched.
            MainForm1.User = UCase(VTextBox1.Text)
            m_ReturnText = "OK"
            Me.Close()
            Exit Sub
        Else
            OleDbDataReader.Close()
            con.Close()
            RadMessageBox.Show("Ungültiger Benutzername oder Passwort!", "Fehler")
            m_ReturnText = ""
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Cancel: an empty return text tells the caller that no login happened.
    ''' </summary>
    Private Sub VButton1_Click(sender As Object, e As EventArgs) Handles VButton1.Click
        m_ReturnText = ""
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens the password-change dialog with the prompt. The login fields of this form are left
    ''' unchanged.
    ''' </summary>
    Private Sub VButton2_Click(sender As Object, e As EventArgs) Handles VButton2.Click

        Dim New_Password As String = ""
        Dim Old_Password As String = ""
        Dim Txt As String = "Bitte geben Sie Ihr altes und neues Passwort ein:"
        Dim Ergebnis As DialogResult = Passwort.ShowDialog("Kennwortänderung", Txt, New_Password, Old_Password, New_Password, Old_Password, True)

    End Sub
    Private Sub VTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles VTextBox1.KeyPress

        ' Keys.Enter is 13, the code of the carriage-return character. Handled stops the key from
        ' reaching the box, and focus moves on to the password.
        If AscW(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            VTextBox2.Focus()
        End If

    End Sub
    Private Sub VTextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles VTextBox2.KeyPress

        ' Enter in the password box submits the login, just as clicking OK does.
        If AscW(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            But_OK.PerformClick()
        End If

    End Sub
    ''' <summary>
    ''' Fills dtSet from its own connection, built from the same template. If Open fails, dtSet
    ''' keeps what the caller passed. If Fill fails, dtSet is already the new empty set. In both
    ''' cases feldread then sees no tables. Only MySqlException is caught.
    ''' </summary>
    Sub Load_DatasetMySQL(ByVal strSQL As String, ByRef dtSet As DataSet)

        Dim dataGridView As DataTable

        Dim sConnection As MySqlConnection = New MySqlConnection
        Try
            Dim ConnectionString As String = My.Settings.PELDATECConnectionString1
            ConnectionString = Replace(ConnectionString, "XXX", Servername)
            ConnectionString = Replace(ConnectionString, "YYY", DBPeldaTecName)
            ConnectionString = Replace(ConnectionString, "ZZZ", Port)
            ConnectionString = Replace(ConnectionString, "PPP", PWRenverelMgtuser)
            sConnection = New MySqlConnection(ConnectionString)

            sConnection.Open()
            Dim dataAdapter As New MySqlDataAdapter(strSQL, sConnection)
            dtSet = New DataSet
            dataGridView = New DataTable
            dataAdapter.Fill(dtSet)
            dataGridView = dtSet.Tables(0)
            sConnection.Close()

        Catch ex As MySqlException

            sConnection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Returns the trimmed value of column feld from the first row where keyfield equals keyvalue.
    ''' keyvalue is inserted as is, so callers add the quotes themselves. Example: ("Konfiguration",
    ''' "Name", "'AppName'", "Alias_Inhalt") queries Name='AppName'. The result is "" when the query
    ''' fails or no row matches.
    ''' </summary>
    Function feldread(
                          ByVal tab As String,
                          ByVal keyfield As String,
                          ByVal keyvalue As String,
                          ByVal feld As String
                     ) As String

        Dim dt As New DataTable
        Dim rueckgabe As String

        Dim strsql As String = If("SELECT * FROM  " +
                        tab + " WHERE " + keyfield + "=" + keyvalue, "")

        rueckgabe = ""

        Dim dtSet As New DataSet
        Load_DatasetMySQL(strsql, dtSet)
        If dtSet.Tables.Count = 0 Then
            ' Jumps to the single exit, leaving rueckgabe as "".
            GoTo Teil
        End If
        dt = dtSet.Tables(0)
        Dim cnt As Integer = dt.Rows.Count
        If dt.Rows.Count = 0 Then
            GoTo Teil
        End If

        rueckgabe = Trim(dt.Rows(0).Item(feld).ToString)

Teil:

        feldread = rueckgabe

    End Function

    Private Sub LoginForm1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Fixes the dialog size each time it loads.
        Me.Width = 564
        Me.Height = 400

    End Sub
    ''' <summary>
    ''' Picks the host from a "|" pair: "Kontakte" takes the left part, any other entry the right
    ''' part. Servername is set before feldread runs, so the logo and title come from the chosen
    ''' server. Without a "|" nothing changes.
    ''' </summary>
    Private Sub RadDropDownList1_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles RadDropDownList1.SelectedIndexChanged

        If RadDropDownList1.SelectedText = "Kontakte" Then

            If InStr(Servername1, "|") > 0 Then
                Servername = Strings.Left(Servername1, InStr(Servername1, "|") - 1)
                Dim Logo As String = feldread("Konfiguration", "Name", "'AppLogo'", "Alias_Inhalt")
                ' An empty logo value keeps the current image. This call has no Try, so a missing
                ' file throws.
                If Logo <> "" Then PictureBox1.BackgroundImage = Image.FromFile(My.Application.Info.DirectoryPath & Logo)
                ApplicationTitle.Text = feldread("Konfiguration", "Name", "'AppName'", "Alias_Inhalt") & "Management"
                MainForm1.Personal = False
                MainForm1.Servername = Servername
            End If
        Else
            If InStr(Servername1, "|") > 0 Then
                ' Example: for "a|bc", Len is 4 and the "|" is at position 2, so the right 2
                ' characters, "bc", are taken.
                Servername = Strings.Right(Servername1, Len(Servername1) - InStr(Servername1, "|"))
                Dim Logo As String = feldread("Konfiguration", "Name", "'AppLogo'", "Alias_Inhalt")
                If Logo <> "" Then PictureBox1.BackgroundImage = Image.FromFile(My.Application.Info.DirectoryPath & Logo)
                ApplicationTitle.Text = feldread("Konfiguration", "Name", "'AppName'", "Alias_Inhalt") & "Management"
                MainForm1.Personal = True
                MainForm1.Servername = Servername
            End If
        End If
        PictureBox1.Refresh()
        Me.Refresh()

    End Sub
    ''' <summary>
    ''' Checks the license during ShowDialog. It sets LicOK, shows either the licensed label or the
    ''' remaining demo days, and ends the process if the license is refused. The expected key is
    ''' generated from the INI user data plus a machine value and compared with the stored key.
    ''' </summary>
    Private Sub Lizenztest()

        Dim Lock As New sevLock("YOUR_SEVLOCK_KEY")

        UserLicenseKey = oDBClasses.IniRead("Lizenz", "UserLicenseKey")

        If UserLicenseKey = "" Then
            oDBClasses.IniWrite("Lizenz", "UserName", "Max Mustermann")
            oDBClasses.IniWrite("Lizenz", "UserCompany", "")
            oDBClasses.IniWrite("Lizenz", "UserAddress", "")
            oDBClasses.IniWrite("Lizenz", "UserPostalcode", "99999")
            oDBClasses.IniWrite("Lizenz", "UserCity", "Musterstadt")
            oDBClasses.IniWrite("Lizenz", "UserLicenseKey", "DEMO-LICENSE-KEY-PLACEHOLDER")
        End If

        UserName = oDBClasses.IniRead("Lizenz", "UserName")

        UserCompany = oDBClasses.IniRead("Lizenz", "UserCompany")

        UserAddress = oDBClasses.IniRead("Lizenz", "UserAddress")

        UserPostalcode = oDBClasses.IniRead("Lizenz", "UserPostalcode")

        UserCity = oDBClasses.IniRead("Lizenz", "UserCity")

        UserLicenseKey = oDBClasses.IniRead("Lizenz", "UserLicenseKey")

        With Lock

            .UserMode = sevLock.sevLockUserMode.sevUserModeMultiple

            .AppId = "PeldaTec"

            Dim err As sevLock.sevLockErrCode = Lock.ErrCode

            Dim LastRunDate As DateTime = .LastRunDate

            ' Any LastRunDate whose ddMMyy form is not 010101 sets Expired. The branches below may
            ' set it back to False.
            If LastRunDate.ToString("ddMMyy") <> "010101" Then
                .Expired = True
                LicOK = False
            End If

            ' When the lock reports a changed system date, the form closes and End stops the
            ' process at once.
            If Lock.ErrCode = sevLock.sevLockErrCode.sevSystemDateChanged Then
                RadMessageBox.Show(Me, "Achtung! Systemdatum wurde zurückgesetzt! Die Anwendung wird geschlossen.", "Lizenzinformation")
                .Expired = True
                LicOK = False
                Me.Close()
                End
            End If

            .UserData(sevLock.sevLockUserData.sevUserData0) = UserName
            .UserData(sevLock.sevLockUserData.sevUserData1) = UserCompany
            .UserData(sevLock.sevLockUserData.sevUserData2) = UserAddress
            .UserData(sevLock.sevLockUserData.sevUserData3) = UserPostalcode
            .UserData(sevLock.sevLockUserData.sevUserData4) = UserCity

            ' A full key is bound to the volume ID of drive C:, with "digital" added when the
            ' Dokumentenmanagement module is "aktiv". Switching that module therefore changes the
            ' expected key. The demo key uses an empty value.
            If UserLicenseKey = "DEMO-LICENSE-KEY-PLACEHOLDER" Then
                UserOtherInfo1 = ""
            Else
                UserOtherInfo1 = Lock.VolumeID("C:").ToString

                If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Dokumentenmanagement'", "Status") = "aktiv" Then
                    UserOtherInfo1 = Lock.VolumeID("C:").ToString & "digital"
                End If
            End If

            .UserData(sevLock.sevLockUserData.sevUserData6) = UserOtherInfo1

            Dim Lk As String = Lock.CreateNewKey("PeldaTec")

            .UserData(sevLock.sevLockUserData.sevUserData9) = Lk

            ' A stored key that matches the generated one and is not the demo key means a full
            ' license.
            If UserLicenseKey <> "" Then
                If UserLicenseKey = Lk And UserLicenseKey <> "DEMO-LICENSE-KEY-PLACEHOLDER" Then
                    RadLabel6.Text = "Lizensiert für diesen PC"
                    RadLabel6.Refresh()
                    .Expired = False
                    LicOK = True
                    Exit Sub
                End If
            End If

            ' Example: DaysUsed 10 gives "Demo Restlaufzeit 21 Tage". The label is also shown when
            ' a non-demo key does not match.
            RadLabel6.Text = "Demo Restlaufzeit " & 31 - (CInt(Lock.DaysUsed.ToString)) & " Tage"
            RadLabel6.Refresh()

            ' The string from DaysUsed.ToString is compared numerically. A demo within 30 days is
            ' accepted.
            If UserLicenseKey = "DEMO-LICENSE-KEY-PLACEHOLDER" And Lock.DaysUsed.ToString <= 30 Then
                .Expired = False
                LicOK = True
                Exit Sub
            End If

            If UserLicenseKey = "DEMO-LICENSE-KEY-PLACEHOLDER" And (Lock.DaysUsed.ToString > 24 And Lock.DaysUsed.ToString <= 30) Then
                RadMessageBox.Show(Me, "Diese Anwendung läuft als Demoversion. Der Testzeitraum endet in " & 30 - Lock.DaysUsed & " Tagen. Registrieren Sie Ihre Version, um sie weiter verwenden zu können", "Lizenzinformation")
                .Expired = False
                LicOK = True
                Exit Sub
            End If

            Dim Ans As String = ""
            Dim Txt As String = "Hinweis!" & vbCrLf & "Diese Anwendung läuft als Demoversion, der Lizenzkey ist ungültig oder der Testzeitraum von 30 Tagen ist abgelaufen." & vbCrLf & vbCrLf & "Möchten Sie die Version jetzt registrieren oder lizensieren?"
            Dim Ergebnis As DialogResult = JNInputBox.ShowDialog("Möchten Sie die Version jetzt registrieren oder lizensieren?", Txt, "", Ans, True)
            Dim result As String = Ans
            ' OrElse skips the registration dialog after an N. A dialog that does not return OK
            ' also closes the form and ends the process.
            If UCase(result) = "N" OrElse FrmRegister.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                Me.Close()
                End
            End If

        End With

    End Sub
    ''' <summary>
    ''' Returns the first DNS address of Sname as text in IP, or "" when none is returned. A lookup
    ''' failure throws, and the exception is handled in ShowDialog's Try.
    ''' </summary>
    Private Sub GetIPAddress(ByVal Sname As String, ByRef IP As String)

        Dim strHostName As String = Sname
        Dim ipEntry As IPAddress() = Dns.GetHostAddresses(strHostName)
        Dim ips As String = String.Empty
        Dim x As Integer = 0
        IP = ""
        For Each ipAddress As IPAddress In ipEntry
            If x = 0 Then
                IP = ipAddress.ToString
            End If
            ips = ips + ipAddress.ToString
            x = x + 1
        Next

    End Sub
End Class
