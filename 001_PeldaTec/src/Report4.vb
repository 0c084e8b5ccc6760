Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
''' <summary>
''' Anmeldebestätigung: confirms the registration MainForm1.AktANr (a Veranstaltungsteilnehmer
''' id) for its course, addressed to contact MainForm1.KontaktNr, on the letterhead configured in
''' Konfiguration. Data, letterhead and address are read as for the Teilnahmebestätigung
''' (Report3). All data is read in the constructor, so each print needs a new instance.
''' </summary>
Public Class Report4
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Used only for the greeting line. Everything else comes from the shared helpers in Report3.
    ''' </summary>
    Dim oDBClasses As New DBClasses

    Public Sub New()
        InitializeComponent()

        ' VA_AnPrint_Blanko is a separate flag from the Teilnahmebestätigung's, so each letter
        ' type can go on blank or pre-printed paper on its own.
        Report3.Briefbogen(Me.PictureBox1, Me.PictureBox3, Me.PictureBox2, Me.TextBox11, Me.TextBox10, MainForm1.VA_AnPrint_Blanko)
        ' It uses the same address block as Report3, one Chr(10)-separated line per part, shown in
        ' the multiline TextBox14.
        Me.TextBox14.Value = Report3.Anschrift(MainForm1.KontaktNr)
        Me.TextBox1.Value = Now.ToString("dd.MM.yyyy")
        Me.GrussTextBox.Value = "Mit freundlichen Grüßen" & Chr(10) & Chr(10) & oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")
        ' It uses the same table as Report3. This layout binds Anrede, Anmeldung, Termin, Ort,
        ' Teilnehmer, Veranstaltung and KursNr, but not Zeitraum.
        Me.DataSource = Report3.Teilnahmedaten(MainForm1.AktANr)
    End Sub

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
        Me.AnredeTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox20 = New Telerik.Reporting.TextBox()
        Me.VeranstaltungTextBox = New Telerik.Reporting.TextBox()
        Me.KursNrTextBox = New Telerik.Reporting.TextBox()
        Me.TerminTextBox = New Telerik.Reporting.TextBox()
        Me.OrtTextBox = New Telerik.Reporting.TextBox()
        Me.TeilnehmerTextBox = New Telerik.Reporting.TextBox()
        Me.BeschreibungTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox22 = New Telerik.Reporting.TextBox()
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
        Me.detailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TitelTextBox, Me.AnredeTextBox, Me.TextBox20, Me.VeranstaltungTextBox, Me.KursNrTextBox, Me.TerminTextBox, Me.OrtTextBox, Me.TeilnehmerTextBox, Me.BeschreibungTextBox, Me.TextBox22, Me.GrussTextBox})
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
        Me.TitelTextBox.Value = "Anmeldebestätigung"
        '
        'AnredeTextBox
        '
        Me.AnredeTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(1.8R))
        Me.AnredeTextBox.Name = "AnredeTextBox"
        Me.AnredeTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.AnredeTextBox.Style.Font.Bold = False
        Me.AnredeTextBox.Style.Font.Italic = False
        Me.AnredeTextBox.Style.Font.Name = "Arial"
        Me.AnredeTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        Me.AnredeTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.AnredeTextBox.Value = "=Fields.[Anrede]"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(2.7R))
        Me.TextBox20.Multiline = True
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(1.2R))
        Me.TextBox20.Style.Font.Bold = False
        Me.TextBox20.Style.Font.Italic = False
        Me.TextBox20.Style.Font.Name = "Arial"
        Me.TextBox20.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        Me.TextBox20.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox20.Value = "vielen Dank für Ihre Anmeldung vom {Fields.[Anmeldung]}. Hiermit bestätigen wir Ihre Anmeldung zu der Veranstaltung"
        '
        'VeranstaltungTextBox
        '
        Me.VeranstaltungTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(4.1R))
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
        Me.KursNrTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(5.0R))
        Me.KursNrTextBox.Name = "KursNrTextBox"
        Me.KursNrTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.KursNrTextBox.Style.Font.Bold = False
        Me.KursNrTextBox.Style.Font.Italic = False
        Me.KursNrTextBox.Style.Font.Name = "Arial"
        Me.KursNrTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        Me.KursNrTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.KursNrTextBox.Value = "Kurs-Nr. {Fields.[KursNr]}"
        '
        'TerminTextBox
        '
        Me.TerminTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(5.7R))
        Me.TerminTextBox.Name = "TerminTextBox"
        Me.TerminTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TerminTextBox.Style.Font.Bold = False
        Me.TerminTextBox.Style.Font.Italic = False
        Me.TerminTextBox.Style.Font.Name = "Arial"
        Me.TerminTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        Me.TerminTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TerminTextBox.Value = "Termin: {Fields.[Termin]}"
        '
        'OrtTextBox
        '
        Me.OrtTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(6.4R))
        Me.OrtTextBox.Name = "OrtTextBox"
        Me.OrtTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.OrtTextBox.Style.Font.Bold = False
        Me.OrtTextBox.Style.Font.Italic = False
        Me.OrtTextBox.Style.Font.Name = "Arial"
        Me.OrtTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        Me.OrtTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.OrtTextBox.Value = "Ort: {Fields.[Ort]}"
        '
        'TeilnehmerTextBox
        '
        Me.TeilnehmerTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(7.1R))
        Me.TeilnehmerTextBox.Name = "TeilnehmerTextBox"
        Me.TeilnehmerTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TeilnehmerTextBox.Style.Font.Bold = False
        Me.TeilnehmerTextBox.Style.Font.Italic = False
        Me.TeilnehmerTextBox.Style.Font.Name = "Arial"
        Me.TeilnehmerTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        Me.TeilnehmerTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TeilnehmerTextBox.Value = "Teilnehmer/in: {Fields.[Teilnehmer]}"
        '
        'BeschreibungTextBox
        '
        Me.BeschreibungTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(8.0R))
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
        'TextBox22
        '
        Me.TextBox22.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(10.2R))
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(17.5R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox22.Style.Font.Bold = False
        Me.TextBox22.Style.Font.Italic = False
        Me.TextBox22.Style.Font.Name = "Arial"
        Me.TextBox22.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        Me.TextBox22.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox22.Value = "Wir freuen uns auf Ihre Teilnahme."
        '
        'GrussTextBox
        '
        Me.GrussTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(11.1R))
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
        'Report4
        '
        Me.Culture = New System.Globalization.CultureInfo("de-DE")
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageHeaderSection, Me.detailSection1, Me.pageFooterSection1})
        Me.Name = "Anmeldebestätigung"
        Me.PageSettings.ContinuousPaper = False
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins = New Telerik.Reporting.Drawing.MarginsU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.UnitOfMeasure = Telerik.Reporting.Drawing.UnitType.Cm
        Me.Width = Telerik.Reporting.Drawing.Unit.Cm(21R)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents pageHeaderSection As Telerik.Reporting.PageHeaderSection
    Friend WithEvents PictureBox1 As Telerik.Reporting.PictureBox
    Friend WithEvents PictureBox3 As Telerik.Reporting.PictureBox
    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox14 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents detailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents TitelTextBox As Telerik.Reporting.TextBox
    ''' <summary>
    ''' AnredeTextBox prints the salutation computed per row in Report3.Teilnahmedaten. Webseite
    ''' takes precedence, then Frau or Herr, then the general form.
    ''' </summary>
    Friend WithEvents AnredeTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox20 As Telerik.Reporting.TextBox
    Friend WithEvents VeranstaltungTextBox As Telerik.Reporting.TextBox
    Friend WithEvents KursNrTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TerminTextBox As Telerik.Reporting.TextBox
    Friend WithEvents OrtTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TeilnehmerTextBox As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Hidden by design here too. Setting Visible to True prints Veranstaltungen.Beschreibung
    ''' between the participant line and the closing sentence.
    ''' </summary>
    Friend WithEvents BeschreibungTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox22 As Telerik.Reporting.TextBox
    Friend WithEvents GrussTextBox As Telerik.Reporting.TextBox
    Friend WithEvents pageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents PictureBox2 As Telerik.Reporting.PictureBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
End Class
