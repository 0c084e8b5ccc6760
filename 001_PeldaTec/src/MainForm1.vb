Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.IO
Imports Telerik.WinControls.Localization
Imports Telerik.WinControls.UI.Localization

Partial Public Class MainForm1

    Dim oDBClasses As New DBClasses

    Dim oleConn1 As New Devart.Data.MySql.MySqlConnection

    Dim i As Integer
    Public Loginname As String
    Public Lizname As String
    Public Bereich As String
    Public splist As String
    Public User As String
    Public Servername As String
    Public UserID As String
    Public Personal As Boolean
    Public Auswertung(20) As Boolean
    Public Einstellung(14) As Boolean
    Public Kontakt As Boolean
    Public SerW(5) As Boolean
    Public DFilter As String
    Public DFilter1 As String
    Public fil1 As String
    Public Kontaktbearbeitung As String
    Public Listausw_tab As String
    Public Listausw_tabfeld As String
    Public Listausw_wert As String
    Public KontaktNr As String
    Public docpath As String
    Public AktReNr As String
    Public AktANr As String
    Public anlagenpath As String
    Public vorlagenpath As String
    Public scanpath As String
    Public SpendenNr As String
    Public AktID As String
    Public Vorlagenname As String
    Public LastMenuItem1 As Integer
    Public dsatz As Integer
    Public RPrint As Boolean
    Public LPrint As Boolean
    Public RPrint_Blanko As Boolean
    Public LPrint_Blanko As Boolean
    Public DBTools_open As Boolean
    Public Benutzer_open As Boolean
    Public Chat_Recherche_open As Boolean
    Public Chat_Textueber_open As Boolean
    Public Tabellenmanager_open As Boolean
    Public Infoboard_open As Boolean
    Public LSDruck As Boolean
    Public groupfooter As Boolean
    Public VA_RPrint As Boolean
    Public VA_RPrint_Blanko As Boolean
    Public VA_AnPrint As Boolean
    Public VA_AnPrint_Blanko As Boolean
    Public VA_TNPrint As Boolean
    Public VA_TNPrint_Blanko As Boolean
    Public docdigital As Boolean

    Sub New()
        TelerikThemeLoader.LoadThemeOnce()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Opacity = 0
        ' Walks the form's controls to find the MDI client area and stops at the first one. The
        ' client area keeps its own BackColor, separate from the form's, so it has to be set
        ' directly to change the background behind child windows.
        For Each c As Control In Me.Controls
            If TypeOf (c) Is MdiClient Then
                c.BackColor = Color.Gainsboro
                Exit For
            End If
        Next

        ' The update check runs only when the upper-cased install directory contains the fixed
        ' folder marker. An install under "c:\apps\bdpmgtapp\bin" upper-cases to a match, so the
        ' check runs; any other location skips it entirely.
        If InStr(UCase(My.Application.Info.DirectoryPath), "BDPMGTAPP") > 0 Then
            ' When the update batch was started, End stops the process right here, before Load
            ' ever runs. The pause in the batch file gives this exit time to finish before the
            ' uninstall starts.
            If CheckApplicationUpdate() = True Then End
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when Downloadfile reported an accepted newer version and the batch process
    ''' was started. False lets the constructor carry on normally.
    ''' </summary>
    Private Shared Function CheckApplicationUpdate() As Boolean
        ' Plain string concatenation: the Updatelink setting must already end with a path
        ' separator, such as a value ending in "/", or the installer file name runs into the last
        ' folder name.
        Dim sDeploymentFileUrl As String = System.Configuration.ConfigurationManager.AppSettings("Updatelink") & "PeldaTecSetup.msi"

        ' A new GUID in "N" format (32 hex digits, no dashes) makes the batch file name unique per
        ' run, so a file left in the temp folder by an earlier update is never reused or
        ' overwritten.
        Dim lokalbat As String = Path.Combine(Path.GetTempPath(), "update_" & Guid.NewGuid().ToString("N") & ".bat")
        Dim updateready As Boolean

        updateready = False

        ' Downloadfile bundles three outcomes into False: the version file could not be
        ' downloaded, the server version is not newer, or the user declined. Only an accepted
        ' newer version yields True.
        Dim d As Boolean = Downloadfile()

        If d = False Then
            updateready = False
        Else
            Dim batcmd As String = ""
            Dim parameters As String = ""
            ' Wechseln Sie Ihre aktuelles Verzeichnis
            Dim curDir = System.IO.Directory.GetCurrentDirectory()
            ' The batch text is built line by line with vbNewLine separators. cmd.exe runs batch
            ' lines one after another, so uninstall, install, directory change and relaunch happen
            ' in this order.
            batcmd = batcmd & "@echo off" & vbNewLine
            ' The ping serves only as a pause. It lets the application, which ends as soon as this
            ' function returns True, exit before msiexec touches its files.
            batcmd = batcmd & "ping localhost -n 3" & vbNewLine ' Wartendauer 3 Sekunden
            ' Uninstalls the installed product by its fixed product code with a reduced UI (/qr),
            ' before the new package is installed in the next line.
            batcmd = batcmd & "C:\WINDOWS\system32\msiexec.exe /x {557B9C6C-30C7-482B-A36D-C9961490B0CF} /qr " & vbNewLine
            ' msiexec installs the package straight from the URL built above. The URL is wrapped
            ' in quote characters (Chr(34)) so that spaces in it stay part of one argument.
            batcmd = batcmd & "C:\WINDOWS\system32\msiexec.exe /i " & Chr(34) & sDeploymentFileUrl & Chr(34) & " /qr" & vbNewLine
            ' Switches back to the working directory captured before the update started, so the
            ' relaunched program starts with the same current directory as before.
            batcmd = batcmd & "cd " & Chr(34) & curDir & Chr(34) & vbNewLine
            ' Relaunches the program with its original full command line, arguments included. The
            ' empty quoted string is needed because start treats its first quoted argument as a
            ' window title, not as the program to run.
            batcmd = batcmd & "start " & Chr(34) & Chr(34) & " " & System.Environment.CommandLine & vbNewLine

            ' The writer is closed before the process starts, so the whole batch text is flushed
            ' to disk when cmd.exe opens the file.
            Dim StreamWriter As New IO.StreamWriter(lokalbat)
            StreamWriter.Write(batcmd)
            StreamWriter.Close()

            Dim psi As New ProcessStartInfo
            psi.FileName = lokalbat
            psi.Arguments = parameters

            ' The console window of the batch is hidden. The user only sees the reduced msiexec UI
            ' requested by /qr.
            psi.WindowStyle = ProcessWindowStyle.Hidden

            Dim batprozess As New Process
            batprozess.StartInfo = psi
            ' Start returns at once and does not wait for the batch. This is what lets the
            ' constructor end the process while the batch is still in its pause.
            batprozess.Start()

            updateready = True

        End If

        Return updateready

    End Function


    ''' <summary>
    ''' Downloads the version text file next to the executable and compares it with the running
    ''' assembly version. If the server version is newer, it asks the user whether to install it.
    ''' </summary>
    Private Shared Function Downloadfile() As Boolean
        Dim filepath As String = System.Configuration.ConfigurationManager.AppSettings("Updatelink")
        Dim file As String = "Version_PeldaTecSetup.txt"
        Dim locDestination As String = Nothing

        Dim serverversion As Integer
        Dim lokalversion As Integer
        Dim downloadversion As String = ""

        Dim http = New Net.WebClient
        ' The source URL is Updatelink plus the file name. The local copy is written into
        ' Application.StartupPath, replacing any copy from an earlier start.
        locDestination = filepath & file
        file = Application.StartupPath & "\" & file
        ' Versionsdatei herunterladen
        Try
            ' Only a WebException counts as "no update available". Any other exception from the
            ' download, for example a missing write permission in the startup folder, propagates
            ' into the constructor.
            http.DownloadFile(locDestination, file)
        Catch ex As Net.WebException
            Return False
        End Try
        ' Datei lesen und Version ermitteln
        Using streamR As IO.StreamReader = New IO.StreamReader(file)
            ' The whole file is read as text, so it may end with a line break or spaces. The Trim
            ' before parsing below removes those.
            downloadversion = streamR.ReadToEnd
        End Using

        serverversion = Replace(downloadversion, ".", "", 1, -1)
        lokalversion = Replace(Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString(), ".", "", 1, -1)

        If New Version(downloadversion.Trim()) > Reflection.Assembly.GetExecutingAssembly.GetName.Version Then
            ' Assigning to the function name sets the value that Return downloadfile hands back.
            ' The True set here is then replaced by the user's answer in the message box.
            downloadfile = True
            ' A Yes/No message box offers the update with both version numbers. Only Yes keeps the
            ' result True and so leads on to the uninstall and reinstall.
            If MsgBox("Information:" & vbCrLf & "Ein Update von Version " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString() & " auf Version " & downloadversion & "ist verfügbar und kann jetzt installiert werden!" & vbCrLf & "Die bisherige Version wird automatisch entfernt und die Neue installiert." & vbCrLf & "Ihre Konfiguration und Ihre Daten bleiben erhalten.", MsgBoxStyle.YesNo,) = MsgBoxResult.Yes Then
                downloadfile = True
            Else
                downloadfile = False
            End If
        Else
            ' Equal or older server versions end here without a prompt.
            downloadfile = False
        End If
        Return downloadfile

    End Function

    ''' <summary>
    ''' Runs the startup sequence in a fixed order: German localization, window layout, login, a
    ''' schema check of the configuration table, user and area lookup, building the navigation tree,
    ''' showing the info board and setting the title. Every database step comes after the login
    ''' dialog, and a cancelled login ends the process before any of them runs.
    ''' </summary>
    Private Sub MainForm1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim docdigital_value As String
        Dim sql As String
        ' Each node array is declared with an upper bound, so it holds one more slot than that
        ' number. The loops below store the nodes they create by row index.
        Dim newPrintNode(1) As RadTreeNode
        Dim newMailNode(1) As RadTreeNode
        Dim newNodeEingabe(13) As RadTreeNode
        Dim newPrintNodeTP(1) As RadTreeNode
        Dim newPrintNodeAus(19) As RadTreeNode
        Dim newPrintNodeEin(17) As RadTreeNode
        Dim neuImport(4) As RadTreeNode

        ' Replaces the Telerik localization providers with German ones before any grid, time
        ' picker, file or print dialog, data filter, calendar, picture box or PDF viewer is shown.
        ' Controls created later then display German texts.
        LocalizationProvider(Of RadGridLocalizationProvider).CurrentProvider = New GermanLocalizations.GermanRadGridLocalizationProvider()

        LocalizationProvider(Of RadTimePickerLocalizationProvider).CurrentProvider = New GermanLocalizations.GermanTimePickerLocalizationProvider()

        LocalizationProvider(Of FileDialogs.FileDialogsLocalizationProvider).CurrentProvider = New GermanLocalizations.GermanFileDialogsLocalizationProvider()

        LocalizationProvider(Of PrintDialogsLocalizationProvider).CurrentProvider = New GermanLocalizations.GermanPrintDialogsLocalizationProvider()

        LocalizationProvider(Of DataFilterLocalizationProvider).CurrentProvider = New GermanLocalizations.GermanDataFilterLocalizationProvider()

        LocalizationProvider(Of CalendarLocalizationProvider).CurrentProvider = New GermanLocalizations.GermanCalendarLocalizationProvider()

        LocalizationProvider(Of RadPictureBoxLocalizationProvider).CurrentProvider = New GermanLocalizations.GermanPictureBoxLocalizationProvider()

        LocalizationProvider(Of Telerik.WinControls.UI.Localization.PdfViewerLocalizationProvider).CurrentProvider = New GermanLocalizations.GermanLocalizationProvider()

        ' The "height0" app setting is a string and is converted implicitly to Integer. A missing
        ' or non-numeric value makes this line throw during Load.
        Me.Height = System.Configuration.ConfigurationManager.AppSettings("height0")
        ' Moves the window up 40 pixels from the position chosen by the designer or the system.
        Me.Location = New Point(Me.Location.X, Me.Location.Y - 40)

        ' Opacity stays 0 while the login dialog is open, so the empty main window does not appear
        ' behind it.
        Me.Opacity = 0

        ' Places the button 78 pixels above the configured height at the left edge. With height0 =
        ' 900 the button sits at X 0, Y 822.
        RadButton1.Location = New Point(0, CInt(System.Configuration.ConfigurationManager.AppSettings("height0") - 78))

        Dim result As String = ""
        ' This ShowDialog overload takes a title, two texts, a ByRef result string and a flag.
        ' Only the result string is checked; the returned DialogResult is not used.
        Dim loginErgebnis As DialogResult = LoginForm1.ShowDialog("Anmeldung", "", "", result, True)
        ' The main window becomes visible as soon as the login dialog returns, before the result
        ' is checked.
        Me.Opacity = 1
        ' Only the exact, case-sensitive result "OK" continues. Anything else restores the cursor,
        ' closes the form and ends the process with End, so none of the database code below runs.
        If result = "OK" Then
        Else
            Me.Cursor = Cursors.Default
            Me.Close()
            End
        End If

        ' Aktualisierung docpath
        CheckAndUpdateKonfigurationDocpath()

        ' Three chained single-field lookups: the user row id for the login name, then the area id
        ' stored for that user id, then the area text for that area id. Each key is escaped with
        ' SqlText and wrapped in quotes. An empty result at one step becomes the key for the next.
        Dim benutzerid As String = oDBClasses.feldreadMySQL("Benutzerverwaltung", "Upper(Benutzername)", "'" & SqlText(Loginname) & "'", "id")
        Dim bereichid As String = oDBClasses.feldreadMySQL("Zugriffsbeschraenkungen", "BenutzerID", "'" & SqlText(benutzerid) & "'", "BereichID")
        Bereich = oDBClasses.feldreadMySQL("Bereiche", "id", "'" & SqlText(bereichid) & "'", "Bereich")
        ' With no area found, the user counts as "ALLGEMEIN". That value is the only one that
        ' skips the area-based hiding further down.
        If Bereich = "" Then Bereich = "ALLGEMEIN"
        UserID = benutzerid
        splist = ""
        ' Shows the wait cursor while the tree is built. The tree build issues several database
        ' queries.
        Cursor = Cursors.WaitCursor

        ' Creates the seven group nodes, which are added in this order. Later code addresses them
        ' by index: 0 contacts, 1 personnel, 2 text processing, 3 assistant, 4 evaluations, 5
        ' administration, 6 import/export. Inserting or reordering a group therefore shifts all of
        ' those references.
        Dim Master As New RadTreeNode("Kontakte")
        Dim Master2 As New RadTreeNode("Personal")
        Dim Master3 As New RadTreeNode("Textverarbeitung")
        Dim Master4 As New RadTreeNode("KI-Assistent")
        Dim Master5 As New RadTreeNode("Auswertungen")
        Dim Master6 As New RadTreeNode("Verwaltung")
        Dim Master7 As New RadTreeNode("Import/Export")

        ' Add children nodes.
        RadTreeView1.Nodes.Add(Master)
        RadTreeView1.Nodes.Add(Master2)
        RadTreeView1.Nodes.Add(Master3)
        RadTreeView1.Nodes.Add(Master4)
        RadTreeView1.Nodes.Add(Master5)
        RadTreeView1.Nodes.Add(Master6)
        RadTreeView1.Nodes.Add(Master7)

        ' Fixed child entries. Their captions are also the keys that
        ' RadTreeView1_SelectedNodeChanged compares against e.Node.Name, so renaming one here
        ' means renaming it there too.
        newPrintNode(0) = New RadTreeNode("Kontakt hinzufügen")
        Master.Nodes.Insert(0, newPrintNode(0))
        newPrintNode(1) = New RadTreeNode("Kontakt löschen")
        Master.Nodes.Insert(1, newPrintNode(1))

        newMailNode(0) = New RadTreeNode("Person hinzufügen")
        Master2.Nodes.Insert(0, newMailNode(0))
        newMailNode(1) = New RadTreeNode("Person löschen")
        Master2.Nodes.Insert(1, newMailNode(1))

        ' Both assistant entries open the same Chat form. Only the open flag set in
        ' RadTreeView1_SelectedNodeChanged tells them apart.
        newPrintNodeTP(0) = New RadTreeNode("Recherche")
        Master4.Nodes.Insert(0, newPrintNodeTP(0))
        newPrintNodeTP(1) = New RadTreeNode("Textüberarbeitung")
        Master4.Nodes.Insert(1, newPrintNodeTP(1))

        Me.Cursor = Cursors.WaitCursor

        ' Formulare schliessen
        Formopen()

        'Lizenz auslesen
        Lizname = Trim(UCase(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt")))

        ' Document management counts as enabled only when the configuration row's Status is
        ' exactly "aktiv". Any other value, including an empty lookup result, leaves the flag
        ' False.
        docdigital = False
        ' Dokumentenmanagmentstatus auslesen
        docdigital_value = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Dokumentenmanagement'", "Status")

        If docdigital_value = "aktiv" Then
            docdigital = True
        End If
        ' Starts with no menu item remembered and dsatz at 0, the same state every menu branch
        ' restores before it shows a child form.
        LastMenuItem1 = 0
        dsatz = 0
        ' The info board is the first MDI child. Its open flag is set so the next Formopen call
        ' closes it before another child is shown.
        Infoboard_vb.MdiParent = Me
        Infoboard_open = True
        Infoboard_vb.Show()
        Me.Cursor = Cursors.Default
        ' The import entries depend on the license name. They are inserted at positions 0 to 3, so
        ' the display order matches the array order. Licenses not matched by any of these blocks
        ' get an empty import group.
        If Lizname = "FENSADEX" Or Lizname = "ASH" Then
            neuImport(0) = New RadTreeNode("Spenden(.STA)")
            Master7.Nodes.Insert(0, neuImport(0))

            neuImport(1) = New RadTreeNode("Spenden(.CSV)")
            Master7.Nodes.Insert(1, neuImport(1))

            neuImport(2) = New RadTreeNode("Stammdaten(.CSV)")
            Master7.Nodes.Insert(2, neuImport(2))

            neuImport(3) = New RadTreeNode("DB-Migration")
            Master7.Nodes.Insert(3, neuImport(3))
        End If

        ' A second license gets a different set of four entries. Some of them share their captions
        ' with the block above, so both sets reach the same handler branches.
        If Lizname = "RENVEREL" Then
            neuImport(0) = New RadTreeNode("Artikel-Import")
            Master7.Nodes.Insert(0, neuImport(0))
            neuImport(1) = New RadTreeNode("DB-Migration")
            Master7.Nodes.Insert(1, neuImport(1))
            neuImport(2) = New RadTreeNode("Shopify-Export")
            Master7.Nodes.Insert(2, neuImport(2))
            neuImport(3) = New RadTreeNode("Stammdaten(.CSV)")
            Master7.Nodes.Insert(3, neuImport(3))
        End If

        If Lizname = "JALNEBEX" Then

        End If

        If Lizname = "TORSATEC" Then


        End If
        sql = ""
        Dim dts_pr1 As New DataTable
        ' Selects only configuration rows whose Name starts with the link prefix, whose alias is
        ' neither NULL nor empty and whose Status is not 'gesperrt', sorted by alias. Rows link3
        ' "Briefe" and link1 "Verträge" therefore appear as link3, then link1.
        Dim select_sql5 As String = "SELECT id,Name,Alias_Inhalt,Status FROM Konfiguration where Name like 'Textverarbeitungslink%' And Alias_Inhalt is not Null And Alias_Inhalt<>'' and Status <> 'gesperrt' order By Alias_Inhalt"
        oDBClasses.Load_TabledataMySql(select_sql5, dts_pr1, oleConn1, sql)

        ' Each node is inserted at its row index, so the tree order follows the alias order of the
        ' query. The node caption is the row Name, the configuration key.
        ' RadTreeView1_NodeFormatting later swaps that key for the alias.
        For i = 0 To dts_pr1.Rows.Count - 1
            newNodeEingabe(i) = New RadTreeNode(Trim(dts_pr1.Rows(i)("Name").ToString))
            Master3.Nodes.Insert(i, newNodeEingabe(i))
        Next

        sql = ""
        Dim dts_pr11 As New DataTable
        ' The same selection rules as the text-processing query, applied to the evaluation link
        ' rows.
        Dim select_sql51 As String = "SELECT id,Name,Alias_Inhalt,Status FROM Konfiguration where Name like 'Auswertungslink%' And Alias_Inhalt is not Null And Alias_Inhalt<>'' and Status <> 'gesperrt' order By Alias_Inhalt"
        oDBClasses.Load_TabledataMySql(select_sql51, dts_pr11, oleConn1, sql)
        For i = 0 To dts_pr11.Rows.Count - 1
            newPrintNodeAus(i) = New RadTreeNode(Trim(dts_pr11.Rows(i)("Name").ToString))
            Master5.Nodes.Insert(i, newPrintNodeAus(i))
            ' For one specific license, and for any area other than ALLGEMEIN, each evaluation
            ' node starts hidden. It is shown again only when it is one of six listed links and
            ' the user row has the matching flag set to "1". For example, a non-ALLGEMEIN user
            ' flagged as employee sees link5 but not link3.
            If Lizname = "TORSATEC" Then
                If UCase(Bereich) <> "ALLGEMEIN" Then
                    newPrintNodeAus(i).Visible = False
                    ' The flag lookups use the User field, upper-cased and escaped, not Loginname.
                    ' Both lookups run once per evaluation row, inside the loop.
                    If oDBClasses.feldreadMySQL("Benutzerverwaltung", "UPPER(Benutzername)", "'" & SqlText(UCase(User)) & "'", "Mitarbeiter") = "1" Then
                        If newPrintNodeAus(i).Name = "Auswertungslink1" Or newPrintNodeAus(i).Name = "Auswertungslink2" Or newPrintNodeAus(i).Name = "Auswertungslink5" Or newPrintNodeAus(i).Name = "Auswertungslink8" Or newPrintNodeAus(i).Name = "Auswertungslink15" Or newPrintNodeAus(i).Name = "Auswertungslink16" Then newPrintNodeAus(i).Visible = True

                    End If
                    ' Guest users get the same six links as employees. Either flag alone is enough
                    ' to show a listed node.
                    If oDBClasses.feldreadMySQL("Benutzerverwaltung", "UPPER(Benutzername)", "'" & SqlText(UCase(User)) & "'", "Gast") = "1" Then
                        If newPrintNodeAus(i).Name = "Auswertungslink1" Or newPrintNodeAus(i).Name = "Auswertungslink2" Or newPrintNodeAus(i).Name = "Auswertungslink5" Or newPrintNodeAus(i).Name = "Auswertungslink8" Or newPrintNodeAus(i).Name = "Auswertungslink15" Or newPrintNodeAus(i).Name = "Auswertungslink16" Then newPrintNodeAus(i).Visible = True
                    End If
                End If
            End If
        Next

        sql = ""
        Dim dts_pr = New DataTable
        ' Users who are not administrators get a query that also excludes the row whose alias is
        ' 'Konfiguration'. Only an Administrator value of "1" switches to the query without that
        ' exclusion.
        Dim select_sql As String = "SELECT id,Name,Alias_Inhalt,Status FROM Konfiguration where Name like 'Einstellungslink%' And Alias_Inhalt is not Null And Alias_Inhalt<>'' and Status <> 'gesperrt' and Alias_Inhalt <> 'Konfiguration' order By Alias_Inhalt"
        If oDBClasses.feldreadMySQL("Benutzerverwaltung", "UPPER(Benutzername)", "'" & SqlText(UCase(User)) & "'", "Administrator") = "1" Then
            select_sql = "SELECT id,Name,Alias_Inhalt,Status FROM Konfiguration where Name like 'Einstellungslink%' And Alias_Inhalt is not Null And Alias_Inhalt<>'' and Status <> 'gesperrt' order By Alias_Inhalt"
        End If

        oDBClasses.Load_TabledataMySql(select_sql, dts_pr, oleConn1, sql)
        ' Settings entries are inserted at their row index, the same way as the other configured
        ' groups.
        For i = 0 To dts_pr.Rows.Count - 1
            newPrintNodeEin(i) = New RadTreeNode(Trim(dts_pr.Rows(i)("Name").ToString))
            Master6.Nodes.Insert(i, newPrintNodeEin(i))
        Next
        ' After a completed For loop, i holds Rows.Count, so "Benutzer" lands right after the
        ' configured entries. With 4 rows those fill indices 0 to 3 and Benutzer goes to 4. With
        ' no rows the loop body never runs and i stays 0.
        newPrintNodeEin(i) = New RadTreeNode("Benutzer")
        Master6.Nodes.Insert(i, newPrintNodeEin(i))
        ' Only a fixed list of user names, compared upper-cased, gets the two extra tools, at i +
        ' 1 and i + 2 (5 and 6 in the 4-row example). RadTreeView1_NodeFormatting additionally
        ' hides them unless the user row has Administrator "1".
        If UCase(User) = "MUSTERMANN" Or UCase(User) = "ADM" Or UCase(User) = "MAX" Or UCase(User) = "RENVEREL" Then
            newPrintNodeEin(i + 1) = New RadTreeNode("DBTools")
            Master6.Nodes.Insert(i + 1, newPrintNodeEin(i + 1))
            newPrintNodeEin(i + 2) = New RadTreeNode("Tabellenmanager")
            Master6.Nodes.Insert(i + 2, newPrintNodeEin(i + 2))
        End If
        ' Text processing, assistant and evaluations start expanded. Contacts, personnel,
        ' administration and import/export start collapsed.
        RadTreeView1.Nodes(0).Expanded = False
        RadTreeView1.Nodes(1).Expanded = False
        RadTreeView1.Nodes(2).Expanded = True
        RadTreeView1.Nodes(3).Expanded = True
        RadTreeView1.Nodes(4).Expanded = True
        RadTreeView1.Nodes(5).Expanded = False
        RadTreeView1.Nodes(6).Expanded = False
        RadTreeView1.Nodes(0).Selected = False

        ' The Personal flag leaves exactly one of the first two groups visible. True hides
        ' contacts (index 0); the check below hides personnel (index 1) when it is False.
        If Personal = True Then
            RadTreeView1.Nodes(0).Visible = False
        End If

        If Personal = False Then
            RadTreeView1.Nodes(1).Visible = False
        End If

        ' For the same license as the evaluation filter, users outside ALLGEMEIN do not see the
        ' whole evaluation group (index 4).
        If Lizname = "TORSATEC" Then
            If UCase(Bereich) <> "ALLGEMEIN" Then
                RadTreeView1.Nodes(4).Visible = False

            End If
        End If
        ' The window title comes from the FormName row's alias only when its Status is "aktiv".
        ' Otherwise the fixed default title is used.
        Dim form_name = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'FormName'", "Status")

        If form_name = "aktiv" Then
            Me.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'FormName'", "Alias_Inhalt")
        Else
            Me.Text = "Kontaktmanager"
        End If

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Makes sure the docpath column of Konfiguration in the main database holds at least 255
    ''' characters. It uses its own connection built from the login data. The exception for a
    ''' missing column, and any failure of the ALTER statement, propagate into Load.
    ''' </summary>
    Private Sub CheckAndUpdateKonfigurationDocpath()
        Dim mainDbName As String = LoginForm1.DBPeldaTecName
        ' Fills the placeholders XXX, YYY, ZZZ and PPP in the stored connection string with
        ' server, database name, port and password from LoginForm1. CompareMethod.Binary makes
        ' each match case-sensitive, and a count of -1 replaces every occurrence, so the setting
        ' must contain the placeholders in upper case.
        Dim connstrConfig As String = Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", LoginForm1.Servername, 1, -1, CompareMethod.Binary), "YYY", mainDbName, 1, -1, CompareMethod.Binary), "ZZZ", LoginForm1.Port, 1, -1, CompareMethod.Binary), "PPP", LoginForm1.PWRenverelMgtuser, 1, -1, CompareMethod.Binary)

        ' The Using block closes and disposes the connection even when the check throws.
        Using connection As New Devart.Data.MySql.MySqlConnection(connstrConfig)
            connection.Open()

            ' 1. Prüfen, ob das Feld "docpath" die gewünschte Länge von 255 Zeichen hat
            Dim checkQuery As String = "SELECT CHARACTER_MAXIMUM_LENGTH FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = @dbName AND TABLE_NAME = 'Konfiguration' AND COLUMN_NAME = 'docpath';"
            Dim currentLength As Integer = 0
            ' The schema name goes in as a command parameter. Table and column name are fixed
            ' literals in the query.
            Using checkCommand As New Devart.Data.MySql.MySqlCommand(checkQuery, connection)
                checkCommand.Parameters.AddWithValue("@dbName", mainDbName)
                ' ExecuteScalar returns Nothing when no column row matches. It returns DBNull when
                ' the column exists but its type has no character length, for example a numeric
                ' column.
                Dim result As Object = checkCommand.ExecuteScalar()

                ' Both cases stop the startup with an exception whose message names the database,
                ' table and column.
                If result Is Nothing OrElse result Is DBNull.Value Then
                    ' Feld nicht vorhanden
                    Throw New Exception("Das Feld " & mainDbName & ".Konfiguration.docpath wurde nicht gefunden.")
                End If
                ' A VARCHAR(100) column yields 100 here; a TEXT column yields 65535.
                currentLength = Convert.ToInt32(result)
            End Using

            ' Only shorter columns are widened: 100 is below 255 and triggers the ALTER, while 255
            ' or 65535 leaves the column unchanged. The column is therefore never shortened.
            If currentLength < 255 Then
                ' Feldlänge anpassen
                Dim updateQuery As String = "ALTER TABLE `" & mainDbName.Replace("`", "``") & "`.`Konfiguration` MODIFY COLUMN `docpath` VARCHAR(255) NULL;"
                Using updateCommand As New Devart.Data.MySql.MySqlCommand(updateQuery, connection)
                    updateCommand.ExecuteNonQuery()
                End Using
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Dispatches on the selected node's Name. Most branches follow one pattern: wait cursor,
    ''' Formopen to close the current child, reset LastMenuItem1 and dsatz, set MdiParent, set the
    ''' form's open flag, Show, move the selection to the group node, default cursor. A new entry
    ''' must set its own flag, because Formopen closes only forms whose flag is set.
    ''' </summary>
    Private Sub RadTreeView1_SelectedNodeChanged(sender As Object, e As Telerik.WinControls.UI.RadTreeViewEventArgs) Handles RadTreeView1.SelectedNodeChanged
        Dim Antwort As String
        Dim Vorname As String
        Dim Antwort1 As String
        Dim Antwort2 As String
        Dim meldung As String
        Dim dlgErgebnis As DialogResult

        ' The group nodes do nothing when selected. Expanding and collapsing is left to the tree
        ' itself.
        If e.Node.Name = "Auswertungen" Then

            Exit Sub
        End If

        If e.Node.Name = "Verwaltung" Then

            Exit Sub
        End If

        If e.Node.Name = "Textverarbeitung" Then

            Exit Sub
        End If

        If e.Node.Name = "KI-Assistent" Then

            Exit Sub
        End If

        ' Opens the chat form as an MDI child for research. Formopen closes Chat when either of
        ' the two chat flags is set.
        If e.Node.Name = "Recherche" Then
            Me.Cursor = Cursors.WaitCursor
            Formopen()
            LastMenuItem1 = 0
            dsatz = 0

            Chat.MdiParent = Me
            Chat_Recherche_open = True

            Chat.Show()
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Textüberarbeitung" Then
            Me.Cursor = Cursors.WaitCursor
            Formopen()
            LastMenuItem1 = 0
            dsatz = 0

            Chat.MdiParent = Me
            Chat_Textueber_open = True

            Chat.Show()
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Kontakte" Or e.Node.Name = "Personal" Then
            Me.Cursor = Cursors.WaitCursor
            Formopen()
            LastMenuItem1 = 0
            dsatz = 0

            Kontakte.MdiParent = Me
            Kontakt = True

            Kontakte.Show()
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Kontakt hinzufügen" Or e.Node.Name = "Person hinzufügen" Then
            Antwort = ""
            If e.Node.Name = "Kontakt hinzufügen" Then
                Vorname = "Ein neuer Kontakt wurde hinzugefügt. Klicken Sie auf OK, um den Datensatz zu bearbeiten."
                dlgErgebnis = KontaktAdd.ShowDialog("Kontakt hinzufügen", Vorname, "", Antwort, True)
            End If
            If e.Node.Name = "Person hinzufügen" Then
                Vorname = "Eine neue Person wurde hinzugefügt. Klicken Sie auf OK, um den Datensatz zu bearbeiten."
                dlgErgebnis = KontaktAdd.ShowDialog("Person hinzufügen", Vorname, "", Antwort, True)
            End If
            Antwort1 = Antwort
            If UCase(Antwort1) = "OK" Then
                Me.Cursor = Cursors.WaitCursor
                Formopen()
                LastMenuItem1 = 0
                ' dsatz is 1 only on this path; every other branch that opens the list sets 0.
                dsatz = 1

                Kontakte.MdiParent = Me
                Kontakt = True

                Kontakte.Show()
                Me.Cursor = Cursors.Default
            End If
        ElseIf e.Node.Name = "Kontakt löschen" Or e.Node.Name = "Person löschen" Then
            ' The record to delete is the current KontaktNr. When it is empty, the prompt shows no
            ' number and the update below targets ID ''.
            meldung = KontaktNr
            Antwort = ""
            If e.Node.Name = "Kontakt löschen" Then
                Vorname = "Soll der Kontakt-Nr. " & meldung & " wirklich gelöscht werden?"
                dlgErgebnis = JNInputBox.ShowDialog("Kontakt löschen", Vorname, "", Antwort, True)
            End If
            If e.Node.Name = "Person löschen" Then
                Vorname = "Soll die Personal-Nr. " & meldung & " wirklich gelöscht werden?"
                dlgErgebnis = JNInputBox.ShowDialog("Person löschen", Vorname, "", Antwort, True)
            End If
            Antwort1 = Antwort
            ' Only "J", in any letter case, confirms. The record is kept and only its Status is
            ' set to 'gelöscht'. The ID is escaped with SqlText.
            If UCase(Antwort1) = "J" Then
                Me.Cursor = Cursors.WaitCursor
                Formopen()
                meldung = "UPDATE Kontaktliste SET Status='gelöscht' WHERE ID= '" & SqlText(meldung) & "'"
                ' A non-empty return from ExecSQLSQLMySql is shown as an information message. The
                ' list is reopened either way.
                Antwort2 = oDBClasses.ExecSQLSQLMySql(meldung)
                If Antwort2 <> "" Then
                    Me.Cursor = Cursors.Default
                    RadMessageBox.Show(Antwort2, "Information")
                End If

                LastMenuItem1 = 0
                dsatz = 0
                ' Cleared after the delete so that a later delete does not target the same number
                ' again.
                KontaktNr = ""
                Kontakte.MdiParent = Me
                Kontakt = True

                Kontakte.Show()
                Me.Cursor = Cursors.Default
            End If
            ' Runs whether or not the delete was confirmed. The event fires only when the
            ' selection changes, so moving it to the first group lets the user choose the delete
            ' entry again.
            RadTreeView1.Nodes(0).Selected = True
        ElseIf e.Node.Name = "Import/Export" Then
            'nur Baum aufklappen
            KontaktNr = ""
        ElseIf e.Node.Name = "Spenden(.STA)" Then
            ' The import pattern: close the contact list and clear its flag, close the remaining
            ' children with Formopen, move the selection to group 6, then run the import as a
            ' modal dialog.
            Me.Cursor = Cursors.WaitCursor
            If Kontakt = True Then
                Kontakte.Close()
            End If
            Kontakt = False
            KontaktNr = ""
            Formopen()
            RadTreeView1.Nodes(6).Selected = True
            ' ShowDialog blocks, so the lines after it run only once the import dialog has been
            ' closed. The contact list is then reopened to show the new state.
            Bankimport.ShowDialog()
            ' The wait cursor is set again after the dialog returns. It stays while the list
            ' reopens.
            Me.Cursor = Cursors.WaitCursor
            LastMenuItem1 = 0
            dsatz = 0

            Kontakte.MdiParent = Me
            Kontakt = True

            Kontakte.Show()
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Spenden(.CSV)" Then
            Me.Cursor = Cursors.WaitCursor
            If Kontakt = True Then
                Kontakte.Close()
            End If
            Kontakt = False
            KontaktNr = ""
            Formopen()
            RadTreeView1.Nodes(6).Selected = True
            Webimport.ShowDialog()
            Me.Cursor = Cursors.WaitCursor
            LastMenuItem1 = 0
            dsatz = 0

            Kontakte.MdiParent = Me
            Kontakt = True

            Kontakte.Show()
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Stammdaten(.CSV)" Then
            Me.Cursor = Cursors.WaitCursor
            If Kontakt = True Then
                Kontakte.Close()
            End If
            Kontakt = False
            KontaktNr = ""
            Formopen()
            RadTreeView1.Nodes(6).Selected = True
            Csvimport.ShowDialog()
            Me.Cursor = Cursors.WaitCursor
            LastMenuItem1 = 0
            dsatz = 0

            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "DB-Migration" Then
            Me.Cursor = Cursors.WaitCursor
            If Kontakt = True Then
                Kontakte.Close()
            End If
            Kontakt = False
            KontaktNr = ""
            Formopen()
            RadTreeView1.Nodes(6).Selected = True
            Sql2maria.ShowDialog()
            Me.Cursor = Cursors.WaitCursor
            LastMenuItem1 = 0
            dsatz = 0

            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Artikel-Import" Then
            Me.Cursor = Cursors.WaitCursor
            If Kontakt = True Then
                Kontakte.Close()
            End If
            Kontakt = False
            KontaktNr = ""
            Formopen()
            RadTreeView1.Nodes(6).Selected = True
            Wortmannimport.ShowDialog()
            Me.Cursor = Cursors.WaitCursor
            LastMenuItem1 = 0
            dsatz = 0

            Kontakte.MdiParent = Me
            Kontakt = True

            Kontakte.Show()
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Shopify-Export" Then
            Me.Cursor = Cursors.WaitCursor
            If Kontakt = True Then
                Kontakte.Close()
            End If
            Kontakt = False
            KontaktNr = ""
            Formopen()
            RadTreeView1.Nodes(6).Selected = True
            Shopifyexport.ShowDialog()
            Me.Cursor = Cursors.WaitCursor
            LastMenuItem1 = 0
            dsatz = 0

            Kontakte.MdiParent = Me
            Kontakt = True

            Kontakte.Show()
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink1" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink1.MdiParent = Me
            Auswertung(1) = True
            Auswertungslink1.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink2" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink2.MdiParent = Me
            Auswertung(2) = True
            Auswertungslink2.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink3" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink3.MdiParent = Me
            Auswertung(3) = True
            Auswertungslink3.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink4" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink4.MdiParent = Me
            Auswertung(4) = True
            Auswertungslink4.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink5" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink5.MdiParent = Me
            Auswertung(5) = True
            Auswertungslink5.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink6" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink6.MdiParent = Me
            Auswertung(6) = True
            Auswertungslink6.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink7" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink7.MdiParent = Me
            Auswertung(7) = True
            Auswertungslink7.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink8" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink8.MdiParent = Me
            Auswertung(8) = True
            Auswertungslink8.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink9" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink9.MdiParent = Me
            Auswertung(9) = True
            Auswertungslink9.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink10" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink10.MdiParent = Me
            Auswertung(10) = True
            Auswertungslink10.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink11" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink11.MdiParent = Me
            Auswertung(11) = True
            Auswertungslink11.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink12" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink12.MdiParent = Me
            Auswertung(12) = True
            Auswertungslink12.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink13" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink13.MdiParent = Me
            Auswertung(13) = True
            Auswertungslink13.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink14" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink14.MdiParent = Me
            Auswertung(14) = True
            Auswertungslink14.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink15" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink15.MdiParent = Me
            Auswertung(15) = True
            Auswertungslink15.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink16" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink16.MdiParent = Me
            Auswertung(16) = True
            Auswertungslink16.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink17" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink17.MdiParent = Me
            Auswertung(17) = True
            Auswertungslink17.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink18" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink18.MdiParent = Me
            Auswertung(18) = True
            Auswertungslink18.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink19" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Auswertungslink19.MdiParent = Me
            Auswertung(19) = True
            Auswertungslink19.Show()
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Auswertungslink20" Then
            ' Link 20 opens no child form and does not call Formopen, so the current child stays
            ' open. The target comes from the docpath column of its configuration row and is
            ' opened outside the application.
            Me.Cursor = Cursors.WaitCursor
            Dim browser_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink20'", "docpath")
            ' If a browser exists at the fixed install path, the URL opens in its app-window mode,
            ' quoted as one argument. On Unix it goes to xdg-open. Otherwise the operating system
            ' opens it with its default handler.
            If My.Computer.FileSystem.FileExists("C:\Program Files (x86)\Google\Chrome\Application\chrome.exe") Then
                Dim newprocess As New System.Diagnostics.Process
                newprocess.StartInfo.FileName = "C:\Program Files (x86)\Google\Chrome\Application\chrome.exe"
                ' set the URL as an argument for the command-line
                newprocess.StartInfo.Arguments = "--app=" & Chr(34) & browser_value & Chr(34)
                newprocess.Start()

            ElseIf Environment.OSVersion.Platform = PlatformID.Unix Then
                System.Diagnostics.Process.Start("xdg-open", browser_value)
            Else
                System.Diagnostics.Process.Start(browser_value)
            End If

            ' Moves the selection to the evaluation group so the same link can be picked again.
            RadTreeView1.Nodes(4).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Textverarbeitungslink1" Then
            ' docpath must be set before ShowDialog, because the dialog opens after this
            ' assignment and runs modally until closed. The other child forms stay open behind it.
            docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink1'", "docpath")
            Me.Cursor = Cursors.WaitCursor
            RadTreeView1.Nodes(2).Selected = True
            WordForm1.ShowDialog()
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Textverarbeitungslink2" Then
            docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink2'", "docpath")
            Me.Cursor = Cursors.WaitCursor
            RadTreeView1.Nodes(2).Selected = True
            WordForm1.ShowDialog()
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Textverarbeitungslink3" Then
            docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink3'", "docpath")
            Me.Cursor = Cursors.WaitCursor
            RadTreeView1.Nodes(2).Selected = True
            WordForm1.ShowDialog()
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Textverarbeitungslink4" Then
            docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink4'", "docpath")
            Me.Cursor = Cursors.WaitCursor
            RadTreeView1.Nodes(2).Selected = True
            WordForm1.ShowDialog()
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Textverarbeitungslink5" Then
            docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink5'", "docpath")
            Me.Cursor = Cursors.WaitCursor
            RadTreeView1.Nodes(2).Selected = True
            WordForm1.ShowDialog()
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Textverarbeitungslink6" Then
            ' Mailing selection. With Personal set, the personnel variant opens directly under
            ' SerW(4); otherwise the user picks the target group in a prompt.
            KontaktNr = ""
            If Personal = True Then
                Me.Cursor = Cursors.WaitCursor
                Formopen()
                SerAuswahlPers.MdiParent = Me
                SerW(4) = True
                SerAuswahlPers.Show()
            Else
                Antwort = ""
                Vorname = "Serienbriefe erstellen für Privat, Firma oder Alle?"
                ' The answers "J", "N" and "A", in any letter case, open SerAuswahl (SerW 2),
                ' SerAuswahl1 (SerW 1) or SerAuswahl2 (SerW 3). Any other answer opens nothing and
                ' skips Formopen, so the current child forms stay open.
                dlgErgebnis = JNInputBox.ShowDialog("Serienbriefe erstellen", Vorname, "", Antwort, True)
                Antwort1 = Antwort
                If UCase(Antwort1) = "J" Then
                    Me.Cursor = Cursors.WaitCursor
                    Formopen()
                    SerAuswahl.MdiParent = Me
                    SerW(2) = True
                    SerAuswahl.Show()
                End If
                If UCase(Antwort1) = "N" Then
                    Me.Cursor = Cursors.WaitCursor
                    Formopen()
                    SerAuswahl1.MdiParent = Me
                    SerW(1) = True
                    SerAuswahl1.Show()
                End If
                If UCase(Antwort1) = "A" Then
                    Me.Cursor = Cursors.WaitCursor
                    Formopen()
                    SerAuswahl2.MdiParent = Me
                    SerW(3) = True
                    SerAuswahl2.Show()
                End If
            End If
            RadTreeView1.Nodes(2).Selected = True

            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Textverarbeitungslink7" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            SerAuswahlGesamt.MdiParent = Me
            SerW(5) = True
            SerAuswahlGesamt.Show()
            RadTreeView1.Nodes(2).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Textverarbeitungslink8" Then
            docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink8'", "docpath")
            Me.Cursor = Cursors.WaitCursor
            RadTreeView1.Nodes(2).Selected = True
            WordForm1.ShowDialog()
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Textverarbeitungslink9" Then
            docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink9'", "docpath")
            Me.Cursor = Cursors.WaitCursor
            RadTreeView1.Nodes(2).Selected = True
            WordForm1.ShowDialog()
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Textverarbeitungslink10" Then
            docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink10'", "docpath")
            Me.Cursor = Cursors.WaitCursor
            RadTreeView1.Nodes(2).Selected = True
            WordForm1.ShowDialog()
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Textverarbeitungslink11" Then
            ' Link 11 opens the path from its docpath column outside the application and leaves
            ' the current child form open.
            Dim browser_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink11'", "docpath")
            Me.Cursor = Cursors.WaitCursor
            RadTreeView1.Nodes(2).Selected = True
            Dim browser_url As String = browser_value
            ' With a word processor at the fixed install path, the document path is passed to it
            ' quoted. On Unix xdg-open receives the quoted path. Otherwise the path is
            ' shell-executed.
            If My.Computer.FileSystem.FileExists("C:\Program Files\Microsoft Office\root\Office16\winword.exe") Then
                Dim newprocess As New System.Diagnostics.Process
                newprocess.StartInfo.FileName = "C:\Program Files\Microsoft Office\root\Office16\winword.exe"
                ' set the URL as an argument for the command-line
                newprocess.StartInfo.Arguments = Chr(34) & browser_url & Chr(34)
                newprocess.Start()
            ElseIf Environment.OSVersion.Platform = PlatformID.Unix Then
                System.Diagnostics.Process.Start("xdg-open", Chr(34) & browser_url & Chr(34))
            Else
                System.Diagnostics.Process.Start(browser_url)
            End If
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Einstellungslink1" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Einstellungslink1.MdiParent = Me
            Einstellung(1) = True
            Einstellungslink1.Show()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Einstellungslink2" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Einstellungslink2.MdiParent = Me
            Einstellung(2) = True
            Einstellungslink2.Show()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Einstellungslink3" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Einstellungslink3.MdiParent = Me
            Einstellung(3) = True
            Einstellungslink3.Show()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Einstellungslink4" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Einstellungslink4.MdiParent = Me
            Einstellung(4) = True
            Einstellungslink4.Show()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default

        ElseIf e.Node.Name = "Einstellungslink5" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Einstellungslink5.MdiParent = Me
            Einstellung(5) = True
            Einstellungslink5.Show()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Einstellungslink6" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Einstellungslink6.MdiParent = Me
            Einstellung(6) = True
            Einstellungslink6.Show()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Einstellungslink7" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Einstellungslink7.MdiParent = Me
            Einstellung(7) = True
            Einstellungslink7.Show()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Einstellungslink8" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Einstellungslink8.MdiParent = Me
            Einstellung(8) = True
            Einstellungslink8.Show()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Einstellungslink9" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Einstellungslink9.MdiParent = Me
            Einstellung(9) = True
            Einstellungslink9.Show()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Einstellungslink10" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Einstellungslink10.MdiParent = Me
            Einstellung(10) = True
            Einstellungslink10.Show()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Einstellungslink11" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Einstellungslink11.MdiParent = Me
            Einstellung(11) = True
            Einstellungslink11.Show()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Einstellungslink12" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Einstellungslink12.MdiParent = Me
            Einstellung(12) = True
            Einstellungslink12.Show()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Einstellungslink13" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Einstellungslink13.MdiParent = Me
            Einstellung(13) = True
            Einstellungslink13.Show()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Einstellungslink14" Then
            Me.Cursor = Cursors.WaitCursor
            KontaktNr = ""
            Formopen()
            Einstellungslink14.MdiParent = Me
            Einstellung(14) = True
            Einstellungslink14.Show()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Benutzer" Then
            ' User administration closes the contact list and clears its number first, then the
            ' other children through Formopen, before the user form opens.
            Me.Cursor = Cursors.WaitCursor
            If Kontakt = True Then
                KontaktNr = ""
                Kontakte.Close()
            End If
            Kontakt = False
            Formopen()
            Benutzer.MdiParent = Me
            Benutzer_open = True
            Benutzer.Show()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "DBTools" Then
            Me.Cursor = Cursors.WaitCursor
            If Kontakt = True Then
                KontaktNr = ""
                Kontakte.Close()
            End If
            Kontakt = False
            Formopen()

            ' The flag is set before the modal ShowDialog and stays True after the dialog closes.
            ' The next Formopen call then clears it again.
            DBTools_open = True
            DBTools.ShowDialog()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default
        ElseIf e.Node.Name = "Tabellenmanager" Then
            ' The table manager opens as a non-modal MDI child, unlike the modal DBTools dialog.
            Me.Cursor = Cursors.WaitCursor
            If Kontakt = True Then
                KontaktNr = ""
                Kontakte.Close()
            End If
            Kontakt = False
            Formopen()
            Tabellenmanager.MdiParent = Me
            Tabellenmanager_open = True
            Tabellenmanager.Show()
            RadTreeView1.Nodes(5).Selected = True
            Me.Cursor = Cursors.Default
        Else
        End If

    End Sub

    ''' <summary>
    ''' Runs each time the tree formats a node element, so the matching branches query the database
    ''' on every such pass. Group nodes get the bold font. Configured link nodes, matched by their
    ''' current Text, get the alias as caption when Status is "aktiv" and are hidden otherwise. The
    ''' admin tools are shown only to users with Administrator "1".
    ''' </summary>
    Private Sub RadTreeView1_NodeFormatting(sender As Object, e As TreeNodeFormattingEventArgs) Handles RadTreeView1.NodeFormatting

        ' Static locals are created once per form instance and reused on every call, so no new
        ' Font is made per formatting pass.
        Static fontBold As New Font("Segoe UI Semibold", 10.25)
        Static fontNormal As New Font("Segoe UI", 10.25)
        ' Static flag that limits the refresh in the final Else to a single call per form
        ' instance.
        Static aktualisiert As Boolean

        If e.Node.Name = "Auswertungen" Then
            e.NodeElement.ContentElement.Font = fontBold
        ElseIf e.Node.Name = "Verwaltung" Then
            e.NodeElement.ContentElement.Font = fontBold
        ElseIf e.Node.Name = "Textverarbeitung" Then
            e.NodeElement.ContentElement.Font = fontBold
        ElseIf e.Node.Name = "KI-Assistent" Then
            e.NodeElement.ContentElement.Font = fontBold
        ElseIf e.Node.Name = "Kontakte" Then
            e.NodeElement.ContentElement.Font = fontBold
        ElseIf e.Node.Name = "Personal" Then
            e.NodeElement.ContentElement.Font = fontBold
        ElseIf e.Node.Name = "Import/Export" Then
            e.NodeElement.ContentElement.Font = fontBold
        ElseIf e.Node.Text = "Auswertungslink1" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink1'", "Status")
            If link_value = "aktiv" Then
                ' e.Node.text and e.Node.Text are the same property, because Visual Basic
                ' identifiers are case-insensitive.
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink1'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink2" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink2'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink2'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink3" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink3'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink3'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink4" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink4'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink4'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink5" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink5'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink5'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink6" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink6'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink6'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink7" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink7'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink7'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink8" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink8'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink8'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink9" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink9'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink9'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink10" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink10'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink10'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink11" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink11'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink11'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink12" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink12'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink12'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink13" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink13'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink13'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink14" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink14'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink14'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink15" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink15'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink15'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink16" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink16'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink16'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink17" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink17'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink17'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink18" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink18'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink18'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink19" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink19'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink19'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Auswertungslink20" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink20'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Auswertungslink20'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                ' A hidden node stays hidden, because its Text no longer matches any key once it
                ' has been renamed. Hidden nodes are not renamed here, so this branch can match
                ' them again on later passes.
                e.Node.Visible = False
            End If
        ElseIf e.Node.Text = "Textverarbeitungslink1" Then
            Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink1'", "Status")
            If link_value = "aktiv" Then
                e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink1'", "Alias_Inhalt")
                e.NodeElement.ContentElement.Font = fontNormal
            Else
                e.Node.Visible = False
            End If
        Else
            ' Text-processing link 2 is checked in its own If, before the remaining link chain
            ' starts.
            If e.Node.Text = "Textverarbeitungslink2" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink2'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink2'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            End If
            If e.Node.Text = "Textverarbeitungslink3" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink3'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink3'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Textverarbeitungslink4" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink4'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink4'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Textverarbeitungslink5" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink5'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink5'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Textverarbeitungslink6" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Textverarbeitungslink7" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink7'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink7'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Textverarbeitungslink8" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink8'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink8'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Textverarbeitungslink9" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink9'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink9'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Textverarbeitungslink10" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink10'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink10'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Textverarbeitungslink11" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink11'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink11'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Einstellungslink1" Then
                ' The settings links use the same Status and alias rules as the evaluation links,
                ' including hiding on any status other than "aktiv".
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink1'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink1'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Einstellungslink2" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink2'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink2'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Einstellungslink3" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink3'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink3'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Einstellungslink4" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink4'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink4'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Einstellungslink5" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink5'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink5'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Einstellungslink6" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink6'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink6'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Einstellungslink7" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink7'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink7'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Einstellungslink8" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink8'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink8'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Einstellungslink9" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink9'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink9'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Einstellungslink10" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink10'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink10'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Einstellungslink11" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink11'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink11'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Einstellungslink12" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink12'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink12'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Einstellungslink13" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink13'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink13'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Einstellungslink14" Then
                Dim link_value As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink14'", "Status")
                If link_value = "aktiv" Then
                    e.Node.text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink14'", "Alias_Inhalt")
                    e.NodeElement.ContentElement.Font = fontNormal
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Benutzer" Then
                e.NodeElement.ContentElement.Font = fontNormal
                If oDBClasses.feldreadMySQL("Benutzerverwaltung", "UPPER(Benutzername)", "'" & SqlText(UCase(User)) & "'", "Administrator") = "1" Then
                    e.Node.Visible = True
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "DBTools" Then
                ' The two admin tools need Administrator "1" on top of being on the user-name list
                ' in Load.
                e.NodeElement.ContentElement.Font = fontNormal
                If oDBClasses.feldreadMySQL("Benutzerverwaltung", "UPPER(Benutzername)", "'" & SqlText(UCase(User)) & "'", "Administrator") = "1" Then
                    e.Node.Visible = True
                Else
                    e.Node.Visible = False
                End If
            ElseIf e.Node.Text = "Tabellenmanager" Then
                e.NodeElement.ContentElement.Font = fontNormal
                If oDBClasses.feldreadMySQL("Benutzerverwaltung", "UPPER(Benutzername)", "'" & SqlText(UCase(User)) & "'", "Administrator") = "1" Then
                    e.Node.Visible = True
                Else
                    e.Node.Visible = False
                End If
            Else
                ' Nodes that match no key end here: fixed entries and renamed links. The first
                ' such pass refreshes the tree once so that captions and visibility changed in
                ' earlier passes are redrawn. The flag keeps the formatting passes caused by
                ' Refresh from refreshing again.
                If Not aktualisiert Then
                    aktualisiert = True
                    RadTreeView1.Refresh()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Closes each child form whose open flag is set and clears that flag. Menu branches call it
    ''' before showing a new child, which keeps at most the newly shown child open. It also closes
    ''' the info board, which therefore comes back only at startup or through RadButton1.
    ''' </summary>
    Private Sub Formopen()
        ' The flag is cleared before Close, so it already reads False while the form is closing.
        If Kontakt = True Then
            Kontakt = False
            Kontakte.Close()
        End If
        ' Both chat flags refer to the same Chat form, and each set flag leads to a Close call.
        If Chat_Recherche_open = True Then
            Chat_Recherche_open = False
            Chat.Close()
        End If
        If Chat_Textueber_open = True Then
            Chat_Textueber_open = False
            Chat.Close()
        End If
        If Einstellung(1) = True Then
            Einstellung(1) = False
            Einstellungslink1.Close()
        End If
        If Einstellung(2) = True Then
            Einstellung(2) = False
            Einstellungslink2.Close()
        End If
        If Einstellung(3) = True Then
            Einstellung(3) = False
            Einstellungslink3.Close()
        End If
        If Einstellung(4) = True Then
            Einstellung(4) = False
            Einstellungslink4.Close()
        End If
        If Einstellung(5) = True Then
            Einstellung(5) = False
            Einstellungslink5.Close()
        End If
        If Einstellung(6) = True Then
            Einstellung(6) = False
            Einstellungslink6.Close()
        End If
        If Einstellung(7) = True Then
            Einstellung(7) = False
            Einstellungslink7.Close()
        End If
        If Einstellung(8) = True Then
            Einstellung(8) = False
            Einstellungslink8.Close()
        End If
        If Einstellung(9) = True Then
            Einstellung(9) = False
            Einstellungslink9.Close()
        End If
        If Einstellung(10) = True Then
            Einstellung(10) = False
            Einstellungslink10.Close()
        End If
        If Einstellung(11) = True Then
            Einstellung(11) = False
            Einstellungslink11.Close()
        End If
        If Einstellung(12) = True Then
            Einstellung(12) = False
            Einstellungslink12.Close()
        End If
        If Einstellung(13) = True Then
            Einstellung(13) = False
            Einstellungslink13.Close()
        End If
        If Einstellung(14) = True Then
            Einstellung(14) = False
            Einstellungslink14.Close()
        End If
        If Benutzer_open = True Then
            Benutzer_open = False
            Benutzer.Close()
        End If
        If Tabellenmanager_open = True Then
            Tabellenmanager_open = False
            Tabellenmanager.Close()
        End If
        If DBTools_open = True Then
            DBTools_open = False
            DBTools.Close()
        End If
        ' The evaluation flags 1 to 20 map one-to-one to the numbered evaluation forms. A new
        ' evaluation entry needs both a handler branch and a matching close block here.
        If Auswertung(1) = True Then
            Auswertung(1) = False
            Auswertungslink1.Close()
        End If
        If Auswertung(2) = True Then
            Auswertung(2) = False
            Auswertungslink2.Close()
        End If
        If Auswertung(3) = True Then
            Auswertung(3) = False
            Auswertungslink3.Close()
        End If
        If Auswertung(4) = True Then
            Auswertung(4) = False
            Auswertungslink4.Close()
        End If
        If Auswertung(5) = True Then
            Auswertung(5) = False
            Auswertungslink5.Close()
        End If
        If Auswertung(6) = True Then
            Auswertung(6) = False
            Auswertungslink6.Close()
        End If
        If Auswertung(7) = True Then
            Auswertung(7) = False
            Auswertungslink7.Close()
        End If
        If Auswertung(8) = True Then
            Auswertung(8) = False
            Auswertungslink8.Close()
        End If
        If Auswertung(9) = True Then
            Auswertung(9) = False
            Auswertungslink9.Close()
        End If
        If Auswertung(10) = True Then
            Auswertung(10) = False
            Auswertungslink10.Close()
        End If
        If Auswertung(11) = True Then
            Auswertung(11) = False
            Auswertungslink11.Close()
        End If
        If Auswertung(12) = True Then
            Auswertung(12) = False
            Auswertungslink12.Close()
        End If
        If Auswertung(13) = True Then
            Auswertung(13) = False
            Auswertungslink13.Close()
        End If
        If Auswertung(14) = True Then
            Auswertung(14) = False
            Auswertungslink14.Close()
        End If
        If Auswertung(15) = True Then
            Auswertung(15) = False
            Auswertungslink15.Close()
        End If
        If Auswertung(16) = True Then
            Auswertung(16) = False
            Auswertungslink16.Close()
        End If
        If Auswertung(17) = True Then
            Auswertung(17) = False
            Auswertungslink17.Close()
        End If
        If Auswertung(18) = True Then
            Auswertung(18) = False
            Auswertungslink18.Close()
        End If
        If Auswertung(19) = True Then
            Auswertung(19) = False
            Auswertungslink19.Close()
        End If
        If Auswertung(20) = True Then
            Auswertung(20) = False
            Auswertungslink20.Close()
        End If
        ' The mapping here must match the handler: SerW(1) closes SerAuswahl1, SerW(2) SerAuswahl,
        ' SerW(3) SerAuswahl2, SerW(4) the personnel variant, SerW(5) the combined form.
        If SerW(1) = True Then
            SerW(1) = False
            SerAuswahl1.Close()
        End If
        If SerW(2) = True Then
            SerW(2) = False
            SerAuswahl.Close()
        End If
        If SerW(3) = True Then
            SerW(3) = False
            SerAuswahl2.Close()
        End If
        If SerW(4) = True Then
            SerW(4) = False
            SerAuswahlPers.Close()
        End If
        If SerW(5) = True Then
            SerW(5) = False
            SerAuswahlGesamt.Close()
        End If

        ' Closing the info board as well means that choosing any menu entry replaces it.
        If Infoboard_open = True Then
            Infoboard_open = False
            Infoboard_vb.Close()
        End If

    End Sub
    ''' <summary>
    ''' The home button closes all children and shows the info board again, with the same state
    ''' reset that Load performs at startup.
    ''' </summary>
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        Me.Cursor = Cursors.WaitCursor
        Formopen()
        LastMenuItem1 = 0
        dsatz = 0
        Infoboard_vb.MdiParent = Me
        Infoboard_open = True
        Infoboard_vb.Show()
        Me.Cursor = Cursors.Default
    End Sub

    ' Maskiert einen Wert für ein SQL-Textliteral
    Private Shared Function SqlText(ByVal wert As String) As String
        ' Doubles backslashes and single quotes so the value can sit inside a single-quoted MySQL
        ' literal: it's\x becomes it''s\\x. Callers add the surrounding quotes themselves.
        Return Replace(Replace(wert, "\", "\\"), "'", "''")
    End Function

End Class
