' Prepares the contact detail form when it loads. It opens a MySQL connection from the login
' values and loads the selected contact, its donations, event registrations and invoices, other
' data and, in the Personal mode, personnel and lookup tables into one typed dataset. Each table
' reaches its grid, fields and navigators through a BindingSource. The invoice and registration
' grids are rebuilt in code, and image command columns are put at the front of each grid. Labels
' and visible fields depend on MainForm1.Lizname and on rows of the Konfiguration table. All
' content views share one position and start hidden; the Kontaktlink1 to Kontaktlink8 rows then
' pick the view and menu item the form opens with, and because later blocks overwrite earlier
' ones, their order decides the final layout.
Imports PeldaTec.GermanLocalizations

Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Localization
Imports Telerik.WinControls.Localization
Imports Telerik.WinControls.FileDialogs
Imports Telerik.WinControls.Data
Imports System.ComponentModel
Imports Telerik.WinControls.Enumerations

Partial Public Class Kontaktsingle
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Runs once per form instance as its Load handler. It reads, but does not set, the MainForm1
    ''' fields Kontaktbearbeitung, Personal, Lizname and docdigital, so these must hold the intended
    ''' contact id and edition before the form is shown: every query and every edition branch below
    ''' depends on them.
    ''' </summary>
    Private Sub Kontaktsingle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Gets the form itself and runs before any data is loaded or any grid is configured.
        DocumentOutputChoice.EnsureTableAtStartup(Me)
        Load_DataBindings2 = False
        ' The form height comes from the application config key height5. CInt needs numeric text
        ' there, and text that is not a number makes the conversion throw before anything is
        ' loaded.
        Me.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height5"))
        ' The wait cursor stays on for the whole load and is set back to the default only on the
        ' last line of this handler.
        Me.Cursor = Cursors.WaitCursor
        ' The current invoice, AN and donation numbers kept on MainForm1 are cleared, so values
        ' left from earlier use of MainForm1 do not carry into this form.
        MainForm1.AktReNr = ""
        MainForm1.AktANr = ""
        MainForm1.SpendenNr = ""
        ' Reset to 0 here. The menu setup near the end takes its first-load branch while this is
        ' still 0, and otherwise clicks the menu item whose number is stored here.
        MainForm1.LastMenuItem1 = 0
        oleConn1 = Nothing

        ' The stored connection string holds the placeholders XXX, YYY, ZZZ and PPP, which the
        ' nested Replace calls fill with server, database name, port and password from LoginForm1,
        ' innermost first. Replace compares in binary mode by default, so the placeholders must be
        ' upper case in the setting or they stay in the string unchanged.
        oleConn1 = New Devart.Data.MySql.MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        ' Every SelectCommand built below on oleConn1 uses this open connection. The adapters that
        ' get no new command here fill through whatever command and connection they were
        ' configured with.
        oleConn1.Open()
        ' CurrentProvider is a static property for each provider type, so these German providers
        ' apply to every Telerik control in the application that reads them, not only to this
        ' form.
        LocalizationProvider(Of RadGridLocalizationProvider).CurrentProvider = New GermanRadGridLocalizationProvider
        LocalizationProvider(Of RadTimePickerLocalizationProvider).CurrentProvider = New GermanTimePickerLocalizationProvider
        LocalizationProvider(Of FileDialogsLocalizationProvider).CurrentProvider = New GermanFileDialogsLocalizationProvider
        LocalizationProvider(Of PrintDialogsLocalizationProvider).CurrentProvider = New GermanPrintDialogsLocalizationProvider
        LocalizationProvider(Of DataFilterLocalizationProvider).CurrentProvider = New GermanDataFilterLocalizationProvider
        LocalizationProvider(Of CalendarLocalizationProvider).CurrentProvider = New GermanCalendarLocalizationProvider
        LocalizationProvider(Of RadPictureBoxLocalizationProvider).CurrentProvider = New GermanPictureBoxLocalizationProvider
        LocalizationProvider(Of Telerik.WinControls.UI.Localization.PdfViewerLocalizationProvider).CurrentProvider = New GermanLocalizationProvider

        ' Selects the one contact whose ID equals MainForm1.Kontaktbearbeitung; if no row has that
        ' ID, the table stays empty and the navigator shows no record.
        KontaktlisteTableAdapter2.SelectCommand = New Devart.Data.MySql.MySqlCommand("Select ID, Anr_Titel, Vorname, Name, Firma, Firma_Zusatz, Adresse, Adresse_Zusatz, PLZ, Ort, Land, Bemerkungen, Email, Tel_gesch, Tel_priv, Mobil, Fax, Webseite, CuraPatNr, Angeh_Name, Angeh_EinrichtungID, Status From Kontaktliste where id=:id", oleConn1)
        ' Devart marks the parameter as :id in the SQL text, while the name given here has no
        ' colon; the value comes from the shared MainForm1 field, not from user text.
        KontaktlisteTableAdapter2.SelectCommand.Parameters.AddWithValue("id", MainForm1.Kontaktbearbeitung)
        KontaktlisteTableAdapter2.Fill(PeldatecDataSet11.kontaktliste)
        ' DataMember is set before DataSource, and the filter is cleared for now; the status
        ' filter is applied only after all tables are loaded and just before the fields are bound.
        KontaktlisteBindingSource2.DataMember = "kontaktliste"
        KontaktlisteBindingSource2.DataSource = PeldatecDataSet11
        KontaktlisteBindingSource2.Filter = Nothing
        SpendenTableAdapter2.SelectCommand = New Devart.Data.MySql.MySqlCommand("SELECT ID, KontaktID, KampagnenID, Betrag, Betrag_in_Worten, Bezahlt, Tag_der_Zuwendung, SpendenzweckID, ZahlungsmethodeID, SpendenartID, Kontoinhaber, IBAN, Spendenbesch_am, EinrichtungID, Bemerkungen FROM Spenden where KontaktID=:id", oleConn1)
        SpendenTableAdapter2.SelectCommand.Parameters.AddWithValue("id", MainForm1.Kontaktbearbeitung)
        ' This fill addresses the table by its name rather than by the typed property, so the name
        ' must match the DataMember set on the binding source below, "spenden".
        SpendenTableAdapter2.Fill(PeldatecDataSet11, "spenden")
        SpendenBindingSource2.DataMember = "spenden"
        SpendenBindingSource2.DataSource = PeldatecDataSet11
        SpendenBindingSource2.Filter = Nothing
        ' The personnel row and the three lookup tables are loaded only in the Personal mode; in
        ' every other mode these tables stay empty and their binding sources unset.
        If MainForm1.Personal = True Then
            ' Takes at most one Personaldaten row and has no condition on the contact, so the id
            ' parameter used by the other queries is not part of this command.
            PersonaldatenTableAdapter1.SelectCommand = New Devart.Data.MySql.MySqlCommand("SELECT id, KontaktID, Geschlecht, Familienstand, Familienstand_seit, Vertragsform, Stellung_Beruf, Arbeitnehmerueberlassung, Ausgeuebte_Taetigkeit, Schulabschluss, Ausbildungsabschluss, Weitere_Infos, Praktikum_vom, Praktikum_bis FROM Personaldaten Limit 1", oleConn1)
            PersonaldatenTableAdapter1.Fill(PeldatecDataSet11, "personaldaten")
            PersonaldatenBindingSource1.DataMember = "personaldaten"
            PersonaldatenBindingSource1.DataSource = PeldatecDataSet11
            PersonaldatenBindingSource1.Filter = Nothing

            ' The three lookup tables share the same shape of ID, Personenkreis and Schluessel,
            ' and each is loaded in full.
            AusbildungsabschlussTableAdapter.SelectCommand = New Devart.Data.MySql.MySqlCommand("SELECT ID,Personenkreis,Schluessel FROM Ausbildungsabschluss", oleConn1)
            AusbildungsabschlussTableAdapter.Fill(PeldatecDataSet11, "ausbildungsabschluss")
            AusbildungsabschlussBindingSource.DataMember = "ausbildungsabschluss"
            AusbildungsabschlussBindingSource.DataSource = PeldatecDataSet11
            AusbildungsabschlussBindingSource.Filter = Nothing

            SchulabschlussTableAdapter.SelectCommand = New Devart.Data.MySql.MySqlCommand("SELECT  ID,Personenkreis,Schluessel FROM Schulabschluss", oleConn1)
            SchulabschlussTableAdapter.Fill(PeldatecDataSet11, "schulabschluss")
            SchulabschlussBindingSource.DataMember = "schulabschluss"
            SchulabschlussBindingSource.DataSource = PeldatecDataSet11
            SchulabschlussBindingSource.Filter = Nothing

            Stellung_BerufTableAdapter.SelectCommand = New Devart.Data.MySql.MySqlCommand("SELECT  ID,Personenkreis,Schluessel FROM Stellung_Beruf", oleConn1)
            Stellung_BerufTableAdapter.Fill(PeldatecDataSet11, "stellung_Beruf")
            Stellung_BerufBindingSource.DataMember = "stellung_Beruf"
            Stellung_BerufBindingSource.DataSource = PeldatecDataSet11
            Stellung_BerufBindingSource.Filter = Nothing

        End If
        ' No command is assigned here, so the adapter fills with its configured query, with no
        ' condition on the current contact in this code.
        SonstigedatenTableAdapter.Fill(PeldatecDataSet11.sonstigedaten)
        SonstigedatenBindingSource1.DataMember = "sonstigedaten"
        SonstigedatenBindingSource1.DataSource = PeldatecDataSet11
        SonstigedatenBindingSource1.Filter = Nothing
        RadGridView4.DataSource = SonstigedatenBindingSource1

        ' Called before Fill, so whatever it changes on the adapter is in place for this fill.
        RechnungslisteTableAdapter.UseReport5InvoiceAmounts()
        RechnungslisteTableAdapter.Fill(PeldatecDataSet11.rechnungsliste)
        RechnungslisteBindingSource.DataMember = "rechnungsliste"
        RechnungslisteBindingSource.DataSource = PeldatecDataSet11
        RechnungslisteBindingSource.Filter = Nothing
        ' The grid is bound here, and MasterTemplate.DataSource is set to the same binding source
        ' again after the columns are rebuilt below.
        RadGridView19.DataSource = RechnungslisteBindingSource

        'RadGridView19
        Me.RadGridView19.AutoSizeRows = True
        ' The block below sets the grid up in code with the same property order a designer would
        ' write. Location and size set here are overwritten further down, where the grid is moved
        ' to 0,0 and takes its height from height1.
        Me.RadGridView19.BackColor = System.Drawing.Color.White
        Me.RadGridView19.ColumnChooserSortOrder = Telerik.WinControls.UI.RadSortOrder.Ascending
        Me.RadGridView19.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView19.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView19.ForeColor = System.Drawing.Color.Black
        Me.RadGridView19.HideSelection = True
        Me.RadGridView19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView19.Location = New System.Drawing.Point(3, 202)
        ' Rows cannot be edited in the grid itself; the actions on an invoice go through the
        ' command columns added further down.
        Me.RadGridView19.MasterTemplate.AllowEditRow = False
        Me.RadGridView19.MasterTemplate.AutoExpandGroups = True
        ' Hidden integer key column; it stays in the column set, so it still counts as index 0
        ' when the command columns are moved below.
        Me.GridViewDecimalColumn5.DataType = GetType(Integer)
        Me.GridViewDecimalColumn5.EnableExpressionEditor = False
        Me.GridViewDecimalColumn5.FieldName = "KontaktID"
        Me.GridViewDecimalColumn5.HeaderText = "KontaktID"
        Me.GridViewDecimalColumn5.IsAutoGenerated = True
        Me.GridViewDecimalColumn5.IsVisible = False
        Me.GridViewDecimalColumn5.Name = "KontaktID"
        Me.GridViewDateTimeColumn5.EnableExpressionEditor = False
        Me.GridViewDateTimeColumn5.FieldName = "Datum"
        ' Shows only the day, month and year, for example 05.03.2024, whatever time the value
        ' carries.
        Me.GridViewDateTimeColumn5.FormatString = "{0:dd.MM.yyyy}"
        Me.GridViewDateTimeColumn5.HeaderText = "Datum"
        Me.GridViewDateTimeColumn5.IsAutoGenerated = True
        Me.GridViewDateTimeColumn5.Name = "Datum"
        ' Column SortOrder marks the header. The actual row order comes from the two
        ' SortDescriptors added further down.
        Me.GridViewDateTimeColumn5.SortOrder = Telerik.WinControls.UI.RadSortOrder.Descending
        Me.GridViewDateTimeColumn5.Width = 150
        Me.GridViewDecimalColumn6.EnableExpressionEditor = False
        Me.GridViewDecimalColumn6.FieldName = "RENR"
        Me.GridViewDecimalColumn6.HeaderText = "Agb.-/Re.-Nr."
        Me.GridViewDecimalColumn6.IsAutoGenerated = True
        Me.GridViewDecimalColumn6.Name = "RENR"
        Me.GridViewDecimalColumn6.SortOrder = Telerik.WinControls.UI.RadSortOrder.Descending
        Me.GridViewDecimalColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.GridViewDecimalColumn6.Width = 150
        Me.GridViewTextBoxColumn7.EnableExpressionEditor = False
        Me.GridViewTextBoxColumn7.FieldName = "Projekt"
        Me.GridViewTextBoxColumn7.HeaderText = "Projekt"
        Me.GridViewTextBoxColumn7.IsAutoGenerated = True
        Me.GridViewTextBoxColumn7.Name = "Projekt"
        Me.GridViewTextBoxColumn7.Width = 350
        Me.GridViewDecimalColumn7.DataType = GetType(Double)
        Me.GridViewDecimalColumn7.EnableExpressionEditor = False
        Me.GridViewDecimalColumn7.FieldName = "Rechnungsbetrag"
        ' C2 formats the amount as currency with two decimals in the current culture.
        Me.GridViewDecimalColumn7.FormatString = "{0:C2}"
        Me.GridViewDecimalColumn7.HeaderText = "Re.-Betrag"
        Me.GridViewDecimalColumn7.IsAutoGenerated = True
        Me.GridViewDecimalColumn7.Name = "Rechnungsbetrag"
        Me.GridViewDecimalColumn7.ReadOnly = True
        Me.GridViewDecimalColumn7.Width = 150
        Me.GridViewCheckBoxColumn1.EnableExpressionEditor = False
        Me.GridViewCheckBoxColumn1.FieldName = "Bezahlt"
        Me.GridViewCheckBoxColumn1.HeaderText = "Bezahlt"
        Me.GridViewCheckBoxColumn1.IsAutoGenerated = True
        Me.GridViewCheckBoxColumn1.MinWidth = 20
        Me.GridViewCheckBoxColumn1.Name = "Bezahlt"
        Me.GridViewCheckBoxColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.GridViewCheckBoxColumn1.Width = 80
        Me.GridViewDateTimeColumn6.EnableExpressionEditor = False
        Me.GridViewDateTimeColumn6.FieldName = "Bezahlt_am"
        Me.GridViewDateTimeColumn6.FormatString = "{0:dd.MM.yyyy}"
        Me.GridViewDateTimeColumn6.HeaderText = "Bezahlt_am"
        Me.GridViewDateTimeColumn6.IsAutoGenerated = True
        Me.GridViewDateTimeColumn6.Name = "Bezahlt_am"
        Me.GridViewDateTimeColumn6.Width = 150
        Me.GridViewTextBoxColumn8.EnableExpressionEditor = False
        Me.GridViewTextBoxColumn8.FieldName = "ReEmpf"
        Me.GridViewTextBoxColumn8.HeaderText = "ReEmpf"
        Me.GridViewTextBoxColumn8.IsAutoGenerated = True
        Me.GridViewTextBoxColumn8.IsVisible = False
        Me.GridViewTextBoxColumn8.Name = "ReEmpf"
        Me.GridViewTextBoxColumn8.ReadOnly = True
        Me.GridViewTextBoxColumn9.EnableExpressionEditor = False
        Me.GridViewTextBoxColumn9.FieldName = "PLZ"
        Me.GridViewTextBoxColumn9.HeaderText = "PLZ"
        Me.GridViewTextBoxColumn9.IsAutoGenerated = True
        Me.GridViewTextBoxColumn9.IsVisible = False
        Me.GridViewTextBoxColumn9.Name = "PLZ"
        Me.GridViewTextBoxColumn10.EnableExpressionEditor = False
        Me.GridViewTextBoxColumn10.FieldName = "Ort"
        Me.GridViewTextBoxColumn10.HeaderText = "Ort"
        Me.GridViewTextBoxColumn10.IsAutoGenerated = True
        Me.GridViewTextBoxColumn10.IsVisible = False
        Me.GridViewTextBoxColumn10.Name = "Ort"
        ' Clearing first replaces any columns the grid already had, so the ten columns below
        ' always sit at indexes 0 to 9; the Move calls further down rely on exactly that count.
        Me.RadGridView19.MasterTemplate.Columns.Clear()
        Me.RadGridView19.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {Me.GridViewDecimalColumn5, Me.GridViewDateTimeColumn5, Me.GridViewDecimalColumn6, Me.GridViewTextBoxColumn7, Me.GridViewDecimalColumn7, Me.GridViewCheckBoxColumn1, Me.GridViewDateTimeColumn6, Me.GridViewTextBoxColumn8, Me.GridViewTextBoxColumn9, Me.GridViewTextBoxColumn10})
        Me.RadGridView19.MasterTemplate.DataSource = RechnungslisteBindingSource
        Me.RadGridView19.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView19.MasterTemplate.EnableGrouping = False
        Me.RadGridView19.MasterTemplate.PageSize = 10
        ' Rows are ordered by date, newest first, and rows with the same date by RENR, highest
        ' first. Two invoices of the same day numbered 1041 and 1042 show 1042 above 1041.
        Me.SortDescriptor1.Direction = System.ComponentModel.ListSortDirection.Descending
        Me.SortDescriptor1.PropertyName = "Datum"
        Me.SortDescriptor2.Direction = System.ComponentModel.ListSortDirection.Descending
        Me.SortDescriptor2.PropertyName = "RENR"
        Me.RadGridView19.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {Me.SortDescriptor1, Me.SortDescriptor2})
        ' The summary item aggregates the column whose name it carries, Rechnungsbetrag. For
        ' amounts 120.50 and 79.50 the top row reads "Gesamt: 200,00 €" under a German culture.
        Me.GridViewSummaryItem3.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        Me.GridViewSummaryItem3.AggregateExpression = Nothing
        Me.GridViewSummaryItem3.FormatString = "Gesamt: {0:C2}"
        Me.GridViewSummaryItem3.Name = "Rechnungsbetrag"
        Me.RadGridView19.MasterTemplate.SummaryRowsTop.Clear()
        Me.RadGridView19.MasterTemplate.SummaryRowsTop.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {Me.GridViewSummaryItem3}))
        Me.RadGridView19.MasterTemplate.ViewDefinition = Me.TableViewDefinition2
        Me.RadGridView19.Name = "RadGridView19"
        Me.RadGridView19.RightToLeft = System.Windows.Forms.RightToLeft.No
        ' This size lasts only until the layout block further down sets the height from height1
        ' and the location to 0,0; the width of 1425 matches that block.
        Me.RadGridView19.Size = New System.Drawing.Size(1425, 81)
        Me.RadGridView19.TabIndex = 103
        Me.RadGridView19.TabStop = False

        ' Like the donation query and unlike the contact query, this one filters on KontaktID, so
        ' every registration of the contact is loaded, newest registration first.
        VeranstaltungsteilnehmerabfrageTableAdapter2.SelectCommand = New Devart.Data.MySql.MySqlCommand("SELECT Anmeldedatum, Bemerkungen, Vorname, Name, Veranstaltung, Beginn, Ende, KursNr, Anr_Titel, KontaktID, RENR, Teilnahmebesch_am, VeranstaltungsID, ID FROM Veranstaltungsteilnehmerabfrage where KontaktID=:id ORDER BY Anmeldedatum DESC", oleConn1)
        VeranstaltungsteilnehmerabfrageTableAdapter2.SelectCommand.Parameters.AddWithValue("id", MainForm1.Kontaktbearbeitung)
        ' Filled by table name; the binding source below names the same table as its DataMember.
        VeranstaltungsteilnehmerabfrageTableAdapter2.Fill(PeldatecDataSet11, "veranstaltungsteilnehmerabfrage")
        VeranstaltungsteilnehmerabfrageBindingSource2.DataMember = "veranstaltungsteilnehmerabfrage"
        VeranstaltungsteilnehmerabfrageBindingSource2.DataSource = PeldatecDataSet11
        ' Grid 1 is configured next and bound to this binding source, so this filter must be
        ' cleared before the grid reads its rows.
        VeranstaltungsteilnehmerabfrageBindingSource2.Filter = Nothing

        'RadGridView1
        Me.RadGridView1.AutoSizeRows = True
        ' Same configuration pattern as grid 19. After Clear, grid 1 has exactly fourteen data
        ' columns, and the command columns added later are moved by index on that count.
        Me.RadGridView1.BackColor = System.Drawing.Color.White
        Me.RadGridView1.ColumnChooserSortOrder = Telerik.WinControls.UI.RadSortOrder.Ascending
        Me.RadGridView1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView1.ForeColor = System.Drawing.Color.Black
        Me.RadGridView1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView1.Location = New System.Drawing.Point(3, 62)
        ' Read-only like grid 19; edits and documents for a registration go through the command
        ' columns.
        Me.RadGridView1.MasterTemplate.AllowEditRow = False
        Me.GridViewTextBoxColumn1.EnableExpressionEditor = False
        Me.GridViewTextBoxColumn1.FieldName = "KursNr"
        Me.GridViewTextBoxColumn1.HeaderText = "Kurs-Nr."
        Me.GridViewTextBoxColumn1.IsAutoGenerated = True
        Me.GridViewTextBoxColumn1.Name = "KursNr"
        Me.GridViewTextBoxColumn1.Width = 120
        Me.GridViewTextBoxColumn2.EnableExpressionEditor = False
        Me.GridViewTextBoxColumn2.FieldName = "Veranstaltung"
        Me.GridViewTextBoxColumn2.HeaderText = "Veranstaltung"
        Me.GridViewTextBoxColumn2.IsAutoGenerated = True
        Me.GridViewTextBoxColumn2.Name = "Veranstaltung"
        Me.GridViewTextBoxColumn2.Width = 250
        Me.GridViewDateTimeColumn1.EnableExpressionEditor = False
        Me.GridViewDateTimeColumn1.FieldName = "Beginn"
        Me.GridViewDateTimeColumn1.FormatString = "{0:dd.MM.yyyy}"
        Me.GridViewDateTimeColumn1.HeaderText = "Beginn"
        Me.GridViewDateTimeColumn1.IsAutoGenerated = True
        Me.GridViewDateTimeColumn1.Name = "Beginn"
        Me.GridViewDateTimeColumn1.Width = 120
        Me.GridViewDateTimeColumn2.EnableExpressionEditor = False
        Me.GridViewDateTimeColumn2.FieldName = "Ende"
        Me.GridViewDateTimeColumn2.FormatString = "{0:dd.MM.yyyy}"
        Me.GridViewDateTimeColumn2.HeaderText = "Ende"
        Me.GridViewDateTimeColumn2.IsAutoGenerated = True
        Me.GridViewDateTimeColumn2.Name = "Ende"
        Me.GridViewDateTimeColumn2.Width = 120
        Me.GridViewDateTimeColumn3.EnableExpressionEditor = False
        Me.GridViewDateTimeColumn3.FieldName = "Anmeldedatum"
        Me.GridViewDateTimeColumn3.FormatString = "{0:dd.MM.yyyy}"
        Me.GridViewDateTimeColumn3.HeaderText = "Anmeldung am"
        Me.GridViewDateTimeColumn3.IsAutoGenerated = True
        Me.GridViewDateTimeColumn3.Name = "Anmeldedatum"
        Me.GridViewDateTimeColumn3.Width = 120
        Me.GridViewDateTimeColumn4.EnableExpressionEditor = False
        Me.GridViewDateTimeColumn4.FieldName = "Teilnahmebesch_am"
        Me.GridViewDateTimeColumn4.FormatString = "{0:dd.MM.yyyy}"
        Me.GridViewDateTimeColumn4.HeaderText = "TN-Besch. am"
        Me.GridViewDateTimeColumn4.IsAutoGenerated = True
        Me.GridViewDateTimeColumn4.Name = "Teilnahmebesch_am"
        Me.GridViewDateTimeColumn4.Width = 120
        Me.GridViewDecimalColumn1.EnableExpressionEditor = False
        Me.GridViewDecimalColumn1.FieldName = "RENR"
        Me.GridViewDecimalColumn1.HeaderText = "Re.-Nr."
        Me.GridViewDecimalColumn1.IsAutoGenerated = True
        Me.GridViewDecimalColumn1.Name = "RENR"
        Me.GridViewDecimalColumn1.Width = 120
        Me.GridViewTextBoxColumn3.EnableExpressionEditor = False
        Me.GridViewTextBoxColumn3.FieldName = "Bemerkungen"
        Me.GridViewTextBoxColumn3.HeaderText = "Bemerkungen"
        Me.GridViewTextBoxColumn3.IsAutoGenerated = True
        Me.GridViewTextBoxColumn3.Name = "Bemerkungen"
        Me.GridViewTextBoxColumn3.Width = 200
        Me.GridViewTextBoxColumn4.EnableExpressionEditor = False
        Me.GridViewTextBoxColumn4.FieldName = "Vorname"
        Me.GridViewTextBoxColumn4.HeaderText = "Vorname"
        Me.GridViewTextBoxColumn4.IsAutoGenerated = True
        ' Hidden columns stay in the column set and count toward the fourteen indexes that the
        ' Move calls further down depend on.
        Me.GridViewTextBoxColumn4.IsVisible = False
        Me.GridViewTextBoxColumn4.Name = "Vorname"
        Me.GridViewTextBoxColumn5.EnableExpressionEditor = False
        Me.GridViewTextBoxColumn5.FieldName = "Name"
        Me.GridViewTextBoxColumn5.HeaderText = "Name"
        Me.GridViewTextBoxColumn5.IsAutoGenerated = True
        Me.GridViewTextBoxColumn5.IsVisible = False
        Me.GridViewTextBoxColumn5.Name = "Name"
        Me.GridViewDecimalColumn2.DataType = GetType(Integer)
        Me.GridViewDecimalColumn2.EnableExpressionEditor = False
        Me.GridViewDecimalColumn2.FieldName = "KontaktID"
        Me.GridViewDecimalColumn2.HeaderText = "KontaktID"
        Me.GridViewDecimalColumn2.IsAutoGenerated = True
        Me.GridViewDecimalColumn2.IsVisible = False
        Me.GridViewDecimalColumn2.Name = "KontaktID"
        Me.GridViewDecimalColumn3.DataType = GetType(Integer)
        Me.GridViewDecimalColumn3.EnableExpressionEditor = False
        Me.GridViewDecimalColumn3.FieldName = "VeranstaltungsID"
        Me.GridViewDecimalColumn3.HeaderText = "VeranstaltungsID"
        Me.GridViewDecimalColumn3.IsAutoGenerated = True
        Me.GridViewDecimalColumn3.IsVisible = False
        Me.GridViewDecimalColumn3.Name = "VeranstaltungsID"
        Me.GridViewTextBoxColumn6.EnableExpressionEditor = False
        Me.GridViewTextBoxColumn6.FieldName = "Anr_Titel"
        Me.GridViewTextBoxColumn6.HeaderText = "Anr_Titel"
        Me.GridViewTextBoxColumn6.IsAutoGenerated = True
        Me.GridViewTextBoxColumn6.IsVisible = False
        Me.GridViewTextBoxColumn6.Name = "Anr_Titel"
        Me.GridViewDecimalColumn4.DataType = GetType(Integer)
        Me.GridViewDecimalColumn4.EnableExpressionEditor = False
        Me.GridViewDecimalColumn4.FieldName = "id"
        Me.GridViewDecimalColumn4.HeaderText = "id"
        Me.GridViewDecimalColumn4.IsAutoGenerated = True
        Me.GridViewDecimalColumn4.IsVisible = False
        Me.GridViewDecimalColumn4.Name = "id"
        ' Clearing then adding the fourteen columns fixes their indexes at 0 to 13, before the
        ' four command columns are appended at 14 to 17.
        Me.RadGridView1.MasterTemplate.Columns.Clear()
        Me.RadGridView1.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {Me.GridViewTextBoxColumn1, Me.GridViewTextBoxColumn2, Me.GridViewDateTimeColumn1, Me.GridViewDateTimeColumn2, Me.GridViewDateTimeColumn3, Me.GridViewDateTimeColumn4, Me.GridViewDecimalColumn1, Me.GridViewTextBoxColumn3, Me.GridViewTextBoxColumn4, Me.GridViewTextBoxColumn5, Me.GridViewDecimalColumn2, Me.GridViewDecimalColumn3, Me.GridViewTextBoxColumn6, Me.GridViewDecimalColumn4})
        Me.RadGridView1.MasterTemplate.DataSource = VeranstaltungsteilnehmerabfrageBindingSource2
        Me.RadGridView1.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView1.MasterTemplate.EnableGrouping = False
        Me.RadGridView1.MasterTemplate.PageSize = 10
        Me.GridViewSummaryItem1.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        Me.GridViewSummaryItem1.AggregateExpression = Nothing
        Me.GridViewSummaryItem1.FormatString = "Gesamt: {0:C2}"
        Me.GridViewSummaryItem1.Name = "Betrag"
        Me.RadGridView1.MasterTemplate.SummaryRowsBottom.Clear()
        Me.RadGridView1.MasterTemplate.SummaryRowsBottom.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {Me.GridViewSummaryItem1}))
        Me.GridViewSummaryItem2.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        Me.GridViewSummaryItem2.AggregateExpression = Nothing
        Me.GridViewSummaryItem2.FormatString = "Gesamt: {0:C2}"
        Me.GridViewSummaryItem2.Name = "Betrag"
        Me.RadGridView1.MasterTemplate.SummaryRowsTop.Clear()
        Me.RadGridView1.MasterTemplate.SummaryRowsTop.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {Me.GridViewSummaryItem2}))
        Me.RadGridView1.MasterTemplate.ViewDefinition = Me.TableViewDefinition1
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView1.ShowGroupPanel = False
        Me.RadGridView1.Size = New System.Drawing.Size(1425, 78)
        Me.RadGridView1.TabIndex = 96
        Me.RadGridView1.TabStop = False

        ' Both tables are filled through their configured commands, with no condition on the
        ' contact here.
        EinrichtungTableAdapter1.Fill(PeldatecDataSet11.einrichtung)
        StatusTableAdapter1.Fill(PeldatecDataSet11.status)
        ' The template path comes from the docpath column of the Konfiguration row named 'Lizenz'.
        ' The name is passed with its quotes, as in every feldreadMySQL call in this method.
        MainForm1.vorlagenpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "docpath")
        ' The three folders are read and created only when documents are not digital; in digital
        ' mode none of these paths is read or created here.
        If MainForm1.docdigital = False Then
            ' CreateDirectory also creates any missing parent folders. An empty docpath makes
            ' Exists return False and CreateDirectory throw, which ends the load at this point.
            If System.IO.Directory.Exists(MainForm1.vorlagenpath) = False Then
                System.IO.Directory.CreateDirectory(MainForm1.vorlagenpath)
            End If
            MainForm1.scanpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Scanpfad'", "docpath")
            ' An empty scan path falls back to the template folder, so both can end up as the same
            ' directory.
            If MainForm1.scanpath = "" Then MainForm1.scanpath = MainForm1.vorlagenpath

            If System.IO.Directory.Exists(MainForm1.scanpath) = False Then
                System.IO.Directory.CreateDirectory(MainForm1.scanpath)
            End If

            ' The attachment folder is read from the Kontaktlink8 row, the same row whose Status
            ' later decides whether the document view opens first.
            MainForm1.anlagenpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "docpath")
            If MainForm1.anlagenpath = "" Then MainForm1.anlagenpath = MainForm1.vorlagenpath
            If System.IO.Directory.Exists(MainForm1.anlagenpath) = False Then
                System.IO.Directory.CreateDirectory(MainForm1.anlagenpath)
            End If
        End If

        ' Headers are set by column index and before the edit column is put at position 0 further
        ' down, so indexes 2 to 6 count only the original columns. Moving this block after that
        ' insert would shift every label by one column.
        If MainForm1.Lizname <> "TORSATEC" Then
            RadGridView17.Columns(2).HeaderText = "Spendenart"
            RadGridView17.Columns(3).HeaderText = "Betrag"
            RadGridView17.Columns(4).HeaderText = "Erste Zahlung"
            RadGridView17.Columns(5).HeaderText = "Nächste Zahlung"
            RadGridView17.Columns(6).HeaderText = "Zahlweise"
        End If
        ' Personal-mode labels and visibility; later edition blocks can change some of these
        ' again, and only the settings no later block touches are final here.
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
        ' RadPanel1 is the only container given a position below the top, at y 478. The panels and
        ' grids sized below all go to 0,0 and start hidden.
        RadPanel1.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height1"))
        RadPanel1.Width = 1425
        RadPanel1.Location = New Point(0, 478)
        RadPanel1.Visible = True
        ' Without digital documents, SplitContainer1 is the document view; with them, RadPanel9
        ' and RadGridView2 are. Only the view matching the mode is sized here.
        If MainForm1.docdigital = False Then
            ' The config text minus 1 is converted numerically by VB before CInt, so a height1 of
            ' "500" gives 499.
            SplitContainer1.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height1") - 1)
            SplitContainer1.Location = New Point(0, 0)
            SplitContainer1.Visible = False
        Else
            RadPanel9.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height1") - 1)
            RadPanel9.Location = New Point(0, 0)
            RadPanel9.Visible = False
            RadGridView2.Visible = False
            RadGridView2.Location = New Point(0, 0)
            RadGridView2.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height1") - 1)
        End If
        ' Grid 1 takes the full content size and starts hidden, like every other view below; one
        ' of them is made visible once the Kontaktlink rows are read.
        RadGridView1.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height1"))
        RadGridView1.Width = 1425
        RadGridView1.Location = New Point(0, 0)
        RadGridView1.Visible = False

        ' Each command column shows only its image, because default text is used but set to empty.
        ' FieldName id makes each command cell carry the row's id value.
        Dim gridColumn1 As New GridViewCommandColumn()
        gridColumn1.Name = "CommandColumn1_3"
        gridColumn1.UseDefaultText = True
        gridColumn1.DefaultText = ""
        ' The image is loaded from the images folder below the program's start folder; a missing
        ' file makes Image.FromFile throw and stops the load here.
        gridColumn1.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
        gridColumn1.TextAlignment = ContentAlignment.MiddleCenter
        gridColumn1.ImageAlignment = ContentAlignment.MiddleCenter
        gridColumn1.FieldName = "id"
        gridColumn1.HeaderText = "Ändern"
        gridColumn1.Width = 50

        Me.RadGridView1.MasterTemplate.Columns.Add(gridColumn1)

        Dim gridColumn2 As New GridViewCommandColumn()
        gridColumn2.Name = "CommandColumn1_2"
        gridColumn2.UseDefaultText = True
        gridColumn2.DefaultText = ""
        gridColumn2.Image = Image.FromFile(Application.StartupPath & "/images/invoice_euro.png")
        gridColumn2.TextAlignment = ContentAlignment.MiddleCenter
        gridColumn2.ImageAlignment = ContentAlignment.MiddleCenter
        gridColumn2.FieldName = "id"
        gridColumn2.HeaderText = "RE"
        gridColumn2.Width = 50

        Me.RadGridView1.MasterTemplate.Columns.Add(gridColumn2)

        Dim gridColumn3 As New GridViewCommandColumn()
        gridColumn3.Name = "CommandColumn1_1"
        gridColumn3.UseDefaultText = True
        gridColumn3.DefaultText = ""
        gridColumn3.Image = Image.FromFile(Application.StartupPath & "/images/users_meeting.png")
        gridColumn3.TextAlignment = ContentAlignment.MiddleCenter
        gridColumn3.ImageAlignment = ContentAlignment.MiddleCenter
        gridColumn3.FieldName = "id"
        gridColumn3.HeaderText = "AN"
        gridColumn3.Width = 50

        Me.RadGridView1.MasterTemplate.Columns.Add(gridColumn3)

        Dim gridColumn4 As New GridViewCommandColumn()
        gridColumn4.Name = "CommandColumn1_0"
        gridColumn4.UseDefaultText = True
        gridColumn4.DefaultText = ""
        gridColumn4.Image = Image.FromFile(Application.StartupPath & "/images/graduation_hat2.png")
        gridColumn4.TextAlignment = ContentAlignment.MiddleCenter
        gridColumn4.ImageAlignment = ContentAlignment.MiddleCenter
        gridColumn4.FieldName = "id"
        gridColumn4.HeaderText = "TN"
        gridColumn4.Width = 50

        Me.RadGridView1.MasterTemplate.Columns.Add(gridColumn4)
        ' The four command columns arrive at indexes 14 to 17 and are moved to 0 to 3 in the order
        ' they were added, so the grid shows Ändern, RE, AN and TN before KursNr. Adding a data
        ' column to the range above would move them to the wrong place.
        Me.RadGridView1.MasterTemplate.Columns.Move(14, 0)
        Me.RadGridView1.MasterTemplate.Columns.Move(15, 1)
        Me.RadGridView1.MasterTemplate.Columns.Move(16, 2)
        Me.RadGridView1.MasterTemplate.Columns.Move(17, 3)

        ' Attached only after all command columns exist; the handler gets the clicks of all four
        ' command columns of grid 1.
        AddHandler RadGridView1.CommandCellClick, AddressOf RadGridView1_CommandCellClick
        ' Both donation panels and their navigators start hidden; the Kontaktlink2 check further
        ' down shows one of the two, depending on the Personal mode.
        RadPanel2.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height1"))
        RadPanel2.Width = 1425
        RadPanel2.Location = New Point(0, 0)
        RadPanel2.Visible = False
        RadBindingNavigator2.Visible = False

        RadPanel3.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height1"))
        RadPanel3.Width = 1425
        RadPanel3.Location = New Point(0, 0)
        RadPanel3.Visible = False
        RadBindingNavigator3.Visible = False


        ' The command bar strip is hidden on every load, whatever the edition or configuration.
        CommandBarStripElement1.Visibility = ElementVisibility.Hidden

        ' Grids 17 and 18 get the same full-size, hidden layout and one edit column each.
        RadGridView17.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height1"))
        RadGridView17.Width = 1425
        RadGridView17.Location = New Point(0, 0)
        RadGridView17.Visible = False
        Dim gridColumn28 As New GridViewCommandColumn()
        gridColumn28.Name = "CommandColumn17_1"
        gridColumn28.UseDefaultText = True
        gridColumn28.DefaultText = ""
        gridColumn28.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
        gridColumn28.TextAlignment = ContentAlignment.MiddleCenter
        gridColumn28.ImageAlignment = ContentAlignment.MiddleCenter
        gridColumn28.FieldName = "id"
        gridColumn28.HeaderText = "Ändern"
        gridColumn28.Width = 50

        RadGridView17.MasterTemplate.Columns.Add(gridColumn28)
        ' Moving from Count - 1 to 0 puts the new edit column first however many columns the grid
        ' already has.
        RadGridView17.MasterTemplate.Columns.Move(RadGridView17.MasterTemplate.Columns.Count - 1, 0)

        RadGridView18.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height1"))
        RadGridView18.Width = 1425
        RadGridView18.Location = New Point(0, 0)
        RadGridView18.Visible = False
        Dim gridColumn29 As New GridViewCommandColumn()
        gridColumn29.Name = "CommandColumn18_1"
        gridColumn29.UseDefaultText = True
        gridColumn29.DefaultText = ""
        gridColumn29.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
        gridColumn29.TextAlignment = ContentAlignment.MiddleCenter
        gridColumn29.ImageAlignment = ContentAlignment.MiddleCenter
        gridColumn29.FieldName = "id"
        gridColumn29.HeaderText = "Ändern"
        gridColumn29.Width = 50

        RadGridView18.MasterTemplate.Columns.Add(gridColumn29)
        RadGridView18.MasterTemplate.Columns.Move(RadGridView18.MasterTemplate.Columns.Count - 1, 0)

        ' Overrides the location and size set in the configuration block above, so grid 19 sits at
        ' 0,0 with the common height.
        RadGridView19.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height1"))
        RadGridView19.Width = 1425
        RadGridView19.Location = New Point(0, 0)
        RadGridView19.Visible = False
        Dim gridColumn44 As New GridViewCommandColumn()
        gridColumn44.Name = "CommandColumn19_0"
        gridColumn44.UseDefaultText = True
        gridColumn44.DefaultText = ""
        gridColumn44.Image = Image.FromFile(Application.StartupPath & "/images/delivery_note.png")
        gridColumn44.TextAlignment = ContentAlignment.MiddleCenter
        gridColumn44.ImageAlignment = ContentAlignment.MiddleCenter
        ' All four command columns of grid 19 bind RENR, so a click carries the invoice number of
        ' its row rather than a row id.
        gridColumn44.FieldName = "RENR"
        ' RENVEREL and BDPFAKT label this column "AN", all other editions "LS". ASH then hides it
        ' in the next block.
        If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
            gridColumn44.HeaderText = "AN"
            ' Only the header changes; the RENR column keeps its field name and its place in the
            ' sort order.
            RadGridView19.MasterTemplate.Columns("RENR").HeaderText = "Agb./Re.-Nr"
        Else
            gridColumn44.HeaderText = "LS"
        End If
        If MainForm1.Lizname = "ASH" Then
            gridColumn44.IsVisible = False
            RadGridView19.MasterTemplate.Columns("RENR").HeaderText = "Re.-Nr"
        End If
        ' These two blocks only change form fields, not gridColumn44, so sitting between its setup
        ' and its insertion does not affect the grid.
        If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
            RadLabel19.Visible = False
            RadLabel20.Visible = False
            RadLabel21.Visible = False
            Angeh_Name.Visible = False
            Auswahl1.Visible = False
            CuraPatNr.Visible = False
            RadDropDownList2.Visible = False
        End If
        ' The same field set is hidden for these editions as for RENVEREL and BDPFAKT above.
        If MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Or MainForm1.Lizname = "BDPSPENDE" Then
            RadLabel19.Visible = False
            RadLabel20.Visible = False
            RadLabel21.Visible = False
            Angeh_Name.Visible = False
            Auswahl1.Visible = False
            CuraPatNr.Visible = False
            RadDropDownList2.Visible = False
        End If

        ' For ASH the column is hidden above but still added, so it still takes index 10 for the
        ' moves below.
        gridColumn44.Width = 50

        ' Lands at index 10, right after the ten data columns.
        RadGridView19.MasterTemplate.Columns.Add(gridColumn44)

        Dim gridColumn45 As New GridViewCommandColumn()
        gridColumn45.Name = "CommandColumn19_1"
        gridColumn45.UseDefaultText = True
        gridColumn45.DefaultText = ""
        gridColumn45.Image = Image.FromFile(Application.StartupPath & "/images/invoice_euro.png")
        gridColumn45.TextAlignment = ContentAlignment.MiddleCenter
        gridColumn45.ImageAlignment = ContentAlignment.MiddleCenter
        gridColumn45.FieldName = "RENR"
        gridColumn45.HeaderText = "RE"
        gridColumn45.Width = 50
        RadGridView19.MasterTemplate.Columns.Add(gridColumn45)

        Dim gridColumn47 As New GridViewCommandColumn()
        gridColumn47.Name = "CommandColumn19_2"
        gridColumn47.UseDefaultText = True
        gridColumn47.DefaultText = ""
        gridColumn47.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
        gridColumn47.TextAlignment = ContentAlignment.MiddleCenter
        gridColumn47.ImageAlignment = ContentAlignment.MiddleCenter
        gridColumn47.FieldName = "RENR"
        gridColumn47.HeaderText = "Ändern"
        gridColumn47.Width = 50
        RadGridView19.MasterTemplate.Columns.Add(gridColumn47)

        Dim gridColumn46 As New GridViewCommandColumn()
        gridColumn46.Name = "CommandColumn19_3"
        gridColumn46.UseDefaultText = True
        gridColumn46.DefaultText = ""
        gridColumn46.Image = Image.FromFile(Application.StartupPath & "/images/data_copy.png")
        gridColumn46.TextAlignment = ContentAlignment.MiddleCenter
        gridColumn46.ImageAlignment = ContentAlignment.MiddleCenter
        gridColumn46.FieldName = "RENR"
        gridColumn46.HeaderText = "Dupl."
        gridColumn46.Width = 50
        ' The RE, Ändern and Dupl. columns land at indexes 11, 12 and 13.
        RadGridView19.MasterTemplate.Columns.Add(gridColumn46)

        ' Each Move takes the column now at the given index to position 1. LS goes to 1, then RE
        ' goes in front of it, then Ändern, giving KontaktID, Ändern, RE, LS or AN, Datum and so
        ' on, with Dupl. left last at index 13.
        RadGridView19.MasterTemplate.Columns.Move(10, 1)
        RadGridView19.MasterTemplate.Columns.Move(11, 1)
        RadGridView19.MasterTemplate.Columns.Move(12, 1)

        ' Attached after the columns are in place; the handler receives clicks from all four
        ' command columns of grid 19.
        AddHandler RadGridView19.CommandCellClick, AddressOf RadGridView19_CommandCellClick

        ' Grids 3 and 4 get the same full-size, hidden layout and an edit column moved to the
        ' front.
        RadGridView3.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height1"))
        RadGridView3.Width = 1425
        RadGridView3.Location = New Point(0, 0)
        RadGridView3.Visible = False
        Dim gridColumn5 As New GridViewCommandColumn()
        gridColumn5.Name = "CommandColumn3_1"
        gridColumn5.UseDefaultText = True
        gridColumn5.DefaultText = ""
        gridColumn5.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
        gridColumn5.TextAlignment = ContentAlignment.MiddleCenter
        gridColumn5.ImageAlignment = ContentAlignment.MiddleCenter
        gridColumn5.FieldName = "id"
        gridColumn5.HeaderText = "Ändern"
        gridColumn5.Width = 50

        Me.RadGridView3.MasterTemplate.Columns.Add(gridColumn5)
        Me.RadGridView3.MasterTemplate.Columns.Move(RadGridView3.MasterTemplate.Columns.Count - 1, 0)

        RadGridView4.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height1"))
        RadGridView4.Width = 1425
        RadGridView4.Location = New Point(0, 0)
        RadGridView4.Visible = False
        Dim gridColumn6 As New GridViewCommandColumn()
        gridColumn6.Name = "CommandColumn4_1"
        gridColumn6.UseDefaultText = True
        gridColumn6.DefaultText = ""
        gridColumn6.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
        gridColumn6.TextAlignment = ContentAlignment.MiddleCenter
        gridColumn6.ImageAlignment = ContentAlignment.MiddleCenter
        gridColumn6.FieldName = "id"
        gridColumn6.HeaderText = "Ändern"
        gridColumn6.Width = 50

        Me.RadGridView4.MasterTemplate.Columns.Add(gridColumn6)
        Me.RadGridView4.MasterTemplate.Columns.Move(RadGridView4.MasterTemplate.Columns.Count - 1, 0)

        ' BestFitColumns runs after the columns are hidden, so widths are fitted to the visible
        ' columns only. Row editing is switched on for this grid in these editions, while the
        ' other grids stay read-only.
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
            ' The edit icon is aligned to the top of its cell, in line with the wrapped
            ' Sonstige_Merkmale text, instead of sitting in the middle.
            gridColumn6.TextAlignment = ContentAlignment.TopCenter
            gridColumn6.ImageAlignment = ContentAlignment.TopCenter
        End If
        ' The license alias is trimmed and upper-cased before the comparison, while the FormName
        ' alias must equal "Spendenmanagement" exactly, including case.
        If Trim(UCase(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt"))) = "FENSADEX" Or oDBClasses.feldreadMySQL("Konfiguration", "Name", "'FormName'", "Alias_Inhalt") = "Spendenmanagement" Then
            RadGridView4.MasterTemplate.Columns("Vat_id").IsVisible = False
            RadGridView4.MasterTemplate.Columns("KontaktNr_NAV").IsVisible = False
            RadGridView4.MasterTemplate.Columns("Zeitung").IsVisible = False
            RadGridView4.MasterTemplate.Columns("Landesverband").HeaderText = "Kategorie 1"
            RadGridView4.MasterTemplate.Columns("Arbeitskreis").HeaderText = "Kategorie 2"
        End If
        ' Runs after the Personal block above, so for ASH and PELDATEC Zeitung is shown even in
        ' the Personal edition.
        If MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Then
            RadGridView4.MasterTemplate.Columns("KontaktNr_NAV").IsVisible = False
            RadGridView4.MasterTemplate.Columns("Zeitung").IsVisible = True
            RadGridView4.MasterTemplate.Columns("Landesverband").HeaderText = "Kategorie 1"
            RadGridView4.MasterTemplate.Columns("Arbeitskreis").HeaderText = "Kategorie 2"
            RadGridView4.BestFitColumns()
            RadGridView4.AllowEditRow = True
            RadGridView4.Columns("Sonstige_Merkmale").WrapText = True
            gridColumn6.TextAlignment = ContentAlignment.TopCenter
            gridColumn6.ImageAlignment = ContentAlignment.TopCenter
        End If
        ' Runs after every edition block, so in the Personal mode the Vat_id column is shown as
        ' "Führerschein" even where an edition block hid it above.
        If MainForm1.Personal Then
            RadGridView4.Columns("Vat_id").IsVisible = True
            RadGridView4.MasterTemplate.Columns("Vat_Id").HeaderText = "Führerschein"
        End If
        ' The background of every grid shows as silver wherever rows do not fill the grid.
        RadGridView1.GridViewElement.BackColor = Color.Silver
        RadGridView3.GridViewElement.BackColor = Color.Silver
        RadGridView4.GridViewElement.BackColor = Color.Silver
        RadGridView17.GridViewElement.BackColor = Color.Silver
        RadGridView18.GridViewElement.BackColor = Color.Silver
        RadGridView19.GridViewElement.BackColor = Color.Silver

        ' The ElseIf chain checks Kontaktlink1 to Kontaktlink8 in order and stops at the first one
        ' whose Status is "aktiv", so i1 never exceeds 1 and only that link's view becomes
        ' visible. With links 1 and 2 inactive and links 3 and 5 active, only grid 17 is shown.
        Dim i1 As Integer = 0
        If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink1'", "Status") = "aktiv" Then
            i1 += 1
            If i1 = 1 Then RadGridView1.Visible = True
        ElseIf oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink2'", "Status") = "aktiv" Then
            ' Link 2 shows the donation panel outside the Personal mode and the personnel panel in
            ' it, hiding the other panel and its navigator.
            If MainForm1.Personal = False Then
                i1 += 1
                If i1 = 1 Then
                    RadPanel2.Visible = True
                    RadBindingNavigator2.Visible = True
                    RadPanel3.Visible = False
                    RadBindingNavigator3.Visible = False
                End If
            Else
                i1 += 1
                If i1 = 1 Then
                    RadPanel3.Visible = True
                    RadBindingNavigator3.Visible = True
                    RadPanel2.Visible = False
                    RadBindingNavigator2.Visible = False
                End If
            End If
        ElseIf oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink3'", "Status") = "aktiv" Then
            i1 += 1
            If i1 = 1 Then RadGridView17.Visible = True
        ElseIf oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink4'", "Status") = "aktiv" Then
            i1 += 1
            If i1 = 1 Then RadGridView18.Visible = True
        ElseIf oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink5'", "Status") = "aktiv" Then
            i1 += 1
            If i1 = 1 Then RadGridView19.Visible = True
        ElseIf oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink6'", "Status") = "aktiv" Then
            i1 += 1
            If i1 = 1 Then RadGridView3.Visible = True
        ElseIf oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink7'", "Status") = "aktiv" Then
            i1 += 1
            If i1 = 1 Then RadGridView4.Visible = True
        ElseIf oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "Status") = "aktiv" Then
            i1 += 1
            If i1 = 1 Then
                If MainForm1.docdigital = False Then
                    SplitContainer1.Visible = True
                Else
                    RadPanel9.Visible = True
                    RadGridView2.Visible = True
                End If
            End If
        End If
        ' Filters the binding source, not the table. A contact whose Status is neither "aktiv" nor
        ' "gesperrt" stays in kontaktliste but is not shown, and the navigator counts 0.
        KontaktlisteBindingSource2.Filter = " Status='aktiv' or Status='gesperrt' "
        RadBindingNavigator1.BindingSource = KontaktlisteBindingSource2
        ' CountItemFormat shows the total after the position, so a single contact reads "von 1".
        RadBindingNavigator1.CountItemFormat = "von {0}"
        RadBindingNavigator1.Refresh()
        ' Called after the status filter is set, so the contact fields are bound to the filtered
        ' list, and the donation fields then to their own binding source.
        Feld_DataBindings(Datafields, Field_Tablebindings, KontaktlisteBindingSource2)
        RadBindingNavigator2.BindingSource = SpendenBindingSource2
        RadBindingNavigator2.CountItemFormat = "von {0}"
        RadBindingNavigator2.Refresh()
        Feld_DataBindings2(Datafields2, Field_Tablebindings2, SpendenBindingSource2)


        ' LastMenuItem1 is 0 here unless something run in between changed it. Then each
        ' Kontaktlink row sets up its menu item and the first active one is clicked; otherwise
        ' only the stored item is clicked.
        If MainForm1.LastMenuItem1 = 0 Then
            i1 = 0
            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink1'", "Status") = "aktiv" Then
                ' The visible menu text is the Alias_Inhalt of the Kontaktlink row, so the
                ' configuration names each link.
                RadMenuItem6.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink1'", "Alias_Inhalt")
                RadMenuItem6.Enabled = True
                RadMenuItem6.Visibility = ElementVisibility.Visible
                i1 += 1
                ' i1 is reset to 0 above and grows with each active link, so only the first active
                ' item in the order 1 to 8 is clicked, the same link whose view the ElseIf chain
                ' made visible. Its click handler runs during the load.
                If i1 = 1 And MainForm1.LastMenuItem1 = 0 Then
                    RadMenuItem6.PerformClick()
                End If
            Else
                ' Inactive links are collapsed, so they take no space in the menu, but stay
                ' enabled.
                RadMenuItem6.Enabled = True
                RadMenuItem6.Visibility = ElementVisibility.Collapsed
            End If
            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink2'", "Status") = "aktiv" Then
                RadMenuItem7.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink2'", "Alias_Inhalt")
                RadMenuItem7.Enabled = True
                RadMenuItem7.Visibility = ElementVisibility.Visible
                i1 += 1
                If i1 = 1 And MainForm1.LastMenuItem1 = 0 Then
                    RadMenuItem7.PerformClick()
                End If
            Else
                RadMenuItem7.Enabled = True
                RadMenuItem7.Visibility = ElementVisibility.Collapsed
            End If
            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink3'", "Status") = "aktiv" Then
                RadMenuItem8.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink3'", "Alias_Inhalt")
                RadMenuItem8.Enabled = True
                RadMenuItem8.Visibility = ElementVisibility.Visible
                i1 += 1
                If i1 = 1 And MainForm1.LastMenuItem1 = 0 Then
                    RadMenuItem8.PerformClick()
                End If
            Else
                RadMenuItem8.Enabled = True
                RadMenuItem8.Visibility = ElementVisibility.Collapsed
            End If
            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink4'", "Status") = "aktiv" Then
                RadMenuItem9.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink4'", "Alias_Inhalt")
                RadMenuItem9.Enabled = True
                RadMenuItem9.Visibility = ElementVisibility.Visible
                i1 += 1
                If i1 = 1 And MainForm1.LastMenuItem1 = 0 Then
                    RadMenuItem9.PerformClick()
                End If
            Else
                RadMenuItem9.Enabled = True
                RadMenuItem9.Visibility = ElementVisibility.Collapsed
            End If
            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink5'", "Status") = "aktiv" Then
                RadMenuItem10.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink5'", "Alias_Inhalt")
                RadMenuItem10.Enabled = True
                RadMenuItem10.Visibility = ElementVisibility.Visible
                i1 += 1
                If i1 = 1 And MainForm1.LastMenuItem1 = 0 Then
                    RadMenuItem10.PerformClick()
                End If
            Else
                RadMenuItem10.Enabled = True
                RadMenuItem10.Visibility = ElementVisibility.Collapsed
            End If
            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink6'", "Status") = "aktiv" Then
                RadMenuItem1.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink6'", "Alias_Inhalt")
                RadMenuItem1.Enabled = True
                RadMenuItem1.Visibility = ElementVisibility.Visible
                i1 += 1
                If i1 = 1 And MainForm1.LastMenuItem1 = 0 Then
                    RadMenuItem1.PerformClick()
                End If
            Else
                RadMenuItem1.Enabled = True
                RadMenuItem1.Visibility = ElementVisibility.Collapsed
            End If
            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink7'", "Status") = "aktiv" Then
                RadMenuItem2.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink7'", "Alias_Inhalt")
                RadMenuItem2.Enabled = True
                RadMenuItem2.Visibility = ElementVisibility.Visible
                i1 += 1
                If i1 = 1 And MainForm1.LastMenuItem1 = 0 Then
                    RadMenuItem2.PerformClick()
                End If
            Else
                RadMenuItem2.Enabled = True
                RadMenuItem2.Visibility = ElementVisibility.Collapsed
            End If
            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "Status") = "aktiv" Then
                RadMenuItem3.Text = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "Alias_Inhalt")
                RadMenuItem3.Enabled = True
                RadMenuItem3.Visibility = ElementVisibility.Visible
                i1 += 1
                If i1 = 1 And MainForm1.LastMenuItem1 = 0 Then
                    RadMenuItem3.PerformClick()
                End If
            Else
                RadMenuItem3.Enabled = True
                RadMenuItem3.Visibility = ElementVisibility.Collapsed
            End If
        Else
            ' The stored number names the menu item, not the link: 6 to 10 stand for Kontaktlink1
            ' to Kontaktlink5 and 1 to 3 for Kontaktlink6 to Kontaktlink8. A stored 8 clicks
            ' RadMenuItem8, the item of Kontaktlink3.
            If MainForm1.LastMenuItem1 = 6 Then RadMenuItem6.PerformClick()
            If MainForm1.LastMenuItem1 = 7 Then RadMenuItem7.PerformClick()
            If MainForm1.LastMenuItem1 = 8 Then RadMenuItem8.PerformClick()
            If MainForm1.LastMenuItem1 = 9 Then RadMenuItem9.PerformClick()
            If MainForm1.LastMenuItem1 = 10 Then RadMenuItem10.PerformClick()
            If MainForm1.LastMenuItem1 = 1 Then RadMenuItem1.PerformClick()
            If MainForm1.LastMenuItem1 = 2 Then RadMenuItem2.PerformClick()
            If MainForm1.LastMenuItem1 = 3 Then RadMenuItem3.PerformClick()

        End If
        ' Runs after the edition blocks above, so these TORSATEC labels are final.
        If MainForm1.Lizname = "TORSATEC" Then
            ' For TORSATEC, both labels get new texts, and the third label is emptied instead of
            ' hidden.
            RadLabel19.Text = "Mgl.-Nr."
            RadLabel20.Text = "Kontakt-Art"
            RadLabel21.Text = ""
            RadDropDownList2.Visible = False
            RadDropDownList2.Enabled = True
            RadDropDownList2.Visible = False
        End If
        ' The picture box's context menu is switched on only after the rest of the form is loaded.
        RadPictureBox1.ContextMenuEnabled = True
        ' The form is made fully opaque only at the end of loading.
        Me.Opacity = 1.0
        ' Resets the wait cursor set at the start; the form shows the normal cursor once all data
        ' and views are in place.
        Me.Cursor = Cursors.Default
    End Sub

End Class
