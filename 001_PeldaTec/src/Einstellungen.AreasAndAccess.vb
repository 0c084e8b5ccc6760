' Settings form logic for three things: the database connection entries in the INI file, the list
' of areas, and the assignments of users to areas. The Load handler fills the connection fields
' from the INI file, then loads the area grid and the assignment grid. Each Add button inserts a
' row and reloads its grid. Each Save button writes grid edits back through
' UID_DataGridView1MySQL. Grid handling depends on the module-level state Tablename3/4,
' dataTable3/4 and defaultdata3/4 being set by the page-load and formatting routines before any
' button is used.
Imports sevSoft
Imports Telerik.WinControls

Partial Public Class Einstellungen
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Writes the connection settings to the "Konfiguration" section of the INI file. A non-empty
    ''' server name writes each field, using a default for each empty one. An empty server name
    ''' clears server, port and database name instead. Either path writes the default password
    ''' pattern only when no password is given (first path) or always (second path), marks the
    ''' version as "Allgemein", and closes the form. The new values take effect only after a
    ''' restart.
    ''' </summary>
    Private Sub RadButton2_Click(sender As Object, e As EventArgs)
        ' Any exception from the INI writes is reported with its full text, and the form closes
        ' without a restart hint.
        Try
            'Servername für MariaDB eingetragen?
            If MariaDBServer.Text <> "" Then
                'Inhalt Servername in Ini schreiben
                oDBClasses.IniWrite("Konfiguration", "Servername", MariaDBServer.Text)

                'Portnummer für MariaDB eingetragen?
                If MariaPort.Text <> "" Then
                    'Inhalt Port in Ini schreiben
                    oDBClasses.IniWrite("Konfiguration", "Port", MariaPort.Text)
                Else
                    'Port 3306 als Standard vorschlagen
                    oDBClasses.IniWrite("Konfiguration", "Port", "3306")
                End If

                'DBName für PELDATEC eingetragen?
                If DBPeldaTecName.Text <> "" Then
                    'Inhalt DBPeldaTecName in Ini schreiben
                    oDBClasses.IniWrite("Konfiguration", "DBPeldaTecName", DBPeldaTecName.Text)
                Else
                    'DBPeldaTec als Standard vorschlagen
                    oDBClasses.IniWrite("Konfiguration", "DBPeldaTecName", "PELDATEC")
                End If

                'Passwort für PeldaTec-Anwender eingetragen?
                If PWRenverelMgtuser.Text <> "" Then
                    'Inhalt PWRenverelMgtuser in Ini schreiben
                    oDBClasses.IniWrite("Konfiguration", "PWRenverelMgtuser", PWRenverelMgtuser.Text)
                Else
                    'Standardpasswort vorschlagen
                    oDBClasses.IniWrite("Konfiguration", "PWRenverelMgtuser", "PeldaTec$" & Year(Now) & "#")
                End If

                'Datenbankparameter sind bereits auf Programversion aktuell gesetzt
                oDBClasses.IniWrite("Konfiguration", "Programmversion", "Allgemein")

                ' Close does not clear the text boxes. MariaDBServer.Text therefore stays
                ' non-empty and the block below is skipped.
                RadMessageBox.Show(Me, "Ihre Datenbankparameter wurden unter " & oDBClasses.IniPath() & " gespeichert. Die Anwendung bitte beenden und neu starten!", "Information")
                Me.Close()
            End If

            ' This is reached with an empty server name. The typed port, database name and
            ' password are discarded, and the password is reset to the year-based default.
            If MariaDBServer.Text = "" Then
                'Inhalt Servername in Ini schreiben
                oDBClasses.IniWrite("Konfiguration", "Servername", "")
                oDBClasses.IniWrite("Konfiguration", "Port", "")
                oDBClasses.IniWrite("Konfiguration", "DBPeldaTecName", "")
                oDBClasses.IniWrite("Konfiguration", "PWRenverelMgtuser", "PeldaTec$" & Year(Now) & "#")
                'Datenbankparameter sind bereits auf Programversion aktuell gesetzt
                oDBClasses.IniWrite("Konfiguration", "Programmversion", "Allgemein")
                RadMessageBox.Show(Me, "Ihre Datenbankparameter wurden unter " & oDBClasses.IniPath() & " gespeichert. Die Anwendung bitte beenden und neu starten!", "Information")
                Me.Close()
            End If
        Catch ex As Exception
            RadMessageBox.Show(Me, "Ihre Datenbankparameter wurden n i c h t gespeichert. Ursache:" & ex.ToString, "Fehler")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a new area name, inserts it as an active row (LKZ 'N') into the table named by
    ''' Tablename3, then reloads and reformats the area grid.
    ''' </summary>
    Private Sub RadButton5_Click(sender As Object, e As EventArgs) Handles RadButton5.Click
        Dim Fehler As String
        Dim sContent As String = ""
        Dim theText As String = ""
        Dim defaultText As String = ""
        ' The entered text comes back through theText. Only a Cancel result stops here; any other
        ' result goes on to the insert, including an empty name.
        Dim result As DialogResult = InputBox.ShowDialog("Bereich", "Bitte geben Sie einen neuen Bereich ein:", defaultText, theText, True)
        Dim NewBereich as String=theText

        If result = System.Windows.Forms.DialogResult.Cancel Then
            Me.Cursor = Cursors.Default
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        'Update mit SQL starten
        Fehler = ""
        ' Each backslash is doubled and each single quote is doubled before the value goes inside
        ' the quoted literal. For example, O'Neil\A becomes O''Neil\\A. The value Tablename3 is
        ' set by RadPageViewPage3_load, so that routine has to run before this one.
        strSQL3 = "INSERT INTO " & Tablename3 & " (Bereich,LKZ) VALUES ('" & Replace(Replace(NewBereich, "\", "\\"), "'", "''") & "','N')"
        ' ExecSQLSQLMySql returns an empty string on success. Any other text is treated as an
        ' error message and shown.
        Fehler = ExecSQLSQLMySql(strSQL3)

        If Fehler <> "" Then
            RadMessageBox.Show(Fehler)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        strSQL3 = "SELECT * FROM " & Tablename3 & " WHERE LKZ='N' ORDER BY Bereich "
        ' The reload uses the same query as RadPageViewPage3_load. sContent is filled by the
        ' loader and shown in Label1.
        Load_RadDatagridMySql(strSQL3, DataGridView3, dataTable3, dtSet3, oleConn4, dtCmd4, sContent, cbldr4, myBindingSource3)
        ' Formatting runs again after every load because it also rebuilds defaultdata3, which the
        ' Save button reads.
        SetFormatting_dataGridView3()
        Label1.Text = sContent
        Label1.Refresh()

        'Bedienelemente aktivieren
        Me.Cursor = Cursors.Default
        RadPageViewPage3.Refresh()
    End Sub
    ''' <summary>
    ''' Writes edits made in DataGridView3 back to the area table. The temporary text box supplies
    ''' "N" as the value for the LKZ column, and "id" is used as the key column.
    ''' </summary>
    Private Sub RadButton6_Click(sender As Object, e As EventArgs) Handles RadButton6.Click
        Dim Tmp As Telerik.WinControls.UI.RadTextBoxControl
        Dim Fehler As String
        Tmp = New Telerik.WinControls.UI.RadTextBoxControl
        Tmp.Text = "N"
        Fehler = ""
        ' defaultdata3(0, 0) is "id" only after SetFormatting_dataGridView3 has filled the array,
        ' so the grid must already have been loaded.
        Fehler = UID_DataGridView1MySQL(Tablename3, Tmp, "LKZ", dataTable3, defaultdata3, Fehler, "", "id", defaultdata3(0, 0))

        ' The returned text is empty when the write succeeds. Any other text is shown as the
        ' error.
        If Fehler <> "" Then
            RadMessageBox.Show(Fehler)
            Me.Cursor = Cursors.Default
        Else
            RadMessageBox.Show(Me, "Ihre Änderung wurde gespeichert!", "Information")
            RadPageViewPage3.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Prepares the form: rounds the controls, copies the stored connection values into the text
    ''' boxes, enables every field, then loads both grid pages. At the end page 1 is always the page
    ''' that is shown.
    ''' </summary>
    Private Sub Einstellungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cResponse As String
        cResponse = "<SEVLOCK-LICENSE-KEY>"
        Dim oLockit As New sevLock(cResponse)

        ' Radius 5 is used on every rounded element. The grids and drop-down lists also set
        ' ApplyShapeToControl, so the shape clips the whole control and not just its element.
        RadButton1.ButtonElement.Shape = New Telerik.WinControls.RoundRectShape(5)
        RadButton5.ButtonElement.Shape = New Telerik.WinControls.RoundRectShape(5)
        RadButton6.ButtonElement.Shape = New Telerik.WinControls.RoundRectShape(5)
        RadButton7.ButtonElement.Shape = New Telerik.WinControls.RoundRectShape(5)
        RadButton8.ButtonElement.Shape = New Telerik.WinControls.RoundRectShape(5)
        DBPeldaTecName.TextBoxElement.Shape = New Telerik.WinControls.RoundRectShape(5)
        MariaDBServer.TextBoxElement.Shape = New Telerik.WinControls.RoundRectShape(5)
        MariaPort.TextBoxElement.Shape = New Telerik.WinControls.RoundRectShape(5)
        PWRenverelMgtuser.TextBoxElement.Shape = New Telerik.WinControls.RoundRectShape(5)
        Admin.TextBoxElement.Shape = New Telerik.WinControls.RoundRectShape(5)
        AdminPW.TextBoxElement.Shape = New Telerik.WinControls.RoundRectShape(5)
        RadGridView1.RootElement.Shape = New Telerik.WinControls.RoundRectShape(5)
        RadGridView1.RootElement.ApplyShapeToControl = True
        DataGridView3.RootElement.Shape = New Telerik.WinControls.RoundRectShape(5)
        DataGridView3.RootElement.ApplyShapeToControl = True
        RadDropDownList1.RootElement.Shape = New Telerik.WinControls.RoundRectShape(5)
        RadDropDownList1.RootElement.ApplyShapeToControl = True
        RadDropDownList2.RootElement.Shape = New Telerik.WinControls.RoundRectShape(5)
        RadDropDownList2.RootElement.ApplyShapeToControl = True

        '3. Laufzeitparameter aus Ini-Datei lesen
        'a) Servername für MariaDB
        MariaDBServer.Text = oDBClasses.IniRead("Konfiguration", "Servername")

        'b) Portnummer für MariaDB
        MariaPort.Text = oDBClasses.IniRead("Konfiguration", "Port")

        'c) Datenbankname für PeldaTec
        DBPeldaTecName.Text = oDBClasses.IniRead("Konfiguration", "DBPeldaTecName")

        'd) User und Passwort für PELDATEC Benutzer für Webzugriff
        PWRenverelMgtuser.Text = oDBClasses.IniRead("Konfiguration", "PWRenverelMgtuser")

        'e) Programmversion aus Ini lesen
        Programmversion = oDBClasses.IniRead("Konfiguration", "Programmversion")
        'Leereinträge von DBName, User, PW füllen
        If PWRenverelMgtuser.Text = "" Then
            ' An empty stored password is shown as the default: a fixed prefix, the current year,
            ' then "#". The same pattern is used when saving.
            PWRenverelMgtuser.Text = "PeldaTec$" & Year(Now) & "#"
        End If

        'Einstellfunktion kann immer ausgeführt werden
        RadButton1.Enabled = True

        'Alle Textboxen editierbar
        DBPeldaTecName.Enabled = True
        ' Every connection field stays editable, so a wrong stored value can be corrected here.
        PWRenverelMgtuser.Enabled = True
        MariaDBServer.Enabled = True
        MariaPort.Enabled = True
        Admin.Enabled = True
        AdminPW.Enabled = True

        ' Loading the grids needs a working database connection. If either load throws, both grid
        ' pages are disabled while the settings page stays usable.
        Try
            'SubformBenutzer laden
            RadPageViewPage3_load()
            ' The assignment page is loaded with "0" as its argument.
            RadPageViewPage4_load("0")
        Catch ex As Exception
            'Keine Zugriffsrechte?
            Me.Cursor = Cursors.Default
            RadPageViewPage3.Enabled = False
            RadPageViewPage4.Enabled = False
        End Try
        RadPageView1.SelectedPage = RadPageViewPage1
        RadPageView1.Refresh()
    End Sub

    ''' <summary>
    ''' Adds a user-to-area assignment from the two drop-down lists, then reloads the assignment
    ''' grid with names looked up in place of IDs.
    ''' </summary>
    Private Sub RadButton7_Click(sender As Object, e As EventArgs) Handles RadButton7.Click
        Dim Fehler As String
        Dim NewBenutzer As String
        Dim NewBereich As String
        Dim sContent As String
        Me.Cursor = Cursors.WaitCursor
        NewBenutzer = RadDropDownList1.SelectedValue
        NewBereich = RadDropDownList2.SelectedValue

        ' Both selected values must be greater than zero. Or evaluates both sides even when the
        ' first already fails.
        If NewBenutzer <= 0 Or NewBereich <= 0 Then
            RadMessageBox.Show(Me, "Bitte Benutzername und Bereich auswählen!", "Fehler")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'Update mit SQL starten
        Fehler = ""
        ' The IDs are concatenated without quotes, so the selected values have to be numeric.
        strSQL4 = "INSERT INTO " & Tablename4 & " (BenutzerID,BereichID,LKZ) VALUES (" & NewBenutzer & "," & NewBereich & ",'N')"
        Fehler = ExecSQLSQLMySql(strSQL4)

        If Fehler <> "" Then
            RadMessageBox.Show(Fehler)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        sContent = ""
        ' The two correlated subqueries turn BenutzerID into the user name from Benutzerverwaltung
        ' and BereichID into the area text from Bereiche. These produce the Name and Bereich
        ' columns that SetFormatting_dataGridView4 expects.
        strSQL4 = "SELECT ID,(Select Benutzername from Benutzerverwaltung Where " & Tablename4 & ".BenutzerID=Benutzerverwaltung.ID) as Name, (Select Bereich from Bereiche Where " & Tablename4 & ".BereichID=ID) as Bereich,LKZ FROM " & Tablename4 & " WHERE LKZ='N' ORDER BY BenutzerID "
        Load_RadDatagridMySql(strSQL4, RadGridView1, dataTable4, dtSet4, oleConn6, dtCmd6, sContent, cbldr6, myBindingSource4)

        SetFormatting_dataGridView4()
        Label3.Text = sContent
        Label3.Refresh()


        'Bedienelemente aktivieren
        Me.Cursor = Cursors.Default
        RadPageViewPage4.Refresh()
    End Sub

    ''' <summary>
    ''' The Save step for the assignment grid, working like RadButton6 but with Tablename4,
    ''' dataTable4 and defaultdata4. defaultdata4(0, 0) holds "id" once SetFormatting_dataGridView4
    ''' has run.
    ''' </summary>
    Private Sub RadButton8_Click(sender As Object, e As EventArgs) Handles RadButton8.Click
        Dim Tmp As Telerik.WinControls.UI.RadTextBoxControl
        Dim Fehler As String
        Tmp = New Telerik.WinControls.UI.RadTextBoxControl
        Tmp.Text = "N"
        Fehler = ""
        Fehler = UID_DataGridView1MySQL(Tablename4, Tmp, "LKZ", dataTable4, defaultdata4, Fehler, "", "id", defaultdata4(0, 0))

        If Fehler <> "" Then
            RadMessageBox.Show(Fehler)
            Me.Cursor = Cursors.Default
        Else
            RadMessageBox.Show(Me, "Ihre Änderung wurde gespeichert!", "Information")
            RadPageViewPage4.Refresh()
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the column description table defaultdata3 and sets the layout of the area grid.
    ''' Rows 0–50 by columns 0–2 are cleared first, so the array needs at least those bounds. Each
    ''' filled row holds a column name, its default value and its .NET type name.
    ''' </summary>
    Private Sub SetFormatting_dataGridView3()
        Dim iRow As Integer
        Dim iCol As Integer
        Dim maxColumns As Integer = 2

        With DataGridView3
            For iRow = 0 To 50
                For iCol = 0 To maxColumns
                    defaultdata3(iRow, iCol) = ""
                Next
            Next

            ' These three entries must match the columns returned by the SELECT * on the area
            ' table. The .Columns("…") lookups below expect exactly these names.
            defaultdata3(0, 0) = "id"
            defaultdata3(0, 1) = ""
            defaultdata3(0, 2) = "System.Int32"

            defaultdata3(1, 0) = "Bereich"
            defaultdata3(1, 1) = ""
            defaultdata3(1, 2) = "System.String"

            ' LKZ defaults to "N", which is the value the grid queries filter on. The column is
            ' hidden below.
            defaultdata3(2, 0) = "LKZ"
            defaultdata3(2, 1) = "N"
            defaultdata3(2, 2) = "System.String"

            'ID
            .Columns("id").NullValue = defaultdata3(0, 1)
            .Columns("id").Width = 60
            .Columns("id").IsVisible = True
            .Columns("id").TextAlignment = Drawing.ContentAlignment.MiddleLeft
            .Columns("id").HeaderTextAlignment = Drawing.ContentAlignment.MiddleLeft

            'Bereich
            .Columns("Bereich").NullValue = defaultdata3(1, 1)
            .Columns("Bereich").Width = 400
            .Columns("Bereich").IsVisible = True
            'LKZ
            .Columns("LKZ").NullValue = defaultdata3(2, 1)
            .Columns("LKZ").Width = 30
            .Columns("LKZ").IsVisible = False


        End With

        'Tooltips und Spaltenbezeichnung 
        Telerik.WinControls.Localization.LocalizationProvider(Of Telerik.WinControls.UI.Localization.RadGridLocalizationProvider).CurrentProvider = New GermanLocalizations.GermanRadGridLocalizationProvider()
        ' These localization providers are global. Each call replaces the German providers for
        ' every grid and time picker in the program.
        Telerik.WinControls.Localization.LocalizationProvider(Of Telerik.WinControls.UI.RadTimePickerLocalizationProvider).CurrentProvider = New GermanLocalizations.GermanTimePickerLocalizationProvider()
        ' AutoGenerateColumns is turned off only after the data has been bound, so the columns
        ' already created by the load stay in place.
        DataGridView3.AutoGenerateColumns = False

        'Dimension der Anzeige
        DataGridView3.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        ' Fill mode spreads the columns across the grid width, so the widths set above act as
        ' proportions and not as fixed pixel sizes.
        DataGridView3.AutoSizeRows = False
        DataGridView3.TableElement.TableHeaderHeight = 30
        DataGridView3.TableElement.FilterRowHeight = 30
        DataGridView3.TableElement.GroupHeaderHeight = 30
        DataGridView3.TableElement.RowHeight = 29

    End Sub
    ''' <summary>
    ''' When a cell opens a date-time editor, sets the calendar's Today and Clear button captions to
    ''' German. Other editors are left as they are.
    ''' </summary>
    Private Sub GridView3_CellBeginEdit(sender As Object, e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles DataGridView3.CellBeginEdit
        Dim dateTimeEditor As Telerik.WinControls.UI.RadDateTimeEditor = TryCast(DataGridView3.ActiveEditor, Telerik.WinControls.UI.RadDateTimeEditor)

        If dateTimeEditor IsNot Nothing Then
            Dim editorElement As Telerik.WinControls.UI.RadDateTimeEditorElement = TryCast(dateTimeEditor.EditorElement, Telerik.WinControls.UI.RadDateTimeEditorElement)
            Dim calendar As Telerik.WinControls.UI.RadDateTimePickerCalendar = TryCast(editorElement.GetCurrentBehavior(), Telerik.WinControls.UI.RadDateTimePickerCalendar)
            Dim radCalendar As Telerik.WinControls.UI.RadCalendar = calendar.Calendar
            radCalendar.TodayButton.Text = "Heute"
            radCalendar.ClearButton.Text = "Löschen"
        End If

    End Sub
    ''' <summary>
    ''' Suppresses the grid's exception for invalid cell values, so a bad entry does not end with an
    ''' unhandled error.
    ''' </summary>
    Private Sub DataGridView3_DataError(sender As Object, e As Telerik.WinControls.UI.GridViewDataErrorEventArgs) Handles DataGridView3.DataError
        e.ThrowException = False
    End Sub
    ''' <summary>
    ''' Commits the open cell editor before the row is validated, so the pending value is part of
    ''' the row.
    ''' </summary>
    Private Sub DataGridView3_RowValidating(sender As Object, e As Telerik.WinControls.UI.RowValidatingEventArgs) Handles DataGridView3.RowValidating
        DataGridView3.EndEdit()
    End Sub
    ''' <summary>
    ''' Sets Tablename3, which the Add and Save buttons for areas also use. Then loads only the
    ''' active areas (LKZ 'N'), sorted by name, and formats the grid.
    ''' </summary>
    Private Sub RadPageViewPage3_load()
        Dim sContent As String
        Me.Cursor = Cursors.WaitCursor

        'TableName setzen
        Tablename3 = "Bereiche"

        'Tabelle Bereiche laden
        sContent = ""
        strSQL3 = "SELECT * FROM " & Tablename3 & " WHERE LKZ='N' ORDER BY Bereich "
        Load_RadDatagridMySql(strSQL3, DataGridView3, dataTable3, dtSet3, oleConn4, dtCmd4, sContent, cbldr4, myBindingSource3)
        SetFormatting_dataGridView3()
        Label1.Text = sContent
        Label1.Refresh()

        'Bedienelemente aktivieren
        Me.Cursor = Cursors.Default
        DataGridView3.Focus()
    End Sub
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' On Unix-like systems the page is opened through xdg-open. Elsewhere the address is
        ' passed straight to Process.Start so the shell opens it.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", "https://mariadb.org/mariadb/all-releases/")
        Else
            System.Diagnostics.Process.Start("https://mariadb.org/mariadb/all-releases/")
        End If
    End Sub

    ''' <summary>
    ''' Opens a download page with the same platform switch as LinkLabel2.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", "https://dev.mysql.com/downloads/installer/")
        Else
            System.Diagnostics.Process.Start("https://dev.mysql.com/downloads/installer/")
        End If
    End Sub

    ''' <summary>
    ''' Same as SetFormatting_dataGridView3, but for the assignment grid, with four described
    ''' columns in rows 0–3. The names must match the aliases ID, Name, Bereich and LKZ from the
    ''' assignment query.
    ''' </summary>
    Private Sub SetFormatting_dataGridView4()
        Dim iRow As Integer
        Dim iCol As Integer
        Dim maxColumns As Integer = 2

        With RadGridView1
            For iRow = 0 To 50
                For iCol = 0 To maxColumns
                    defaultdata4(iRow, iCol) = ""
                Next
            Next

            defaultdata4(0, 0) = "id"
            defaultdata4(0, 1) = ""
            defaultdata4(0, 2) = "System.Int32"

            defaultdata4(1, 0) = "Name"
            defaultdata4(1, 1) = ""
            defaultdata4(1, 2) = "System.String"

            defaultdata4(2, 0) = "Bereich"
            defaultdata4(2, 1) = ""
            defaultdata4(2, 2) = "System.String"

            defaultdata4(3, 0) = "LKZ"
            defaultdata4(3, 1) = "N"
            defaultdata4(3, 2) = "System.String"

            'ID
            .Columns("id").NullValue = defaultdata4(0, 1)
            .Columns("id").Width = 60
            .Columns("id").IsVisible = True
            .Columns("id").TextAlignment = Drawing.ContentAlignment.MiddleLeft
            .Columns("id").HeaderTextAlignment = Drawing.ContentAlignment.MiddleLeft

            'Name
            .Columns("Name").NullValue = defaultdata4(1, 1)
            .Columns("Name").Width = 250
            .Columns("Name").IsVisible = True

            'Bereich
            .Columns("Bereich").NullValue = defaultdata4(2, 1)
            .Columns("Bereich").Width = 250
            .Columns("Bereich").IsVisible = True
            'LKZ
            .Columns("LKZ").NullValue = defaultdata4(3, 1)
            .Columns("LKZ").Width = 30
            .Columns("LKZ").IsVisible = False

        End With

        'Tooltips und Spaltenbezeichnung 
        Telerik.WinControls.Localization.LocalizationProvider(Of Telerik.WinControls.UI.Localization.RadGridLocalizationProvider).CurrentProvider = New GermanLocalizations.GermanRadGridLocalizationProvider()
        Telerik.WinControls.Localization.LocalizationProvider(Of Telerik.WinControls.UI.RadTimePickerLocalizationProvider).CurrentProvider = New GermanLocalizations.GermanTimePickerLocalizationProvider()
        RadGridView1.AutoGenerateColumns = False

        'Dimension der Anzeige
        RadGridView1.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        RadGridView1.AutoSizeRows = False
        RadGridView1.TableElement.TableHeaderHeight = 30
        RadGridView1.TableElement.FilterRowHeight = 30
        RadGridView1.TableElement.GroupHeaderHeight = 30
        RadGridView1.TableElement.RowHeight = 29

    End Sub
    ''' <summary>
    ''' Does the same for RadGridView1 as GridView3_CellBeginEdit: only date-time editors get German
    ''' calendar button captions.
    ''' </summary>
    Private Sub RadGridView1_CellBeginEdit(sender As Object, e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles RadGridView1.CellBeginEdit
        Dim dateTimeEditor As Telerik.WinControls.UI.RadDateTimeEditor = TryCast(RadGridView1.ActiveEditor, Telerik.WinControls.UI.RadDateTimeEditor)

        If dateTimeEditor IsNot Nothing Then
            Dim editorElement As Telerik.WinControls.UI.RadDateTimeEditorElement = TryCast(dateTimeEditor.EditorElement, Telerik.WinControls.UI.RadDateTimeEditorElement)
            Dim calendar As Telerik.WinControls.UI.RadDateTimePickerCalendar = TryCast(editorElement.GetCurrentBehavior(), Telerik.WinControls.UI.RadDateTimePickerCalendar)
            Dim radCalendar As Telerik.WinControls.UI.RadCalendar = calendar.Calendar
            radCalendar.TodayButton.Text = "Heute"
            radCalendar.ClearButton.Text = "Löschen"
        End If

    End Sub

    ''' <summary>
    ''' Keeps invalid cell values in the assignment grid from raising an exception.
    ''' </summary>
    Private Sub RadGridView1_DataError(sender As Object, e As Telerik.WinControls.UI.GridViewDataErrorEventArgs) Handles RadGridView1.DataError
        e.ThrowException = False
    End Sub

    ''' <summary>
    ''' Commits the pending cell edit before the assignment row is validated.
    ''' </summary>
    Private Sub RadGridView1_RowValidating(sender As Object, e As Telerik.WinControls.UI.RowValidatingEventArgs) Handles RadGridView1.RowValidating
        RadGridView1.EndEdit()
    End Sub
End Class
