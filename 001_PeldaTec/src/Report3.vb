Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
''' <summary>
''' Teilnahmebestätigung: confirms that the participant of the registration MainForm1.AktANr (a
''' Veranstaltungsteilnehmer id) took part in the course, on the letterhead configured in
''' Konfiguration (docpath of Briefkopf_oben, Brief_oben_rechts, Brieffuss_unten), addressed to
''' contact MainForm1.KontaktNr. All data is read in the constructor, so each print needs a new
''' instance.
''' </summary>
Public Class Report3
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Only the closing-greeting lookup in the constructor uses this instance; the shared helpers
    ''' below each create their own DBClasses.
    ''' </summary>
    Dim oDBClasses As New DBClasses

    Public Sub New()
        InitializeComponent()

        ' The order matters only for the data source: the letterhead, address, date and greeting
        ' are set directly on report items, while DataSource is assigned last and feeds the
        ' =Fields expressions in the detail section. VA_TNPrint_Blanko chooses blank paper for
        ' this letter type only.
        Briefbogen(Me.PictureBox1, Me.PictureBox3, Me.PictureBox2, Me.TextBox11, Me.TextBox10, MainForm1.VA_TNPrint_Blanko)
        ' The address lines are joined with Chr(10), which TextBox14 prints as separate lines
        ' because it is Multiline.
        Me.TextBox14.Value = Anschrift(MainForm1.KontaktNr)
        Me.TextBox1.Value = Now.ToString("dd.MM.yyyy")
        ' The greeting, two line feeds and the Alias_Inhalt of the Konfiguration row named
        ' mailname give the closing formula, a blank line, then the signing name.
        Me.GrussTextBox.Value = "Mit freundlichen Grüßen" & Chr(10) & Chr(10) & oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")
        ' Teilnahmedaten returns one row per matching registration. An id that matches nothing
        ' gives an empty table, and the detail section then prints nothing.
        Me.DataSource = Teilnahmedaten(MainForm1.AktANr)
    End Sub

    ''' <summary>
    ''' Loads the letterhead images named in Konfiguration (docpath); a path without ":\" is taken
    ''' relative to the program folder. For a print on pre-printed paper (blank) the images are
    ''' left out and the footer image is hidden. Also fills the sender line and the privacy note.
    ''' </summary>
    Friend Shared Sub Briefbogen(ByVal oben As PictureBox, ByVal obenRechts As PictureBox, ByVal unten As PictureBox, ByVal absender As TextBox, ByVal dsgvo As TextBox, ByVal blanko As Boolean)
        Dim db As New DBClasses
        ' The sender line and the privacy note are read before the blank check, so they print on
        ' both kinds of paper. For these two rows the docpath column holds the text itself, not a
        ' path.
        absender.Value = db.feldreadMySQL("Konfiguration", "Name", "'Brief_absender'", "docpath")
        dsgvo.Value = db.feldreadMySQL("Konfiguration", "Name", "'Brief_dsgvo'", "docpath")
        ' On pre-printed paper no image file is opened at all. PictureBox2, the footer image, is
        ' also made invisible, while the page-number and privacy text boxes stay.
        If blanko Then
            oben.Value = Nothing
            obenRechts.Value = Nothing
            unten.Value = Nothing
            unten.Visible = False
            Exit Sub
        End If
        ' One Try covers all three loads. The first failure stops the rest, images already
        ' assigned stay, and later boxes keep their designer value. A message box is shown, and
        ' the constructor then carries on, so the letter still prints.
        Try
            oben.Value = Briefbogenbild(db.feldreadMySQL("Konfiguration", "Name", "'Briefkopf_oben'", "docpath"))
            obenRechts.Value = Briefbogenbild(db.feldreadMySQL("Konfiguration", "Name", "'Brief_oben_rechts'", "docpath"))
            unten.Value = Briefbogenbild(db.feldreadMySQL("Konfiguration", "Name", "'Brieffuss_unten'", "docpath"))
        Catch ex As Exception
            MessageBox.Show("Fehler beim Öffnen der Briefbogendateien (Logo etc.): " & ex.Message)
        End Try
    End Sub

    Private Shared Function Briefbogenbild(ByVal docpath As String) As System.Drawing.Image
        ' An empty or blank-only docpath gives no image instead of an exception, so a letterhead
        ' part can be switched off by clearing its entry.
        If Trim(docpath) = "" Then Return Nothing
        ' A path without ":\" is glued straight onto the program folder with nothing in between,
        ' so it must start with a backslash: "\logo.png" becomes the program folder followed by
        ' "\logo.png".
        If InStr(docpath, ":\") = 0 Then docpath = My.Application.Info.DirectoryPath & docpath
        ' Each backslash becomes the platform separator, a no-op on Windows. Image.FromFile throws
        ' on a missing or unreadable file, and Briefbogen catches that.
        Return System.Drawing.Image.FromFile(Replace(docpath, "\", System.IO.Path.DirectorySeparatorChar))
    End Function

    ''' <summary>The address block of a contact: name (or company), street lines, postcode and city, country.</summary>
    Friend Shared Function Anschrift(ByVal kontaktNr As String) As String
        Dim db As New DBClasses
        Dim strA, strO, text As String
        ' Each field is a separate feldreadMySQL lookup. Text keys elsewhere are passed already
        ' wrapped in quotes, but kontaktNr goes in as it stands. For example, Anr_Titel "Herr Dr."
        ' plus Vorname and Name gives "Herr Dr. Vorname Name".
        text = Trim(db.feldreadMySQL("Kontaktliste", "id", kontaktNr, "Anr_Titel") & " " & db.feldreadMySQL("Kontaktliste", "id", kontaktNr, "Vorname") & " " & db.feldreadMySQL("Kontaktliste", "id", kontaktNr, "Name"))
        ' A non-empty Firma puts "Firma Firma_Zusatz" as the first line, above the person line.
        If db.feldreadMySQL("Kontaktliste", "id", kontaktNr, "Firma") <> "" Then
            text = Trim(db.feldreadMySQL("Kontaktliste", "id", kontaktNr, "Firma") & " " & db.feldreadMySQL("Kontaktliste", "id", kontaktNr, "Firma_Zusatz")) & Chr(10) & text
        End If
        strA = db.feldreadMySQL("Kontaktliste", "id", kontaktNr, "Adresse")
        If db.feldreadMySQL("Kontaktliste", "id", kontaktNr, "Adresse_Zusatz") <> "" Then
            strA = strA & Chr(10) & db.feldreadMySQL("Kontaktliste", "id", kontaktNr, "Adresse_Zusatz")
        End If
        ' The third address line comes from another table, Sonstigedaten, keyed by KontaktID
        ' rather than id.
        strO = db.feldreadMySQL("Sonstigedaten", "KontaktID", kontaktNr, "Adresse Zusatz2")
        If strO <> "" Then strA = strA & Chr(10) & strO
        ' The layout is: company (optional), person, one to three street lines, "PLZ Ort", Land.
        text = Trim(text) & Chr(10) & Trim(strA) & Chr(10)
        text = text & Trim(db.feldreadMySQL("Kontaktliste", "id", kontaktNr, "PLZ")) & " " & db.feldreadMySQL("Kontaktliste", "id", kontaktNr, "Ort") & Chr(10)
        text = text & Trim(db.feldreadMySQL("Kontaktliste", "id", kontaktNr, "Land"))
        Return text
    End Function

    ''' <summary>
    ''' The registration with its course and participant, read by the Veranstaltungsteilnehmer id,
    ''' plus the texts the letters print: Teilnehmer (title and name), Anrede (the salutation, as
    ''' the letter editor writes it), Anmeldung (registration date), Termin and Zeitraum (the
    ''' course dates).
    ''' </summary>
    Friend Shared Function Teilnahmedaten(ByVal teilnehmerId As String) As DataTable
        Dim table As New DataTable()
        ' The connection string is built by four Replace calls on the configured connection
        ' string. They insert the server, database name, port and password held by LoginForm1.
        Dim con As New Devart.Data.MySql.MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        con.Open()
        ' Finally closes the connection even when the query or Fill throws. The exception itself
        ' still reaches the report constructor.
        Try
            Dim cmd As New Devart.Data.MySql.MySqlCommand("SELECT t.ID, t.KontaktID, t.Anmeldedatum, t.Teilnahmebesch_am, t.Veranstaltung, TRIM(t.KursNr) AS KursNr, t.Beginn, t.Ende, t.Anr_Titel, t.Vorname, t.Name, v.Ort, v.Beschreibung, k.Webseite " &
                "FROM Veranstaltungsteilnehmerabfrage t INNER JOIN Veranstaltungen v ON v.id = t.VeranstaltungsID INNER JOIN Kontaktliste k ON k.id = t.KontaktID WHERE t.ID = @id", con)
            ' The id is bound as a parameter, not concatenated into the SQL text.
            cmd.Parameters.AddWithValue("@id", teilnehmerId)
            Dim adapter As New Devart.Data.MySql.MySqlDataAdapter(cmd)
            adapter.Fill(table)
        Finally
            con.Close()
        End Try

        ' The derived text columns are added after Fill so that they do not collide with the
        ' query's columns. All of them are filled in the loop below.
        table.Columns.Add("Teilnehmer", GetType(String))
        table.Columns.Add("Anrede", GetType(String))
        table.Columns.Add("Anmeldung", GetType(String))
        table.Columns.Add("Termin", GetType(String))
        table.Columns.Add("Zeitraum", GetType(String))
        For Each row As DataRow In table.Rows
            Dim anrede As String = Trim(row("Anr_Titel").ToString)
            Dim beginn As String = Datumstext(row("Beginn"))
            Dim ende As String = Datumstext(row("Ende"))
            ' Teilnehmer is the participant's name from the registration row (t.Anr_Titel,
            ' t.Vorname, t.Name), not the addressee of the letter.
            row("Teilnehmer") = Trim(anrede & " " & Trim(row("Vorname").ToString & " " & row("Name").ToString))
            ' Same salutation rule as the letter editor's #ANREDETEXT#.
            If Trim(row("Webseite").ToString) <> "" Then
                ' A non-empty Webseite of the contact is printed as the whole salutation, followed
                ' by a comma.
                row("Anrede") = Trim(row("Webseite").ToString) & ","
            ElseIf Strings.Left(anrede, 4) = "Frau" Then
                ' For example, Anr_Titel "Frau Dr." with Name "Beispiel" gives "Sehr geehrte Frau
                ' Dr. Beispiel,". Only the first four characters decide between Frau and Herr.
                row("Anrede") = "Sehr geehrte " & anrede & " " & Trim(row("Name").ToString) & ","
            ElseIf Strings.Left(anrede, 4) = "Herr" Then
                row("Anrede") = "Sehr geehrter " & anrede & " " & Trim(row("Name").ToString) & ","
            Else
                row("Anrede") = "Sehr geehrte Damen und Herren,"
            End If
            row("Anmeldung") = Datumstext(row("Anmeldedatum"))
            ' Say Beginn formats to B and Ende to a different E: then Termin is "B - E" and
            ' Zeitraum "vom B bis E". When Ende is empty or the same day, they are "B" and "am B".
            If ende <> "" And ende <> beginn Then
                row("Termin") = beginn & " - " & ende
                row("Zeitraum") = "vom " & beginn & " bis " & ende
            Else
                row("Termin") = beginn
                row("Zeitraum") = "am " & beginn
            End If
            ' A non-empty course location is appended to Zeitraum only, as " in Ort". Termin stays
            ' without it.
            If Trim(row("Ort").ToString) <> "" Then row("Zeitraum") = row("Zeitraum").ToString & " in " & Trim(row("Ort").ToString)
        Next
        Return table
    End Function

    Private Shared Function Datumstext(ByVal value As Object) As String
        ' A missing or NULL date becomes an empty string, which the Termin logic above treats as
        ' no end date.
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CDate(value).ToString("dd.MM.yyyy")
    End Function

    Private components As System.ComponentModel.IContainer

    'Donot modify the contents of this method with the code editor.
    Private Sub InitializeComponent()
        Me.pageHeaderSection = New Telerik.Reporting.PageHeaderSection()
        Me.PictureBox1 = New Telerik.Reporting.PictureBox()
        Me.PictureBox3 = New Telerik.Reporting.PictureBox()
        Me.TextBox11 = New Telerik.Reporting.TextBox()
        Me.TextBox14 = New Telerik.Reporting.TextBox()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.detailSection1 = New Telerik.Reporting.DetailSection()
        Me.TitelTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox20 = New Telerik.Reporting.TextBox()
        Me.TeilnehmerTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox21 = New Telerik.Reporting.TextBox()
        Me.VeranstaltungTextBox = New Telerik.Reporting.TextBox()
        Me.KursNrTextBox = New Telerik.Reporting.TextBox()
        Me.ZeitraumTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox22 = New Telerik.Reporting.TextBox()
        Me.BeschreibungTextBox = New Telerik.Reporting.TextBox()
        Me.GrussTextBox = New Telerik.Reporting.TextBox()
        Me.pageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.TextBox4 = New Telerik.Reporting.TextBox()
        Me.PictureBox2 = New Telerik.Reporting.PictureBox()
        Me.TextBox10 = New Telerik.Reporting.TextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'pageHeaderSection
        '
        Me.pageHeaderSection.Height = Telerik.Reporting.Drawing.Unit.Cm(9.5R)
        Me.pageHeaderSection.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PictureBox1, Me.PictureBox3, Me.TextBox11, Me.TextBox14, Me.TextBox1})
        Me.pageHeaderSection.Name = "pageHeaderSection"
        '
        'PictureBox1
        '
        Me.PictureBox1.Docking = Telerik.Reporting.DockingStyle.Top
        Me.PictureBox1.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.PictureBox1.MimeType = ""
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(21R), Telerik.Reporting.Drawing.Unit.Cm(3.9R))
        Me.PictureBox1.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.Stretch
        Me.PictureBox1.Value = ""
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(14.0R), Telerik.Reporting.Drawing.Unit.Cm(3.9R))
        Me.PictureBox3.MimeType = ""
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(7.0R), Telerik.Reporting.Drawing.Unit.Cm(4.5R))
        Me.PictureBox3.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.Stretch
        Me.PictureBox3.Value = ""
        '
        'TextBox11
        '
        Me.TextBox11.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(3.9R))
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(7.94R), Telerik.Reporting.Drawing.Unit.Cm(0.283R))
        Me.TextBox11.Style.Font.Bold = True
        Me.TextBox11.Style.Font.Italic = False
        Me.TextBox11.Style.Font.Name = "Arial"
        Me.TextBox11.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.TextBox11.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox11.Value = "[Brief_absender]"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(4.3R))
        Me.TextBox14.Multiline = True
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(8.3R), Telerik.Reporting.Drawing.Unit.Cm(3.705R))
        Me.TextBox14.Style.Font.Bold = False
        Me.TextBox14.Style.Font.Italic = False
        Me.TextBox14.Style.Font.Name = "Arial"
        Me.TextBox14.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.TextBox14.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox14.Value = " "
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(14.4R), Telerik.Reporting.Drawing.Unit.Cm(8.6R))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(5.5R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox1.Style.Font.Bold = False
        Me.TextBox1.Style.Font.Italic = False
        Me.TextBox1.Style.Font.Name = "Arial"
        Me.TextBox1.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.TextBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox1.Value = " "
        '
        'detailSection1
        '
        Me.detailSection1.Height = Telerik.Reporting.Drawing.Unit.Cm(13.0R)
        Me.detailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TitelTextBox, Me.TextBox20, Me.TeilnehmerTextBox, Me.TextBox21, Me.VeranstaltungTextBox, Me.KursNrTextBox, Me.ZeitraumTextBox, Me.TextBox22, Me.BeschreibungTextBox, Me.GrussTextBox})
        Me.detailSection1.Name = "detailSection1"
        '
        'TitelTextBox
        '
        Me.TitelTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(0.3R))
        Me.TitelTextBox.Name = "TitelTextBox"
        Me.TitelTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(1.0R))
        Me.TitelTextBox.Style.Font.Bold = True
        Me.TitelTextBox.Style.Font.Italic = False
        Me.TitelTextBox.Style.Font.Name = "Arial"
        Me.TitelTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(16.0R)
        Me.TitelTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TitelTextBox.Value = "Teilnahmebestätigung"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(1.8R))
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox20.Style.Font.Bold = False
        Me.TextBox20.Style.Font.Italic = False
        Me.TextBox20.Style.Font.Name = "Arial"
        Me.TextBox20.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        Me.TextBox20.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox20.Value = "Hiermit bestätigen wir, dass"
        '
        'TeilnehmerTextBox
        '
        Me.TeilnehmerTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(2.7R))
        Me.TeilnehmerTextBox.Name = "TeilnehmerTextBox"
        Me.TeilnehmerTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(0.8R))
        Me.TeilnehmerTextBox.Style.Font.Bold = True
        Me.TeilnehmerTextBox.Style.Font.Italic = False
        Me.TeilnehmerTextBox.Style.Font.Name = "Arial"
        Me.TeilnehmerTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(13.0R)
        Me.TeilnehmerTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TeilnehmerTextBox.Value = "=Fields.[Teilnehmer]"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(3.7R))
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox21.Style.Font.Bold = False
        Me.TextBox21.Style.Font.Italic = False
        Me.TextBox21.Style.Font.Name = "Arial"
        Me.TextBox21.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        Me.TextBox21.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox21.Value = "an der Veranstaltung"
        '
        'VeranstaltungTextBox
        '
        Me.VeranstaltungTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(4.5R))
        Me.VeranstaltungTextBox.Name = "VeranstaltungTextBox"
        Me.VeranstaltungTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(0.8R))
        Me.VeranstaltungTextBox.Style.Font.Bold = True
        Me.VeranstaltungTextBox.Style.Font.Italic = False
        Me.VeranstaltungTextBox.Style.Font.Name = "Arial"
        Me.VeranstaltungTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(13.0R)
        Me.VeranstaltungTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.VeranstaltungTextBox.Value = "=Fields.[Veranstaltung]"
        '
        'KursNrTextBox
        '
        Me.KursNrTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(5.4R))
        Me.KursNrTextBox.Name = "KursNrTextBox"
        Me.KursNrTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.KursNrTextBox.Style.Font.Bold = False
        Me.KursNrTextBox.Style.Font.Italic = False
        Me.KursNrTextBox.Style.Font.Name = "Arial"
        Me.KursNrTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        Me.KursNrTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.KursNrTextBox.Value = "Kurs-Nr. {Fields.[KursNr]}"
        '
        'ZeitraumTextBox
        '
        Me.ZeitraumTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(6.1R))
        Me.ZeitraumTextBox.Name = "ZeitraumTextBox"
        Me.ZeitraumTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.ZeitraumTextBox.Style.Font.Bold = False
        Me.ZeitraumTextBox.Style.Font.Italic = False
        Me.ZeitraumTextBox.Style.Font.Name = "Arial"
        Me.ZeitraumTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        Me.ZeitraumTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.ZeitraumTextBox.Value = "=Fields.[Zeitraum]"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(6.8R))
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox22.Style.Font.Bold = False
        Me.TextBox22.Style.Font.Italic = False
        Me.TextBox22.Style.Font.Name = "Arial"
        Me.TextBox22.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        Me.TextBox22.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox22.Value = "teilgenommen hat."
        '
        'BeschreibungTextBox
        '
        Me.BeschreibungTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(7.8R))
        Me.BeschreibungTextBox.Multiline = True
        Me.BeschreibungTextBox.Name = "BeschreibungTextBox"
        Me.BeschreibungTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(2.0R))
        Me.BeschreibungTextBox.Style.Font.Bold = False
        Me.BeschreibungTextBox.Style.Font.Italic = False
        Me.BeschreibungTextBox.Style.Font.Name = "Arial"
        Me.BeschreibungTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.BeschreibungTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.BeschreibungTextBox.Value = "=Fields.[Beschreibung]"
        Me.BeschreibungTextBox.Visible = False
        '
        'GrussTextBox
        '
        Me.GrussTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(10.3R))
        Me.GrussTextBox.Multiline = True
        Me.GrussTextBox.Name = "GrussTextBox"
        Me.GrussTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(1.6R))
        Me.GrussTextBox.Style.Font.Bold = False
        Me.GrussTextBox.Style.Font.Italic = False
        Me.GrussTextBox.Style.Font.Name = "Arial"
        Me.GrussTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        Me.GrussTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.GrussTextBox.Value = "Mit freundlichen Grüßen"
        '
        'pageFooterSection1
        '
        Me.pageFooterSection1.Height = Telerik.Reporting.Drawing.Unit.Cm(4.8R)
        Me.pageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox4, Me.PictureBox2, Me.TextBox10})
        Me.pageFooterSection1.Name = "pageFooterSection1"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(16.4R), Telerik.Reporting.Drawing.Unit.Cm(0.3R))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.5R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.TextBox4.Style.Font.Bold = False
        Me.TextBox4.Style.Font.Italic = False
        Me.TextBox4.Style.Font.Name = "Arial"
        Me.TextBox4.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.TextBox4.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox4.Value = "Seite {[PageNumber]} von {[PageCount]}"
        '
        'PictureBox2
        '
        Me.PictureBox2.Docking = Telerik.Reporting.DockingStyle.Bottom
        Me.PictureBox2.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(1.95R))
        Me.PictureBox2.MimeType = ""
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(21R), Telerik.Reporting.Drawing.Unit.Cm(2.85R))
        Me.PictureBox2.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.Stretch
        Me.PictureBox2.Value = ""
        '
        'TextBox10
        '
        Me.TextBox10.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.701R), Telerik.Reporting.Drawing.Unit.Cm(1.2R))
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(15.499R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.TextBox10.Style.Font.Bold = False
        Me.TextBox10.Style.Font.Italic = True
        Me.TextBox10.Style.Font.Name = "Arial"
        Me.TextBox10.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.TextBox10.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox10.Value = "[Brief_dsgvo]"
        '
        'Report3
        '
        Me.Culture = New System.Globalization.CultureInfo("de-DE")
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageHeaderSection, Me.detailSection1, Me.pageFooterSection1})
        Me.Name = "Teilnahmebestätigung"
        Me.PageSettings.ContinuousPaper = False
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins = New Telerik.Reporting.Drawing.MarginsU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.UnitOfMeasure = Telerik.Reporting.Drawing.UnitType.Cm
        Me.Width = Telerik.Reporting.Drawing.Unit.Cm(21R)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents pageHeaderSection As Telerik.Reporting.PageHeaderSection
    ''' <summary>
    ''' Briefbogen fills PictureBox1 (header top), PictureBox3 (header right), PictureBox2 (footer),
    ''' TextBox11 (sender) and TextBox10 (privacy note) by position, so these five must stay in that
    ''' argument order.
    ''' </summary>
    Friend WithEvents PictureBox1 As Telerik.Reporting.PictureBox
    Friend WithEvents PictureBox3 As Telerik.Reporting.PictureBox
    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox14 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents detailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents TitelTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox20 As Telerik.Reporting.TextBox
    Friend WithEvents TeilnehmerTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox21 As Telerik.Reporting.TextBox
    Friend WithEvents VeranstaltungTextBox As Telerik.Reporting.TextBox
    Friend WithEvents KursNrTextBox As Telerik.Reporting.TextBox
    Friend WithEvents ZeitraumTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox22 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' BeschreibungTextBox is hidden by default, and Report3ASH makes it visible.
    ''' </summary>
    Friend WithEvents BeschreibungTextBox As Telerik.Reporting.TextBox
    Friend WithEvents GrussTextBox As Telerik.Reporting.TextBox
    Friend WithEvents pageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents PictureBox2 As Telerik.Reporting.PictureBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
End Class
