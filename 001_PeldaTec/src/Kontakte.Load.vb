' Sets up the contact form when it loads and releases its database connection when it is disposed.
' Kontakte_Load opens oleConn1, fills tables of the shared dataset PeldatecDataSet11 through table
' adapters, and builds the grids RadGridView1, 3, 4, 17, 18 and 19, each with image command
' columns. Values on MainForm1 (Lizname, Personal, docdigital, LastMenuItem1, dsatz) and rows of
' the Konfiguration table decide which columns, labels and content areas show. The first active
' Kontaktlink entry picks the one visible area. After that the handler binds the navigators and
' fields, fills the selector RadDropDownList1, clicks a menu item and only then shows the form,
' and Kontakte_Disposed disposes the connection that Load opened.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Localization
Imports Telerik.WinControls.Localization
Imports System.IO
Imports Telerik.WinControls.Data
Imports System.Configuration
Imports Telerik.Windows.Media.Imaging
Imports System.Drawing.Imaging
Imports System.ComponentModel

Partial Public Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Runs when the form first loads. Almost every step depends on state that other screens leave
    ''' behind: the login values on LoginForm1, the edition name and mode flags on MainForm1, and
    ''' rows of the Konfiguration table read through oDBClasses.feldreadMySQL. Nothing in the
    ''' handler catches exceptions, so a failing step ends the load at that point.
    ''' </summary>
    Private Sub Kontakte_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Called before the connection is opened and before any adapter fill, with the form itself
        ' as the argument.
        Call DocumentOutputChoice.EnsureTableAtStartup(Me)

        Load_DataBindings2 = False

        ' The height2 application setting is a string and is converted implicitly to the Integer
        ' Height, so a non-numeric value throws here. The width is fixed at 1425, the same width
        ' that every panel and grid gets further down.
        Me.Height = System.Configuration.ConfigurationManager.AppSettings("height2")
        Me.Width = 1423
        Me.Location = New Point(0, 0)
        ' While minimized and at Opacity 0, none of the column and panel rebuilding below shows on
        ' screen. The last three statements of this handler undo these settings and the wait
        ' cursor.
        Me.WindowState = FormWindowState.Minimized
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor

        ' i% is a single Integer counter used twice: first it picks the content area that becomes
        ' visible, then it is reset and picks the menu item to click.
        Dim i%
        ' Clears the four context values AktReNr, AktANr, SpendenNr and Kontaktbearbeitung on
        ' MainForm1, so no value left by earlier work applies to this form.
        MainForm1.AktReNr = ""
        MainForm1.AktANr = ""
        MainForm1.SpendenNr = ""
        MainForm1.Kontaktbearbeitung = ""
        ' Any earlier connection reference is dropped without being disposed here, and a new one
        ' is created. This form owns the new connection, and Kontakte_Disposed disposes it.
        oleConn1 = Nothing
        ' The PELDATECConnectionString1 setting holds the markers XXX, YYY, ZZZ and PPP. They are
        ' replaced in turn by LoginForm1.Servername, DBPeldaTecName, Port and PWRenverelMgtuser.
        ' Each Replace works on the result of the one nested inside it, so a login value that
        ' itself contains a later marker is replaced again.
        oleConn1 = New Devart.Data.MySql.MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        ' This open connection is passed to every SelectCommand built below and to
        ' Load_ComboboxMySQL. If the connection cannot be opened, the exception stops the load
        ' while the form is still hidden.
        oleConn1.Open()

        ' Set to your language
        LocalizationProvider(Of RadGridLocalizationProvider).CurrentProvider = New PeldaTec.GermanLocalizations.GermanRadGridLocalizationProvider()
        ' CurrentProvider is a static slot per provider type. These assignments therefore change
        ' the texts of all Telerik grids, time pickers, file and print dialogs, data filters,
        ' calendars, picture boxes and PDF viewers in the process, not only the controls on this
        ' form.
        LocalizationProvider(Of RadTimePickerLocalizationProvider).CurrentProvider = New PeldaTec.GermanLocalizations.GermanTimePickerLocalizationProvider()
        LocalizationProvider(Of Telerik.WinControls.FileDialogs.FileDialogsLocalizationProvider).CurrentProvider = New PeldaTec.GermanLocalizations.GermanFileDialogsLocalizationProvider()
        LocalizationProvider(Of Telerik.WinControls.UI.PrintDialogsLocalizationProvider).CurrentProvider = New PeldaTec.GermanLocalizations.GermanPrintDialogsLocalizationProvider()
        LocalizationProvider(Of Telerik.WinControls.UI.DataFilterLocalizationProvider).CurrentProvider = New PeldaTec.GermanLocalizations.GermanDataFilterLocalizationProvider()
        LocalizationProvider(Of Telerik.WinControls.UI.CalendarLocalizationProvider).CurrentProvider = New PeldaTec.GermanLocalizations.GermanCalendarLocalizationProvider()
        LocalizationProvider(Of Telerik.WinControls.UI.RadPictureBoxLocalizationProvider).CurrentProvider = New PeldaTec.GermanLocalizations.GermanPictureBoxLocalizationProvider()
        LocalizationProvider(Of Telerik.WinControls.UI.Localization.PdfViewerLocalizationProvider).CurrentProvider = New PeldaTec.GermanLocalizations.GermanLocalizationProvider()

        ' Kontaktliste
        KontaktlisteTableAdapter1.SelectCommand = New Devart.Data.MySql.MySqlCommand("Select id, Anr_Titel, Vorname, Name, Firma, Firma_Zusatz, Adresse, Adresse_Zusatz, PLZ, Ort, Land, Bemerkungen, Email, Tel_gesch, Tel_priv, Mobil, Fax, Webseite, CuraPatNr, Angeh_Name, Angeh_EinrichtungID, Status From Kontaktliste Limit 1", oleConn1)
        ' Because of Limit 1, this fill brings at most one Kontaktliste row into the kontaktliste
        ' table of the shared dataset. The navigator and the field bindings set up after EndLoad
        ' work on whatever rows that table then holds.
        KontaktlisteTableAdapter1.Fill(PeldatecDataSet11, "kontaktliste")
        KontaktlisteBindingSource1.DataMember = "kontaktliste"
        KontaktlisteBindingSource1.DataSource = PeldatecDataSet11
        ' The filter cleared here is replaced after EndLoad by a filter on Status.
        KontaktlisteBindingSource1.Filter = Nothing

        'Spenden
        SpendenTableAdapter1.SelectCommand = New Devart.Data.MySql.MySqlCommand("SELECT id, KontaktID, KampagnenID, Betrag, Betrag_in_Worten, Bezahlt, Tag_der_Zuwendung, SpendenzweckID, ZahlungsmethodeID, SpendenartID, Kontoinhaber, IBAN, Spendenbesch_am, EinrichtungID, Bemerkungen FROM Spenden Limit 1", oleConn1)
        ' Same pattern for Spenden: at most one row, loaded into the spenden table, which
        ' SpendenBindingSource1 and RadBindingNavigator2 expose later.
        SpendenTableAdapter1.Fill(PeldatecDataSet11, "spenden")
        SpendenBindingSource1.DataMember = "spenden"
        SpendenBindingSource1.DataSource = PeldatecDataSet11
        SpendenBindingSource1.Filter = Nothing

        ' Personaldaten and its three lookup tables are loaded only when MainForm1.Personal is
        ' set. Otherwise this handler gives their binding sources no data source.
        If MainForm1.Personal Then
            'Personaldaten
            PersonaldatenTableAdapter1.SelectCommand = New Devart.Data.MySql.MySqlCommand("SELECT id, KontaktID, Geschlecht, Familienstand, Familienstand_seit, Vertragsform, Stellung_Beruf, Arbeitnehmerueberlassung, Ausgeuebte_Taetigkeit, Schulabschluss, Ausbildungsabschluss, Weitere_Infos, Praktikum_vom, Praktikum_bis FROM Personaldaten Limit 1", oleConn1)
            ' At most one Personaldaten row is loaded, as with the contact and donation tables.
            PersonaldatenTableAdapter1.Fill(PeldatecDataSet11, "personaldaten")
            PersonaldatenBindingSource1.DataMember = "personaldaten"
            PersonaldatenBindingSource1.DataSource = PeldatecDataSet11
            PersonaldatenBindingSource1.Filter = Nothing

            'Ausbildungsabschluss
            AusbildungsabschlussTableAdapter.SelectCommand = New Devart.Data.MySql.MySqlCommand("SELECT ID,Personenkreis,Schluessel FROM Ausbildungsabschluss", oleConn1)
            ' The lookup tables have no Limit and are read in full. Each row carries ID,
            ' Personenkreis and Schluessel.
            AusbildungsabschlussTableAdapter.Fill(PeldatecDataSet11, "ausbildungsabschluss")
            AusbildungsabschlussBindingSource.DataMember = "ausbildungsabschluss"
            AusbildungsabschlussBindingSource.DataSource = PeldatecDataSet11
            AusbildungsabschlussBindingSource.Filter = Nothing

            'Schulabschluss
            SchulabschlussTableAdapter.SelectCommand = New Devart.Data.MySql.MySqlCommand("SELECT  ID,Personenkreis,Schluessel FROM Schulabschluss", oleConn1)
            SchulabschlussTableAdapter.Fill(PeldatecDataSet11, "schulabschluss")
            SchulabschlussBindingSource.DataMember = "schulabschluss"
            SchulabschlussBindingSource.DataSource = PeldatecDataSet11
            SchulabschlussBindingSource.Filter = Nothing

            'Stellung_Beruf
            Stellung_BerufTableAdapter.SelectCommand = New Devart.Data.MySql.MySqlCommand("SELECT  ID,Personenkreis,Schluessel FROM Stellung_Beruf", oleConn1)
            ' The DataMember string is the same as the table name passed to Fill, so the binding
            ' source and the fill refer to the same table.
            Stellung_BerufTableAdapter.Fill(PeldatecDataSet11, "stellung_Beruf")
            Stellung_BerufBindingSource.DataMember = "stellung_Beruf"
            Stellung_BerufBindingSource.DataSource = PeldatecDataSet11
            Stellung_BerufBindingSource.Filter = Nothing
        End If

        'Sonstigedaten
        SonstigedatenTableAdapter.Fill(PeldatecDataSet11.sonstigedaten)
        SonstigedatenBindingSource1.DataMember = "sonstigedaten"
        SonstigedatenBindingSource1.DataSource = PeldatecDataSet11
        SonstigedatenBindingSource1.Filter = Nothing
        ' RadGridView4 shows sonstigedaten. Later blocks look up its columns by name
        ' (Eintrittsbest, Zeitung, Vat_id, Landesverband and others), so those columns must exist
        ' in this grid by then.
        RadGridView4.DataSource = SonstigedatenBindingSource1

        'Re.-Liste
        RechnungslisteTableAdapter.UseReport5InvoiceAmounts()
        RechnungslisteTableAdapter.Fill(PeldatecDataSet11.rechnungsliste)
        RechnungslisteBindingSource.DataMember = "rechnungsliste"
        RechnungslisteBindingSource.DataSource = PeldatecDataSet11
        RechnungslisteBindingSource.Filter = Nothing
        ' The grid is bound here and bound again through MasterTemplate.DataSource after its
        ' columns are rebuilt. The location and the 1425 by 81 size set in this block are replaced
        ' later by the layout block (location 0,0 and the height1 height).
        RadGridView19.DataSource = RechnungslisteBindingSource
        RadGridView19.AutoSizeRows = True
        RadGridView19.BackColor = Color.White
        RadGridView19.ColumnChooserSortOrder = Telerik.WinControls.UI.RadSortOrder.Ascending
        RadGridView19.Cursor = System.Windows.Forms.Cursors.Default
        RadGridView19.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        RadGridView19.ForeColor = System.Drawing.Color.Black
        RadGridView19.HideSelection = True
        RadGridView19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        RadGridView19.Location = New System.Drawing.Point(3, 202)
        RadGridView19.MasterTemplate.AllowEditRow = False
        RadGridView19.MasterTemplate.AutoExpandGroups = True
        '
        'GridViewDecimalColumn5
        '
        GridViewDecimalColumn5.DataType = GetType(Integer)
        GridViewDecimalColumn5.EnableExpressionEditor = False
        GridViewDecimalColumn5.FieldName = "KontaktID"
        GridViewDecimalColumn5.HeaderText = "KontaktID"
        GridViewDecimalColumn5.IsAutoGenerated = True
        GridViewDecimalColumn5.IsVisible = False
        GridViewDecimalColumn5.Name = "KontaktID"
        '
        'GridViewDateTimeColumn5
        '
        GridViewDateTimeColumn5.EnableExpressionEditor = False
        GridViewDateTimeColumn5.FieldName = "Datum"
        GridViewDateTimeColumn5.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn5.HeaderText = "Datum"
        GridViewDateTimeColumn5.IsAutoGenerated = True
        GridViewDateTimeColumn5.Name = "Datum"
        GridViewDateTimeColumn5.SortOrder = Telerik.WinControls.UI.RadSortOrder.Descending
        GridViewDateTimeColumn5.Width = 150
        '
        'GridViewDecimalColumn6
        '
        GridViewDecimalColumn6.EnableExpressionEditor = False
        GridViewDecimalColumn6.FieldName = "RENR"
        GridViewDecimalColumn6.HeaderText = "Agb.-/Re.-Nr."
        GridViewDecimalColumn6.IsAutoGenerated = True
        GridViewDecimalColumn6.Name = "RENR"
        GridViewDecimalColumn6.SortOrder = Telerik.WinControls.UI.RadSortOrder.Descending
        GridViewDecimalColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        GridViewDecimalColumn6.Width = 150
        '
        'GridViewTextBoxColumn7
        '
        GridViewTextBoxColumn7.EnableExpressionEditor = False
        GridViewTextBoxColumn7.FieldName = "Projekt"
        GridViewTextBoxColumn7.HeaderText = "Projekt"
        GridViewTextBoxColumn7.IsAutoGenerated = True
        GridViewTextBoxColumn7.Name = "Projekt"
        GridViewTextBoxColumn7.Width = 350
        '
        'GridViewDecimalColumn7
        '
        GridViewDecimalColumn7.DataType = GetType(Double)
        GridViewDecimalColumn7.EnableExpressionEditor = False
        GridViewDecimalColumn7.FieldName = "Rechnungsbetrag"
        GridViewDecimalColumn7.FormatString = "{0:C2}"
        GridViewDecimalColumn7.HeaderText = "Re.-Betrag"
        GridViewDecimalColumn7.IsAutoGenerated = True
        GridViewDecimalColumn7.Name = "Rechnungsbetrag"
        GridViewDecimalColumn7.ReadOnly = True
        GridViewDecimalColumn7.Width = 150
        '
        'GridViewCheckBoxColumn1
        '
        GridViewCheckBoxColumn1.EnableExpressionEditor = False
        GridViewCheckBoxColumn1.FieldName = "Bezahlt"
        GridViewCheckBoxColumn1.HeaderText = "Bezahlt"
        GridViewCheckBoxColumn1.IsAutoGenerated = True
        GridViewCheckBoxColumn1.MinWidth = 20
        GridViewCheckBoxColumn1.Name = "Bezahlt"
        GridViewCheckBoxColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCheckBoxColumn1.Width = 80
        '
        'GridViewDateTimeColumn6
        '
        GridViewDateTimeColumn6.EnableExpressionEditor = False
        GridViewDateTimeColumn6.FieldName = "Bezahlt_am"
        GridViewDateTimeColumn6.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn6.HeaderText = "Bezahlt_am"
        GridViewDateTimeColumn6.IsAutoGenerated = True
        GridViewDateTimeColumn6.Name = "Bezahlt_am"
        GridViewDateTimeColumn6.Width = 150
        '
        'GridViewTextBoxColumn8
        '
        GridViewTextBoxColumn8.EnableExpressionEditor = False
        GridViewTextBoxColumn8.FieldName = "ReEmpf"
        GridViewTextBoxColumn8.HeaderText = "ReEmpf"
        GridViewTextBoxColumn8.IsAutoGenerated = True
        GridViewTextBoxColumn8.IsVisible = False
        GridViewTextBoxColumn8.Name = "ReEmpf"
        GridViewTextBoxColumn8.ReadOnly = True
        '
        'GridViewTextBoxColumn9
        '
        GridViewTextBoxColumn9.EnableExpressionEditor = False
        GridViewTextBoxColumn9.FieldName = "PLZ"
        GridViewTextBoxColumn9.HeaderText = "PLZ"
        GridViewTextBoxColumn9.IsAutoGenerated = True
        GridViewTextBoxColumn9.IsVisible = False
        GridViewTextBoxColumn9.Name = "PLZ"
        '
        'GridViewTextBoxColumn10
        '
        GridViewTextBoxColumn10.EnableExpressionEditor = False
        GridViewTextBoxColumn10.FieldName = "Ort"
        GridViewTextBoxColumn10.HeaderText = "Ort"
        GridViewTextBoxColumn10.IsAutoGenerated = True
        GridViewTextBoxColumn10.IsVisible = False
        GridViewTextBoxColumn10.Name = "Ort"
        '
        'RadGridView19.MasterTemplate
        '
        RadGridView19.MasterTemplate.Columns.Clear()
        RadGridView19.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn5, GridViewDateTimeColumn5, GridViewDecimalColumn6, GridViewTextBoxColumn7, GridViewDecimalColumn7, GridViewCheckBoxColumn1, GridViewDateTimeColumn6, GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewTextBoxColumn10})
        RadGridView19.MasterTemplate.DataSource = RechnungslisteBindingSource
        RadGridView19.MasterTemplate.EnableAlternatingRowColor = True
        RadGridView19.MasterTemplate.EnableGrouping = False
        RadGridView19.MasterTemplate.PageSize = 10
        ' The grid sorts by Datum descending and, for equal Datum, by RENR descending, so the
        ' newest entry with the highest number is on top.
        SortDescriptor1.Direction = System.ComponentModel.ListSortDirection.Descending
        SortDescriptor1.PropertyName = "Datum"
        SortDescriptor2.Direction = System.ComponentModel.ListSortDirection.Descending
        SortDescriptor2.PropertyName = "RENR"
        RadGridView19.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor1, SortDescriptor2})

        ' The summary item is named after the Rechnungsbetrag field and sums it into a top summary
        ' row that reads Gesamt: followed by the currency total. Clearing SummaryRowsTop first
        ' keeps a single summary row.
        GridViewSummaryItem3.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem3.AggregateExpression = Nothing
        GridViewSummaryItem3.FormatString = "Gesamt: {0:C2}"
        GridViewSummaryItem3.Name = "Rechnungsbetrag"
        RadGridView19.MasterTemplate.SummaryRowsTop.Clear()
        RadGridView19.MasterTemplate.SummaryRowsTop.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem3}))

        RadGridView19.MasterTemplate.ViewDefinition = TableViewDefinition2
        RadGridView19.Name = "RadGridView19"
        RadGridView19.RightToLeft = System.Windows.Forms.RightToLeft.No
        RadGridView19.Size = New System.Drawing.Size(1425, 81)
        RadGridView19.TabIndex = 103
        RadGridView19.TabStop = False

        'Veranstaltungsteilnehmerabfrage
        VeranstaltungsteilnehmerabfrageTableAdapter1.SelectCommand = New Devart.Data.MySql.MySqlCommand("SELECT Anmeldedatum, Bemerkungen, Vorname, Name, Veranstaltung, Beginn, Ende, KursNr, Anr_Titel, KontaktID, RENR, Teilnahmebesch_am, VeranstaltungsID, ID FROM Veranstaltungsteilnehmerabfrage ORDER BY Anmeldedatum DESC ", oleConn1)
        VeranstaltungsteilnehmerabfrageTableAdapter1.Fill(PeldatecDataSet11, "veranstaltungsteilnehmerabfrage")
        VeranstaltungsteilnehmerabfrageBindingSource1.DataMember = "veranstaltungsteilnehmerabfrage"
        VeranstaltungsteilnehmerabfrageBindingSource1.DataSource = PeldatecDataSet11
        VeranstaltungsteilnehmerabfrageBindingSource1.Filter = Nothing
        ' The appearance settings are the same as for RadGridView19. The location and size set
        ' here are again replaced by the layout block further down.
        RadGridView1.AutoSizeRows = True
        RadGridView1.BackColor = Color.White
        RadGridView1.ColumnChooserSortOrder = Telerik.WinControls.UI.RadSortOrder.Ascending
        RadGridView1.Cursor = System.Windows.Forms.Cursors.Default
        RadGridView1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        RadGridView1.ForeColor = System.Drawing.Color.Black
        RadGridView1.HideSelection = True
        RadGridView1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        RadGridView1.Location = New System.Drawing.Point(3, 62)
        RadGridView1.MasterTemplate.AllowEditRow = False
        '
        'GridViewTextBoxColumn1
        '
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "KursNr"
        GridViewTextBoxColumn1.HeaderText = "Kurs-Nr."
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.Name = "KursNr"
        GridViewTextBoxColumn1.Width = 120
        '
        'GridViewTextBoxColumn2
        '
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.FieldName = "Veranstaltung"
        GridViewTextBoxColumn2.HeaderText = "Veranstaltung"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.Name = "Veranstaltung"
        GridViewTextBoxColumn2.Width = 250
        '
        'GridViewDateTimeColumn1
        '
        GridViewDateTimeColumn1.EnableExpressionEditor = False
        GridViewDateTimeColumn1.FieldName = "Beginn"
        GridViewDateTimeColumn1.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn1.HeaderText = "Beginn"
        GridViewDateTimeColumn1.IsAutoGenerated = True
        GridViewDateTimeColumn1.Name = "Beginn"
        GridViewDateTimeColumn1.Width = 120
        '
        'GridViewDateTimeColumn2
        '
        GridViewDateTimeColumn2.EnableExpressionEditor = False
        GridViewDateTimeColumn2.FieldName = "Ende"
        GridViewDateTimeColumn2.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn2.HeaderText = "Ende"
        GridViewDateTimeColumn2.IsAutoGenerated = True
        GridViewDateTimeColumn2.Name = "Ende"
        GridViewDateTimeColumn2.Width = 120
        '
        'GridViewDateTimeColumn3
        '
        GridViewDateTimeColumn3.EnableExpressionEditor = False
        GridViewDateTimeColumn3.FieldName = "Anmeldedatum"
        GridViewDateTimeColumn3.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn3.HeaderText = "Anmeldung am"
        GridViewDateTimeColumn3.IsAutoGenerated = True
        GridViewDateTimeColumn3.Name = "Anmeldedatum"
        GridViewDateTimeColumn3.Width = 120
        '
        'GridViewDateTimeColumn4
        '
        GridViewDateTimeColumn4.EnableExpressionEditor = False
        GridViewDateTimeColumn4.FieldName = "Teilnahmebesch_am"
        GridViewDateTimeColumn4.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn4.HeaderText = "TN-Besch. am"
        GridViewDateTimeColumn4.IsAutoGenerated = True
        GridViewDateTimeColumn4.Name = "Teilnahmebesch_am"
        GridViewDateTimeColumn4.Width = 120
        '
        'GridViewDecimalColumn1
        '
        GridViewDecimalColumn1.EnableExpressionEditor = False
        GridViewDecimalColumn1.FieldName = "RENR"
        GridViewDecimalColumn1.HeaderText = "Re.-Nr."
        GridViewDecimalColumn1.IsAutoGenerated = True
        GridViewDecimalColumn1.Name = "RENR"
        GridViewDecimalColumn1.Width = 120
        '
        'GridViewTextBoxColumn3
        '
        GridViewTextBoxColumn3.EnableExpressionEditor = False
        GridViewTextBoxColumn3.FieldName = "Bemerkungen"
        GridViewTextBoxColumn3.HeaderText = "Bemerkungen"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.Name = "Bemerkungen"
        GridViewTextBoxColumn3.Width = 200
        '
        'GridViewTextBoxColumn4
        '
        GridViewTextBoxColumn4.EnableExpressionEditor = False
        GridViewTextBoxColumn4.FieldName = "Vorname"
        GridViewTextBoxColumn4.HeaderText = "Vorname"
        GridViewTextBoxColumn4.IsAutoGenerated = True
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.Name = "Vorname"
        '
        'GridViewTextBoxColumn5
        '
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "Name"
        GridViewTextBoxColumn5.HeaderText = "Name"
        GridViewTextBoxColumn5.IsAutoGenerated = True
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.Name = "Name"
        '
        'GridViewDecimalColumn2
        '
        GridViewDecimalColumn2.DataType = GetType(Integer)
        GridViewDecimalColumn2.EnableExpressionEditor = False
        GridViewDecimalColumn2.FieldName = "KontaktID"
        GridViewDecimalColumn2.HeaderText = "KontaktID"
        GridViewDecimalColumn2.IsAutoGenerated = True
        GridViewDecimalColumn2.IsVisible = False
        GridViewDecimalColumn2.Name = "KontaktID"
        '
        'GridViewDecimalColumn3
        '
        GridViewDecimalColumn3.DataType = GetType(Integer)
        GridViewDecimalColumn3.EnableExpressionEditor = False
        GridViewDecimalColumn3.FieldName = "VeranstaltungsID"
        GridViewDecimalColumn3.HeaderText = "VeranstaltungsID"
        GridViewDecimalColumn3.IsAutoGenerated = True
        GridViewDecimalColumn3.IsVisible = False
        GridViewDecimalColumn3.Name = "VeranstaltungsID"
        '
        'GridViewTextBoxColumn6
        '
        GridViewTextBoxColumn6.EnableExpressionEditor = False
        GridViewTextBoxColumn6.FieldName = "Anr_Titel"
        GridViewTextBoxColumn6.HeaderText = "Anr_Titel"
        GridViewTextBoxColumn6.IsAutoGenerated = True
        GridViewTextBoxColumn6.IsVisible = False
        GridViewTextBoxColumn6.Name = "Anr_Titel"
        '
        'GridViewDecimalColumn4
        '
        GridViewDecimalColumn4.DataType = GetType(Integer)
        GridViewDecimalColumn4.EnableExpressionEditor = False
        GridViewDecimalColumn4.FieldName = "id"
        GridViewDecimalColumn4.HeaderText = "id"
        GridViewDecimalColumn4.IsAutoGenerated = True
        GridViewDecimalColumn4.IsVisible = False
        GridViewDecimalColumn4.Name = "id"
        '
        'RadGridView1.MasterTemplate
        '
        RadGridView1.MasterTemplate.Columns.Clear()
        RadGridView1.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewDateTimeColumn1, GridViewDateTimeColumn2, GridViewDateTimeColumn3, GridViewDateTimeColumn4, GridViewDecimalColumn1, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewDecimalColumn2, GridViewDecimalColumn3, GridViewTextBoxColumn6, GridViewDecimalColumn4})
        RadGridView1.MasterTemplate.DataSource = VeranstaltungsteilnehmerabfrageBindingSource1
        RadGridView1.MasterTemplate.EnableAlternatingRowColor = True
        RadGridView1.MasterTemplate.EnableGrouping = False
        RadGridView1.MasterTemplate.PageSize = 10
        GridViewSummaryItem1.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem1.AggregateExpression = Nothing
        GridViewSummaryItem1.FormatString = "Gesamt: {0:C2}"
        GridViewSummaryItem1.Name = "Betrag"

        RadGridView1.MasterTemplate.SummaryRowsBottom.Clear()
        RadGridView1.MasterTemplate.SummaryRowsBottom.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem1}))

        GridViewSummaryItem2.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem2.AggregateExpression = Nothing
        GridViewSummaryItem2.FormatString = "Gesamt: {0:C2}"
        GridViewSummaryItem2.Name = "Betrag"
        RadGridView1.MasterTemplate.SummaryRowsTop.Clear()
        RadGridView1.MasterTemplate.SummaryRowsTop.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem2}))

        RadGridView1.MasterTemplate.ViewDefinition = TableViewDefinition1
        RadGridView1.Name = "RadGridView1"
        RadGridView1.RightToLeft = System.Windows.Forms.RightToLeft.No
        RadGridView1.ShowGroupPanel = False
        RadGridView1.Size = New System.Drawing.Size(1425, 78)
        RadGridView1.TabIndex = 96
        RadGridView1.TabStop = False
        'Einrichtung
        EinrichtungTableAdapter1.Fill(PeldatecDataSet11.einrichtung)
        StatusTableAdapter1.Fill(PeldatecDataSet11.status)

        'Verzeichnisse prüfen
        MainForm1.vorlagenpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "docpath")
        ' With docdigital False, the three folders must exist on disk, so each is created when it
        ' is missing; CreateDirectory also creates missing parent folders. vorlagenpath must be
        ' non-empty here, because Directory.Exists returns False for an empty path and
        ' CreateDirectory then throws.
        If MainForm1.docdigital = False Then 'Wenn Digital nur belegen
            If System.IO.Directory.Exists(MainForm1.vorlagenpath) = False Then
                System.IO.Directory.CreateDirectory(MainForm1.vorlagenpath)
            End If
            MainForm1.scanpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Scanpfad'", "docpath")
            ' An empty Scanpfad entry falls back to vorlagenpath, so both values then name the
            ' same folder.
            If MainForm1.scanpath = "" Then MainForm1.scanpath = MainForm1.vorlagenpath
            If System.IO.Directory.Exists(MainForm1.scanpath) = False Then
                System.IO.Directory.CreateDirectory(MainForm1.scanpath)
            End If
            ' anlagenpath comes from the Kontaktlink8 row. The Status of that same row later
            ' decides whether the document area is shown. An empty value also falls back to
            ' vorlagenpath.
            MainForm1.anlagenpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "docpath")
            If MainForm1.anlagenpath = "" Then MainForm1.anlagenpath = MainForm1.vorlagenpath
            If System.IO.Directory.Exists(MainForm1.anlagenpath) = False Then
                System.IO.Directory.CreateDirectory(MainForm1.anlagenpath)
            End If
        End If

        ' These headers are set by position, columns 2 to 6 of RadGridView17, before the edit
        ' column is inserted at position 0 further down. After that insert, the same columns sit
        ' at 3 to 7, so moving this block below the insert would relabel the wrong columns.
        If MainForm1.Lizname <> "TORSATEC" Then
            ' ASH and PELDATEC get Mitgliedsart in column 2, and every other edition except
            ' TORSATEC gets Spendenart. TORSATEC keeps whatever headers the grid already has.
            If MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Then
                RadGridView17.Columns(2).HeaderText = "Mitgliedsart"
            Else
                RadGridView17.Columns(2).HeaderText = "Spendenart"
            End If

            RadGridView17.Columns(3).HeaderText = "Betrag"
            RadGridView17.Columns(4).HeaderText = "Erste Zahlung"
            RadGridView17.Columns(5).HeaderText = "Nächste Zahlung"
            RadGridView17.Columns(6).HeaderText = "Zahlweise"
        End If

        ' In Personal mode this block relabels RadLabel19, hides RadLabel20, Angeh_Name, Auswahl1
        ' and three sonstigedaten columns, and swaps RadButton3 for RadButton7. Later edition
        ' blocks can change some of this again: ASH, PELDATEC and BDPSPENDE set label visibility,
        ' ASH and PELDATEC show Zeitung, and TORSATEC rewrites the label texts.
        If MainForm1.Personal Then
            RadLabel19.Text = "Pers.-Nr."
            RadLabel20.Visible = False
            Angeh_Name.Visible = False
            Auswahl1.Visible = False
            RadGridView4.Columns("Eintrittsbest").IsVisible = False
            RadGridView4.Columns("Zeitung").IsVisible = False
            RadGridView4.Columns("KontaktNr_NAV").IsVisible = False
            RadButton3.Visible = False
            RadButton7.Visible = True
        End If

        RadButton1.ButtonElement.ToolTipText = "Anrede erzeugen und in das Feld 'Briefanrede' kopieren. Anschließend muss der Kontakt gespeichert werden!"

        'Panel1 setzen
        RadPanel1.Height = System.Configuration.ConfigurationManager.AppSettings("height1")
        RadPanel1.Width = 1425
        RadPanel1.Location = New Point(0, 478)
        RadPanel1.Visible = True

        ' Non-digital mode uses SplitContainer1 as the document area, and digital mode uses
        ' RadPanel9 together with RadGridView2. Both start hidden, and the Kontaktlink8 check
        ' shows whichever one fits the mode.
        If MainForm1.docdigital = False Then
            ' The string setting is converted to a number for the subtraction, so a height1 of 300
            ' gives 299.
            SplitContainer1.Height = System.Configuration.ConfigurationManager.AppSettings("height1") - 1
            SplitContainer1.Location = New Point(0, 0)
            SplitContainer1.Visible = False
        Else
            RadPanel9.Height = System.Configuration.ConfigurationManager.AppSettings("height1") - 1
            RadPanel9.Location = New Point(0, 0)
            RadPanel9.Visible = False
            RadGridView2.Visible = False
            RadGridView2.Location = New Point(0, 0)
            RadGridView2.Height = System.Configuration.ConfigurationManager.AppSettings("height1") - 1
        End If
        RadGridView1.Height = System.Configuration.ConfigurationManager.AppSettings("height1")
        RadGridView1.Width = 1425
        RadGridView1.Location = New Point(0, 0)
        ' RadGridView1 starts hidden like every other content area. The Kontaktlink checks after
        ' the layout show at most one area.
        RadGridView1.Visible = False

        'TN-Button feld.
        Dim btcolumn17_0 As New Telerik.WinControls.UI.GridViewCommandColumn
        btcolumn17_0.Name = "CommandColumn1_3"
        btcolumn17_0.UseDefaultText = True
        btcolumn17_0.DefaultText = ""
        ' Image.FromFile reads from the images folder next to the executable and throws if the
        ' file is missing, which stops the load while the form is still hidden.
        btcolumn17_0.Image = Drawing.Image.FromFile(Application.StartupPath & "/images/edit.png")
        btcolumn17_0.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn17_0.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn17_0.FieldName = "id"
        btcolumn17_0.HeaderText = "Ändern"
        btcolumn17_0.Width = 50
        RadGridView1.MasterTemplate.Columns.Add(btcolumn17_0)
        Dim btcolumn17_1 As New Telerik.WinControls.UI.GridViewCommandColumn
        btcolumn17_1.Name = "CommandColumn1_2"
        btcolumn17_1.UseDefaultText = True
        btcolumn17_1.DefaultText = ""
        btcolumn17_1.Image = Drawing.Image.FromFile(Application.StartupPath & "/images/invoice_euro.png")
        btcolumn17_1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn17_1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn17_1.FieldName = "id"
        btcolumn17_1.HeaderText = "RE"
        btcolumn17_1.Width = 50
        RadGridView1.MasterTemplate.Columns.Add(btcolumn17_1)
        Dim btcolumn17_2 As New Telerik.WinControls.UI.GridViewCommandColumn
        btcolumn17_2.Name = "CommandColumn1_1"
        btcolumn17_2.UseDefaultText = True
        btcolumn17_2.DefaultText = ""
        btcolumn17_2.Image = Drawing.Image.FromFile(Application.StartupPath & "/images/users_meeting.png")
        btcolumn17_2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn17_2.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn17_2.FieldName = "id"
        btcolumn17_2.HeaderText = "AN"
        btcolumn17_2.Width = 50
        RadGridView1.MasterTemplate.Columns.Add(btcolumn17_2)
        Dim btcolumn17_3 As New Telerik.WinControls.UI.GridViewCommandColumn
        btcolumn17_3.Name = "CommandColumn1_0"
        btcolumn17_3.UseDefaultText = True
        btcolumn17_3.DefaultText = ""
        btcolumn17_3.Image = Drawing.Image.FromFile(Application.StartupPath & "/images/graduation_hat2.png")
        btcolumn17_3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn17_3.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn17_3.FieldName = "id"
        btcolumn17_3.HeaderText = "TN"
        btcolumn17_3.Width = 50
        RadGridView1.MasterTemplate.Columns.Add(btcolumn17_3)
        ' The command columns are appended at 14 to 17 and then moved to 0, 1, 2 and 3, giving the
        ' order Ändern, RE, AN, TN before the data columns. Moving index 14 to 0 shifts only the
        ' columns before 14, so RE is still at 15 for the next move, and so on.
        RadGridView1.MasterTemplate.Columns.Move(14, 0)
        RadGridView1.MasterTemplate.Columns.Move(15, 1)
        RadGridView1.MasterTemplate.Columns.Move(16, 2)
        RadGridView1.MasterTemplate.Columns.Move(17, 3)
        ' The handler is attached in code once per form instance, because Load runs once per
        ' instance.
        AddHandler RadGridView1.CommandCellClick, AddressOf RadGridView1_CommandCellClick

        RadPanel2.Height = System.Configuration.ConfigurationManager.AppSettings("height1")
        RadPanel2.Width = 1425
        RadPanel2.Location = New Point(0, 0)
        ' RadPanel2 and RadPanel3 start hidden together with their navigators. The Kontaktlink2
        ' check later shows one of them, RadPanel3 when MainForm1.Personal is set.
        RadPanel2.Visible = False
        RadBindingNavigator2.Visible = False
        RadPanel3.Height = System.Configuration.ConfigurationManager.AppSettings("height1")
        RadPanel3.Width = 1425
        RadPanel3.Location = New Point(0, 0)
        RadPanel3.Visible = False
        RadBindingNavigator3.Visible = False
        CommandBarStripElement1.Visibility = Telerik.WinControls.ElementVisibility.Hidden

        ' RadGridView17, 18, 3 and 4 each get one edit command column in the same way.
        RadGridView17.Height = System.Configuration.ConfigurationManager.AppSettings("height1")
        RadGridView17.Width = 1425
        RadGridView17.Location = New Point(0, 0)
        RadGridView17.Visible = False
        'TN-Button feld.
        Dim btcolumn171 As New Telerik.WinControls.UI.GridViewCommandColumn
        btcolumn171.Name = "CommandColumn17_1"
        btcolumn171.UseDefaultText = True
        btcolumn171.DefaultText = ""
        btcolumn171.Image = Drawing.Image.FromFile(Application.StartupPath & "/images/edit.png")
        btcolumn171.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn171.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn171.FieldName = "id"
        btcolumn171.HeaderText = "Ändern"
        btcolumn171.Width = 50
        RadGridView17.MasterTemplate.Columns.Add(btcolumn171)
        ' The new column is the last one, at Count - 1, and moves to index 0. With n columns
        ' before the add, it goes from index n to 0 and every other column shifts one place right.
        RadGridView17.MasterTemplate.Columns.Move(RadGridView17.MasterTemplate.Columns.Count - 1, 0)

        RadGridView18.Height = System.Configuration.ConfigurationManager.AppSettings("height1")
        RadGridView18.Width = 1425
        RadGridView18.Location = New Point(0, 0)
        RadGridView18.Visible = False
        Dim btcolumn181 As New Telerik.WinControls.UI.GridViewCommandColumn
        btcolumn181.Name = "CommandColumn18_1"
        btcolumn181.UseDefaultText = True
        btcolumn181.DefaultText = ""
        btcolumn181.Image = Drawing.Image.FromFile(Application.StartupPath & "/images/edit.png")
        btcolumn181.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn181.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn181.FieldName = "id"
        btcolumn181.HeaderText = "Ändern"
        btcolumn181.Width = 50
        RadGridView18.MasterTemplate.Columns.Add(btcolumn181)
        RadGridView18.MasterTemplate.Columns.Move(RadGridView18.MasterTemplate.Columns.Count - 1, 0)

        ' RadGridView19 keeps the columns built earlier in this handler. Only its place and size
        ' change here, replacing the 1425 by 81 size set before.
        RadGridView19.Height = System.Configuration.ConfigurationManager.AppSettings("height1")
        RadGridView19.Width = 1425
        RadGridView19.Location = New Point(0, 0)
        RadGridView19.Visible = False
        ' Each of the four command columns for RadGridView19 has RENR as FieldName, so its cells
        ' carry the row's RENR value instead of an id.
        Dim btcolumn19_0 As New Telerik.WinControls.UI.GridViewCommandColumn
        btcolumn19_0.Name = "CommandColumn19_0"
        btcolumn19_0.UseDefaultText = True
        btcolumn19_0.DefaultText = ""
        btcolumn19_0.Image = Drawing.Image.FromFile(Application.StartupPath & "/images/delivery_note.png")
        btcolumn19_0.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn19_0.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn19_0.FieldName = "RENR"

        ' RENVEREL and BDPFAKT label this button AN and rename the number column. All other
        ' editions label it LS.
        If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
            btcolumn19_0.HeaderText = "AN"
            RadGridView19.MasterTemplate.Columns("RENR").HeaderText = "Agb./Re.-Nr"
        Else
            btcolumn19_0.HeaderText = "LS"
        End If

        ' This check runs after the RENVEREL and BDPFAKT check. ASH keeps the button column in the
        ' grid but hidden, so the column count and the indices used by the Move calls below do not
        ' change.
        If MainForm1.Lizname = "ASH" Then
            btcolumn19_0.IsVisible = False
            RadGridView19.MasterTemplate.Columns("RENR").HeaderText = "Re.-Nr"
        End If

        ' These two blocks run after the Personal block and override its label and control
        ' visibility for the editions they name. For any other edition, the Personal settings stay
        ' as set.
        If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
            RadLabel19.Visible = False
            RadLabel20.Visible = False
            RadLabel21.Visible = False
            Angeh_Name.Visible = False
            CuraPatNr.Visible = False
            Auswahl1.Visible = False
            RadDropDownList2.Visible = False
        End If

        If MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Or MainForm1.Lizname = "BDPSPENDE" Then
            RadLabel19.Visible = False
            RadLabel20.Visible = False
            RadLabel21.Visible = True
            Angeh_Name.Visible = False
            CuraPatNr.Visible = False
            Auswahl1.Visible = False
            RadDropDownList2.Visible = True
        End If

        ' This button column joins the grid at index 10, right after the ten data columns.
        btcolumn19_0.Width = 50
        RadGridView19.MasterTemplate.Columns.Add(btcolumn19_0)
        Dim btcolumn19_1 As New Telerik.WinControls.UI.GridViewCommandColumn
        btcolumn19_1.Name = "CommandColumn19_1"
        btcolumn19_1.UseDefaultText = True
        btcolumn19_1.DefaultText = ""
        btcolumn19_1.Image = Drawing.Image.FromFile(Application.StartupPath & "/images/invoice_euro.png")
        btcolumn19_1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn19_1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn19_1.FieldName = "RENR"
        btcolumn19_1.HeaderText = "RE"
        btcolumn19_1.Width = 50
        RadGridView19.MasterTemplate.Columns.Add(btcolumn19_1)

        'TN-Button feld.
        Dim btcolumn19_2 As New Telerik.WinControls.UI.GridViewCommandColumn
        btcolumn19_2.Name = "CommandColumn19_2"
        btcolumn19_2.UseDefaultText = True
        btcolumn19_2.DefaultText = ""
        btcolumn19_2.Image = Drawing.Image.FromFile(Application.StartupPath & "/images/edit.png")
        btcolumn19_2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn19_2.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn19_2.FieldName = "RENR"
        btcolumn19_2.HeaderText = "Ändern"
        btcolumn19_2.Width = 50
        RadGridView19.MasterTemplate.Columns.Add(btcolumn19_2)
        Dim btcolumn19_3 As New Telerik.WinControls.UI.GridViewCommandColumn
        btcolumn19_3.Name = "CommandColumn19_3"
        btcolumn19_3.UseDefaultText = True
        btcolumn19_3.DefaultText = ""
        btcolumn19_3.Image = Drawing.Image.FromFile(Application.StartupPath & "/images/data_copy.png")
        btcolumn19_3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn19_3.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn19_3.FieldName = "RENR"
        btcolumn19_3.HeaderText = "Dupl."
        btcolumn19_3.Width = 50
        RadGridView19.MasterTemplate.Columns.Add(btcolumn19_3)
        ' Columns 10 to 13 are LS or AN, RE, Ändern and Dupl. Move(10,1) puts LS or AN at 1. RE is
        ' still at 11, and Move(11,1) puts it in front of LS or AN. Ändern is still at 12, and
        ' Move(12,1) puts it in front of both. The result is KontaktID (hidden), Ändern, RE, LS or
        ' AN, then Datum to Ort, with Dupl. left last at 13.
        RadGridView19.MasterTemplate.Columns.Move(10, 1)
        RadGridView19.MasterTemplate.Columns.Move(11, 1)
        RadGridView19.MasterTemplate.Columns.Move(12, 1)
        AddHandler RadGridView19.CommandCellClick, AddressOf RadGridView19_CommandCellClick

        RadGridView3.Height = System.Configuration.ConfigurationManager.AppSettings("height1")
        RadGridView3.Width = 1425
        RadGridView3.Location = New Point(0, 0)
        RadGridView3.Visible = False
        'TN-Button feld.
        Dim btcolumn3_1 As New Telerik.WinControls.UI.GridViewCommandColumn
        btcolumn3_1.Name = "CommandColumn3_1"
        btcolumn3_1.UseDefaultText = True
        btcolumn3_1.DefaultText = ""
        btcolumn3_1.Image = Drawing.Image.FromFile(Application.StartupPath & "/images/edit.png")
        btcolumn3_1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn3_1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn3_1.FieldName = "id"
        btcolumn3_1.HeaderText = "Ändern"
        btcolumn3_1.Width = 50
        RadGridView3.MasterTemplate.Columns.Add(btcolumn3_1)
        RadGridView3.MasterTemplate.Columns.Move(RadGridView3.MasterTemplate.Columns.Count - 1, 0)

        RadGridView4.Height = System.Configuration.ConfigurationManager.AppSettings("height1")
        RadGridView4.Width = 1425
        RadGridView4.Location = New Point(0, 0)
        RadGridView4.Visible = False
        'TN-Button feld.
        Dim btcolumn4_1 As New Telerik.WinControls.UI.GridViewCommandColumn
        btcolumn4_1.Name = "CommandColumn4_1"
        btcolumn4_1.UseDefaultText = True
        btcolumn4_1.DefaultText = ""
        btcolumn4_1.Image = Drawing.Image.FromFile(Application.StartupPath & "/images/edit.png")
        btcolumn4_1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn4_1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        btcolumn4_1.FieldName = "id"
        btcolumn4_1.HeaderText = "Ändern"
        btcolumn4_1.Width = 50
        RadGridView4.MasterTemplate.Columns.Add(btcolumn4_1)
        RadGridView4.MasterTemplate.Columns.Move(RadGridView4.MasterTemplate.Columns.Count - 1, 0)

        ' For RENVEREL and BDPFAKT, ten sonstigedaten columns are hidden, the rest are fitted to
        ' their content, editing is allowed and Sonstige_Merkmale wraps. The edit buttons are
        ' aligned to the top of their cells, which matters once wrapped rows grow taller.
        If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
            RadGridView4.Columns("Vat_id").IsVisible = False
            RadGridView4.Columns("Geburtsdatum").IsVisible = False
            RadGridView4.Columns("Adresse Zusatz2").IsVisible = False
            RadGridView4.Columns("Eintrittsdatum").IsVisible = False
            RadGridView4.Columns("Eintrittsbest").IsVisible = False
            RadGridView4.Columns("Zeitung").IsVisible = False
            RadGridView4.Columns("Landesverband").IsVisible = False
            RadGridView4.Columns("Arbeitskreis").IsVisible = False
            RadGridView4.Columns("Austrittsdatum").IsVisible = False
            RadGridView4.Columns("KontaktNr_NAV").IsVisible = False
            RadGridView4.BestFitColumns()
            RadGridView4.AllowEditRow = True
            RadGridView4.Columns("Sonstige_Merkmale").WrapText = True
            btcolumn4_1.TextAlignment = ContentAlignment.TopCenter
            btcolumn4_1.ImageAlignment = ContentAlignment.TopCenter
        End If
        ' The condition also reads the FormName entry of Konfiguration, so this layout applies in
        ' any edition whose FormName Alias_Inhalt is Spendenmanagement. Landesverband and
        ' Arbeitskreis are shown as Kategorie 1 and 2. These are the same two columns that the
        ' TORSATEC Bereich filter below compares against.
        If MainForm1.Lizname = "FENSADEX" Or oDBClasses.feldreadMySQL("Konfiguration", "Name", "'FormName'", "Alias_Inhalt") = "Spendenmanagement" Or MainForm1.Lizname = "BDPSPENDE" Then
            RadGridView4.MasterTemplate.Columns("Vat_id").IsVisible = False
            RadGridView4.MasterTemplate.Columns("KontaktNr_NAV").IsVisible = False
            RadGridView4.MasterTemplate.Columns("Zeitung").IsVisible = False
            RadGridView4.MasterTemplate.Columns("Landesverband").HeaderText = "Kategorie 1"
            RadGridView4.MasterTemplate.Columns("Arbeitskreis").HeaderText = "Kategorie 2"
        End If

        ' ASH and PELDATEC get the same category headers and the same editing, best-fit and
        ' wrapping setup as RENVEREL and BDPFAKT.
        If MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Then
            RadGridView4.MasterTemplate.Columns("KontaktNr_NAV").IsVisible = False
            ' For ASH and PELDATEC this shows Zeitung again, even where the Personal block hid it.
            RadGridView4.MasterTemplate.Columns("Zeitung").IsVisible = True
            RadGridView4.MasterTemplate.Columns("Landesverband").HeaderText = "Kategorie 1"
            RadGridView4.MasterTemplate.Columns("Arbeitskreis").HeaderText = "Kategorie 2"
            RadGridView4.BestFitColumns()
            RadGridView4.AllowEditRow = True
            RadGridView4.Columns("Sonstige_Merkmale").WrapText = True
            btcolumn4_1.TextAlignment = ContentAlignment.TopCenter
            btcolumn4_1.ImageAlignment = ContentAlignment.TopCenter
        End If

        ' This block runs after all edition blocks. In Personal mode Vat_id is therefore shown
        ' even where an edition block hid it, and its header becomes Führerschein.
        If MainForm1.Personal Then
            RadGridView4.Columns("Vat_id").IsVisible = True
            RadGridView4.MasterTemplate.Columns("Vat_Id").HeaderText = "Führerschein"
        End If

        RadGridView1.GridViewElement.BackColor = Color.Silver
        RadGridView3.GridViewElement.BackColor = Color.Silver
        RadGridView4.GridViewElement.BackColor = Color.Silver
        RadGridView17.GridViewElement.BackColor = Color.Silver
        RadGridView18.GridViewElement.BackColor = Color.Silver
        RadGridView19.GridViewElement.BackColor = Color.Silver

        ' i counts active Kontaktlink entries in the fixed order 1 to 8. The first active entry
        ' sets i to 1, shows its area and jumps to EndLoad, so later entries are not checked. If
        ' no entry is active, every content area stays hidden.
        i% = 0

        ' Kontaktlink1 maps to RadGridView1, 3 to RadGridView17, 4 to RadGridView18, 5 to
        ' RadGridView19, 6 to RadGridView3 and 7 to RadGridView4. The menu items further down
        ' follow the same order.
        If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink1'", "Status") = "aktiv" Then
            i% = i% + 1
            If i = 1 Then
                RadGridView1.Visible = True
                GoTo EndLoad
            End If
        End If
        If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink2'", "Status") = "aktiv" Then
            ' For Kontaktlink2, MainForm1.Personal decides between RadPanel2, whose navigator is
            ' bound to Spenden after EndLoad, and RadPanel3. The other panel and its navigator are
            ' hidden explicitly.
            If MainForm1.Personal = False Then
                i% = i% + 1
                If i = 1 Then
                    RadPanel2.Visible = True
                    RadBindingNavigator2.Visible = True
                    RadPanel3.Visible = False
                    RadBindingNavigator3.Visible = False
                    GoTo EndLoad
                End If
            Else
                i% = i% + 1
                If i = 1 Then
                    RadPanel2.Visible = False
                    RadBindingNavigator2.Visible = False
                    RadPanel3.Visible = True
                    RadBindingNavigator3.Visible = True
                    GoTo EndLoad
                End If
            End If
        End If

        If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink3'", "Status") = "aktiv" Then
            i% = i% + 1
            If i = 1 Then
                RadGridView17.Visible = True
                GoTo EndLoad
            End If
        End If
        If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink4'", "Status") = "aktiv" Then
            i% = i% + 1
            If i = 1 Then
                RadGridView18.Visible = True
                GoTo EndLoad
            End If
        End If
        If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink5'", "Status") = "aktiv" Then
            i% = i% + 1
            If i = 1 Then
                RadGridView19.Visible = True
                GoTo EndLoad
            End If
        End If
        If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink6'", "Status") = "aktiv" Then
            i% = i% + 1
            If i = 1 Then
                RadGridView3.Visible = True
                GoTo EndLoad
            End If
        End If
        If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink7'", "Status") = "aktiv" Then
            i% = i% + 1
            If i = 1 Then
                RadGridView4.Visible = True
                GoTo EndLoad
            End If
        End If
        ' Kontaktlink8 is the last check, so no jump is needed. The document area shown depends on
        ' docdigital, matching the sizing done earlier.
        If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "Status") = "aktiv" Then
            i% = i% + 1
            If i = 1 Then
                If MainForm1.docdigital = False Then
                    SplitContainer1.Visible = True
                Else
                    RadPanel9.Visible = True
                    RadGridView2.Visible = True
                End If
            End If
        End If
' Every path through the Kontaktlink checks arrives here, whether by a jump or by falling through.
EndLoad:
        ' Only contacts whose Status is aktiv or gesperrt pass. Rows with any other or an empty
        ' Status are hidden from the navigator and from the bound fields.
        KontaktlisteBindingSource1.Filter = " Status='aktiv' or Status='gesperrt' "
        RadBindingNavigator1.BindingSource = KontaktlisteBindingSource1
        ' {0} receives the number of rows visible through the filter, so the text reads von 1 when
        ' the one loaded contact passes the filter.
        RadBindingNavigator1.CountItemFormat = "von {0}"
        RadBindingNavigator1.Refresh()
        ' Both binding helpers get their field and binding lists together with a binding source.
        ' The contact source is filtered before its call, while the Spenden filter stays cleared.
        Feld_DataBindings(Datafields, Field_Tablebindings, KontaktlisteBindingSource1)
        RadBindingNavigator2.BindingSource = SpendenBindingSource1
        RadBindingNavigator2.CountItemFormat = "von {0}"
        RadBindingNavigator2.Refresh()
        Feld_DataBindings2(Datafields2, Field_Tablebindings2, SpendenBindingSource1)

        ' strSQL4 builds one display string per contact. Concat_WS joins the parts with single
        ' spaces and skips NULL parts. A NULL Firma makes Firma<>'' unknown, so such rows take the
        ' ELSE branch, like rows with an empty Firma. The company form lists Tel_gesch before
        ' Tel_priv, and the person form lists them the other way round.
        If MainForm1.Lizname = "TORSATEC" Then
            strSQL4 = "Select id, Case When Firma<>'' then LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as CHAR)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Firma)),LTRIM_ORACLE(RTRIM_ORACLE(Firma_Zusatz)),LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_gesch,'/',Tel_priv)) ELSE LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as char)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_priv,'/',Tel_gesch)) END AS KontaktCode From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') ORDER BY id,Name,Vorname,Firma"
            ' UCase makes the ALLGEMEIN check case-insensitive. Any other Bereich limits the list
            ' to contacts that have a sonstigedaten row whose Landesverband or Arbeitskreis equals
            ' it, compared case-insensitively with UPPER on both sides.
            If UCase(MainForm1.Bereich) <> "ALLGEMEIN" Then
                ' Before the Bereich value goes into the SQL literal, it is trimmed and
                ' uppercased, and each backslash and each single quote is doubled. For example, '
                ' a\b ' becomes A\\B, and o'x becomes O''X.
                Dim BereichSQL As String = Replace(Replace(Trim(UCase(MainForm1.Bereich)), "\", "\\"), "'", "''")
                strSQL4 = "Select id, Case When Firma<>'' then LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as CHAR)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Firma)),LTRIM_ORACLE(RTRIM_ORACLE(Firma_Zusatz)),LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_gesch,'/',Tel_priv)) ELSE LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as char)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_priv,'/',Tel_gesch)) END AS KontaktCode From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') And id IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & BereichSQL & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & BereichSQL & "'))) ORDER BY id,Name,Vorname,Firma"
            End If
        Else
            ' Editions other than TORSATEC use the same layout without the CuraPatNr part.
            strSQL4 = "Select id, Case When Firma<>'' then LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as CHAR)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Firma)),LTRIM_ORACLE(RTRIM_ORACLE(Firma_Zusatz)),LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'|',Plz,Ort,',',Adresse,Tel_gesch,'/',Tel_priv)) ELSE LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as char)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'|',Plz,Ort,',',Adresse,Tel_priv,'/',Tel_gesch)) END AS KontaktCode From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') ORDER BY id,Name,Vorname,Firma"
        End If
        ' This runs after the edition choice and replaces strSQL4 for every edition, TORSATEC and
        ' its Bereich filter included. Each entry reads "id - Firma Vorname Name (CuraPatNr) / "
        ' followed by the name of the Einrichtung whose ID equals Angeh_EinrichtungID. The Firma
        ' part appears only when Firma is not empty.
        If MainForm1.Personal = True Then 'Name bei erstem Feld nach der ID mit Einrichtung anzeigen ..
            ' Concat, unlike Concat_WS, returns NULL when any part is NULL. A NULL CuraPatNr, or
            ' an Angeh_EinrichtungID with no matching Einrichtung row, therefore leaves that
            ' contact's KontaktCode NULL.
            strSQL4 = "Select id, Case When Firma<>'' then LTRIM_ORACLE(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(RTRIM_ORACLE(cast(id as CHAR)),' - '),LTRIM_ORACLE(RTRIM_ORACLE(Firma))),' '),LTRIM_ORACLE(RTRIM_ORACLE(Vorname))),' '),LTRIM_ORACLE(RTRIM_ORACLE(NAME))),' ('),LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr))),')'),' / '),(Select Name from Einrichtung where ID = Kontaktliste.Angeh_EinrichtungID))) ELSE LTRIM_ORACLE(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(RTRIM_ORACLE(cast(id as char)),' - '),LTRIM_ORACLE(RTRIM_ORACLE(Vorname))),' '),LTRIM_ORACLE(RTRIM_ORACLE(NAME))),' ('),LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr))),')'),' / '),(Select Name from Einrichtung where ID = Kontaktliste.Angeh_EinrichtungID))) END AS KontaktCode From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') ORDER BY id,Name,Vorname,Firma"
        End If

        ' The drop-down is filled from strSQL4 over oleConn1, with KontaktCode and id as the two
        ' column names handed over. The rows arrive in id order from the ORDER BY.
        Call oDBClasses.Load_ComboboxMySQL(strSQL4, RadDropDownList1, oleConn1, "KontaktCode", "id")
        ' Contains lets typed text match anywhere in an entry. In the layouts that include them, a
        ' postcode or a phone number therefore finds its contact.
        RadDropDownList1.DropDownListElement.AutoCompleteSuggest.SuggestMode = Telerik.WinControls.UI.SuggestMode.Contains
        ' The placeholder is set while nothing is selected. Setting -1 first means the later move
        ' to index 0, the lowest id, is always a change of selection.
        RadDropDownList1.SelectedIndex = -1
        RadDropDownList1.Text = "--- Auswahl ---"
        RadDropDownList1.Refresh()
        RadDropDownList1.SelectedIndex = 0
        RadDropDownList1.Refresh()

        ' A LastMenuItem1 of 0 means no item is remembered: the menu is rebuilt from the
        ' Kontaktlink entries and the first active one is clicked. Otherwise only the remembered
        ' item is clicked, and this handler does not touch the menu texts or visibility.
        If MainForm1.LastMenuItem1 = 0 Then
            ' The counter restarts here, because the first count only chose the visible content
            ' area.
            i% = 0
            'Menü festlegen
            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink1'", "Status") = "aktiv" Then
                ' The menu text comes from the entry's Alias_Inhalt. RadMenuItem6 to 10 belong to
                ' Kontaktlink1 to 5, and RadMenuItem1 to 3 belong to Kontaktlink6 to 8.
                RadMenuItem6.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink1'", "Alias_Inhalt")
                RadMenuItem6.Enabled = True
                RadMenuItem6.Visibility = Telerik.WinControls.ElementVisibility.Visible
                i% = i% + 1
                ' i reaches 1 only at the first active entry, so PerformClick runs for that one
                ' item alone.
                If i = 1 And MainForm1.LastMenuItem1 = 0 Then
                    RadMenuItem6.PerformClick()
                End If
            Else
                ' An inactive item is collapsed, so it takes no space in the menu, but it stays
                ' enabled.
                RadMenuItem6.Enabled = True
                RadMenuItem6.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If

            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink2'", "Status") = "aktiv" Then
                RadMenuItem7.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink2'", "Alias_Inhalt")
                RadMenuItem7.Enabled = True
                RadMenuItem7.Visibility = Telerik.WinControls.ElementVisibility.Visible
                i% = i% + 1
                If i = 1 And MainForm1.LastMenuItem1 = 0 Then
                    RadMenuItem7.PerformClick()
                End If
            Else
                RadMenuItem7.Enabled = True
                RadMenuItem7.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If

            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink3'", "Status") = "aktiv" Then
                RadMenuItem8.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink3'", "Alias_Inhalt")
                RadMenuItem8.Enabled = True
                RadMenuItem8.Visibility = Telerik.WinControls.ElementVisibility.Visible
                i% = i% + 1
                If i = 1 And MainForm1.LastMenuItem1 = 0 Then
                    RadMenuItem8.PerformClick()
                End If
            Else
                RadMenuItem8.Enabled = True
                RadMenuItem8.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If

            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink4'", "Status") = "aktiv" Then
                RadMenuItem9.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink4'", "Alias_Inhalt")
                RadMenuItem9.Enabled = True
                RadMenuItem9.Visibility = Telerik.WinControls.ElementVisibility.Visible
                i% = i% + 1
                If i = 1 And MainForm1.LastMenuItem1 = 0 Then
                    RadMenuItem9.PerformClick()
                End If
            Else
                RadMenuItem9.Enabled = True
                RadMenuItem9.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If

            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink5'", "Status") = "aktiv" Then
                RadMenuItem10.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink5'", "Alias_Inhalt")
                RadMenuItem10.Enabled = True
                RadMenuItem10.Visibility = Telerik.WinControls.ElementVisibility.Visible
                i% = i% + 1
                If i = 1 And MainForm1.LastMenuItem1 = 0 Then
                    RadMenuItem10.PerformClick()
                End If
            Else
                RadMenuItem10.Enabled = True
                RadMenuItem10.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If

            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink6'", "Status") = "aktiv" Then
                RadMenuItem1.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink6'", "Alias_Inhalt")
                RadMenuItem1.Enabled = True
                RadMenuItem1.Visibility = Telerik.WinControls.ElementVisibility.Visible
                i% = i% + 1
                If i = 1 And MainForm1.LastMenuItem1 = 0 Then
                    RadMenuItem1.PerformClick()
                End If
            Else
                RadMenuItem1.Enabled = True
                RadMenuItem1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If

            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink7'", "Status") = "aktiv" Then
                RadMenuItem2.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink7'", "Alias_Inhalt")
                RadMenuItem2.Enabled = True
                RadMenuItem2.Visibility = Telerik.WinControls.ElementVisibility.Visible
                i% = i% + 1
                If i = 1 And MainForm1.LastMenuItem1 = 0 Then
                    RadMenuItem2.PerformClick()
                End If
            Else
                RadMenuItem2.Enabled = True
                RadMenuItem2.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If

            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "Status") = "aktiv" Then
                RadMenuItem3.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "Alias_Inhalt")
                RadMenuItem3.Enabled = True
                RadMenuItem3.Visibility = Telerik.WinControls.ElementVisibility.Visible
                i% = i% + 1
                If i = 1 And MainForm1.LastMenuItem1 = 0 Then
                    RadMenuItem3.PerformClick()
                End If
            Else
                RadMenuItem3.Enabled = True
                RadMenuItem3.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        Else
            ' The stored number names a menu item, not a Kontaktlink: 6 to 10 select RadMenuItem6
            ' to 10, and 1 to 3 select RadMenuItem1 to 3. Any other value, such as 4, clicks
            ' nothing.
            If MainForm1.LastMenuItem1 = 6 Then
                RadMenuItem6.PerformClick()
            End If
            If MainForm1.LastMenuItem1 = 7 Then
                RadMenuItem7.PerformClick()
            End If
            If MainForm1.LastMenuItem1 = 8 Then
                RadMenuItem8.PerformClick()
            End If
            If MainForm1.LastMenuItem1 = 9 Then
                RadMenuItem9.PerformClick()
            End If
            If MainForm1.LastMenuItem1 = 10 Then
                RadMenuItem10.PerformClick()
            End If

            If MainForm1.LastMenuItem1 = 1 Then
                RadMenuItem1.PerformClick()
            End If
            If MainForm1.LastMenuItem1 = 2 Then
                RadMenuItem2.PerformClick()
            End If
            If MainForm1.LastMenuItem1 = 3 Then
                RadMenuItem3.PerformClick()
            End If
        End If

        ' For TORSATEC these labels replace the ones the Personal block set. RadDropDownList2 is
        ' hidden but left enabled.
        If MainForm1.Lizname = "TORSATEC" Then
            RadLabel19.Text = "Mgl.-Nr."
            RadLabel20.Text = "Kontakt-Art"
            RadLabel21.Text = ""
            RadDropDownList2.Visible = False
            RadDropDownList2.Enabled = True
        End If

        'The last record!
        If MainForm1.dsatz = 1 Then
            RadDropDownList1.SelectedIndex = RadDropDownList1.Items.Count - 1
            RadDropDownList1.Refresh()
        End If
        RadPictureBox1.ContextMenuEnabled = True
        ' The form becomes visible only now, after layout, data and selection are in place: it is
        ' restored from minimized and gets the normal cursor back.
        Me.Opacity = 1
        Me.WindowState = FormWindowState.Normal
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Disposes the connection that Kontakte_Load opened, which also closes it. Setting the field
    ''' to Nothing lets later checks on oleConn1 see that no connection remains.
    ''' </summary>
    Private Sub Kontakte_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        If oleConn1 IsNot Nothing Then
            oleConn1.Dispose()
            oleConn1 = Nothing
        End If
    End Sub

End Class
