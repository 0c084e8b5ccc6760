Partial Public Class PELDATECDataSet1
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property adressen() As adressenDataTable
        Get
            Return Me.tableadressen
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property allespenderabfrage() As allespenderabfrageDataTable
        Get
            Return Me.tableallespenderabfrage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property allespenderauswahl() As allespenderauswahlDataTable
        Get
            Return Me.tableallespenderauswahl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property artikelgruppen() As artikelgruppenDataTable
        Get
            Return Me.tableartikelgruppen
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property austrittsliste() As austrittslisteDataTable
        Get
            Return Me.tableaustrittsliste
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property beitragseinzugsliste() As beitragseinzugslisteDataTable
        Get
            Return Me.tablebeitragseinzugsliste
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property beitragsrechnungsliste() As beitragsrechnungslisteDataTable
        Get
            Return Me.tablebeitragsrechnungsliste
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dauerspendenliste() As dauerspendenlisteDataTable
        Get
            Return Me.tabledauerspendenliste
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property firmenspenderabfrage() As firmenspenderabfrageDataTable
        Get
            Return Me.tablefirmenspenderabfrage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property firmenspenderauswahl() As firmenspenderauswahlDataTable
        Get
            Return Me.tablefirmenspenderauswahl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ibansuche() As ibansucheDataTable
        Get
            Return Me.tableibansuche
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property kontaktsuche() As kontaktsucheDataTable
        Get
            Return Me.tablekontaktsuche
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property lagerliste() As lagerlisteDataTable
        Get
            Return Me.tablelagerliste
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property mitgliederliste() As mitgliederlisteDataTable
        Get
            Return Me.tablemitgliederliste
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rechnungsliste() As rechnungslisteDataTable
        Get
            Return Me.tablerechnungsliste
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rechnungsliste1() As rechnungsliste1DataTable
        Get
            Return Me.tablerechnungsliste1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property spendenaufrufe() As spendenaufrufeDataTable
        Get
            Return Me.tablespendenaufrufe
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property spendenstatistik() As spendenstatistikDataTable
        Get
            Return Me.tablespendenstatistik
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property spendenstatistikmonatlich() As spendenstatistikmonatlichDataTable
        Get
            Return Me.tablespendenstatistikmonatlich
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property spenderabfrage() As spenderabfrageDataTable
        Get
            Return Me.tablespenderabfrage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property spenderauswahl() As spenderauswahlDataTable
        Get
            Return Me.tablespenderauswahl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property umsatzstatistik_ausbildung() As umsatzstatistik_ausbildungDataTable
        Get
            Return Me.tableumsatzstatistik_ausbildung
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property veranstaltungsteilnehmerabfrage() As veranstaltungsteilnehmerabfrageDataTable
        Get
            Return Me.tableveranstaltungsteilnehmerabfrage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property verkaufsstatistik() As verkaufsstatistikDataTable
        Get
            Return Me.tableverkaufsstatistik
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property kontaktliste() As kontaktlisteDataTable
        Get
            Return Me.tablekontaktliste
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sonstigedaten() As sonstigedatenDataTable
        Get
            Return Me.tablesonstigedaten
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As PELDATECDataSet1 = CType(MyBase.Clone,PELDATECDataSet1)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("archiv")) Is Nothing) Then
                MyBase.Tables.Add(New archivDataTable(ds.Tables("archiv")))
            End If
            If (Not (ds.Tables("artikel")) Is Nothing) Then
                MyBase.Tables.Add(New artikelDataTable(ds.Tables("artikel")))
            End If
            If (Not (ds.Tables("artikelimport")) Is Nothing) Then
                MyBase.Tables.Add(New artikelimportDataTable(ds.Tables("artikelimport")))
            End If
            If (Not (ds.Tables("ausbildung")) Is Nothing) Then
                MyBase.Tables.Add(New ausbildungDataTable(ds.Tables("ausbildung")))
            End If
            If (Not (ds.Tables("bankdaten")) Is Nothing) Then
                MyBase.Tables.Add(New bankdatenDataTable(ds.Tables("bankdaten")))
            End If
            If (Not (ds.Tables("benutzerfilter")) Is Nothing) Then
                MyBase.Tables.Add(New benutzerfilterDataTable(ds.Tables("benutzerfilter")))
            End If
            If (Not (ds.Tables("benutzerverwaltung")) Is Nothing) Then
                MyBase.Tables.Add(New benutzerverwaltungDataTable(ds.Tables("benutzerverwaltung")))
            End If
            If (Not (ds.Tables("bereiche")) Is Nothing) Then
                MyBase.Tables.Add(New bereicheDataTable(ds.Tables("bereiche")))
            End If
            If (Not (ds.Tables("content")) Is Nothing) Then
                MyBase.Tables.Add(New contentDataTable(ds.Tables("content")))
            End If
            If (Not (ds.Tables("dokumente")) Is Nothing) Then
                MyBase.Tables.Add(New dokumenteDataTable(ds.Tables("dokumente")))
            End If
            If (Not (ds.Tables("einrichtung")) Is Nothing) Then
                MyBase.Tables.Add(New einrichtungDataTable(ds.Tables("einrichtung")))
            End If
            If (Not (ds.Tables("kampagnen")) Is Nothing) Then
                MyBase.Tables.Add(New kampagnenDataTable(ds.Tables("kampagnen")))
            End If
            If (Not (ds.Tables("kategorie")) Is Nothing) Then
                MyBase.Tables.Add(New kategorieDataTable(ds.Tables("kategorie")))
            End If
            If (Not (ds.Tables("konfiguration")) Is Nothing) Then
                MyBase.Tables.Add(New konfigurationDataTable(ds.Tables("konfiguration")))
            End If
            If (Not (ds.Tables("lastimport")) Is Nothing) Then
                MyBase.Tables.Add(New lastimportDataTable(ds.Tables("lastimport")))
            End If
            If (Not (ds.Tables("mitgliedsbeitraege")) Is Nothing) Then
                MyBase.Tables.Add(New mitgliedsbeitraegeDataTable(ds.Tables("mitgliedsbeitraege")))
            End If
            If (Not (ds.Tables("rechnungen")) Is Nothing) Then
                MyBase.Tables.Add(New rechnungenDataTable(ds.Tables("rechnungen")))
            End If
            If (Not (ds.Tables("spenden")) Is Nothing) Then
                MyBase.Tables.Add(New spendenDataTable(ds.Tables("spenden")))
            End If
            If (Not (ds.Tables("spendenart")) Is Nothing) Then
                MyBase.Tables.Add(New spendenartDataTable(ds.Tables("spendenart")))
            End If
            If (Not (ds.Tables("spendenzweck")) Is Nothing) Then
                MyBase.Tables.Add(New spendenzweckDataTable(ds.Tables("spendenzweck")))
            End If
            If (Not (ds.Tables("status")) Is Nothing) Then
                MyBase.Tables.Add(New statusDataTable(ds.Tables("status")))
            End If
            If (Not (ds.Tables("tabellenmanager")) Is Nothing) Then
                MyBase.Tables.Add(New tabellenmanagerDataTable(ds.Tables("tabellenmanager")))
            End If
            If (Not (ds.Tables("veranstaltungen")) Is Nothing) Then
                MyBase.Tables.Add(New veranstaltungenDataTable(ds.Tables("veranstaltungen")))
            End If
            If (Not (ds.Tables("veranstaltungsteilnehmer")) Is Nothing) Then
                MyBase.Tables.Add(New veranstaltungsteilnehmerDataTable(ds.Tables("veranstaltungsteilnehmer")))
            End If
            If (Not (ds.Tables("verwaltung")) Is Nothing) Then
                MyBase.Tables.Add(New verwaltungDataTable(ds.Tables("verwaltung")))
            End If
            If (Not (ds.Tables("zahlungsmethode")) Is Nothing) Then
                MyBase.Tables.Add(New zahlungsmethodeDataTable(ds.Tables("zahlungsmethode")))
            End If
            If (Not (ds.Tables("zugriffsbeschraenkungen")) Is Nothing) Then
                MyBase.Tables.Add(New zugriffsbeschraenkungenDataTable(ds.Tables("zugriffsbeschraenkungen")))
            End If
            If (Not (ds.Tables("adressen")) Is Nothing) Then
                MyBase.Tables.Add(New adressenDataTable(ds.Tables("adressen")))
            End If
            If (Not (ds.Tables("allespenderabfrage")) Is Nothing) Then
                MyBase.Tables.Add(New allespenderabfrageDataTable(ds.Tables("allespenderabfrage")))
            End If
            If (Not (ds.Tables("allespenderauswahl")) Is Nothing) Then
                MyBase.Tables.Add(New allespenderauswahlDataTable(ds.Tables("allespenderauswahl")))
            End If
            If (Not (ds.Tables("artikelgruppen")) Is Nothing) Then
                MyBase.Tables.Add(New artikelgruppenDataTable(ds.Tables("artikelgruppen")))
            End If
            If (Not (ds.Tables("austrittsliste")) Is Nothing) Then
                MyBase.Tables.Add(New austrittslisteDataTable(ds.Tables("austrittsliste")))
            End If
            If (Not (ds.Tables("beitragseinzugsliste")) Is Nothing) Then
                MyBase.Tables.Add(New beitragseinzugslisteDataTable(ds.Tables("beitragseinzugsliste")))
            End If
            If (Not (ds.Tables("beitragsrechnungsliste")) Is Nothing) Then
                MyBase.Tables.Add(New beitragsrechnungslisteDataTable(ds.Tables("beitragsrechnungsliste")))
            End If
            If (Not (ds.Tables("dauerspendenliste")) Is Nothing) Then
                MyBase.Tables.Add(New dauerspendenlisteDataTable(ds.Tables("dauerspendenliste")))
            End If
            If (Not (ds.Tables("firmenspenderabfrage")) Is Nothing) Then
                MyBase.Tables.Add(New firmenspenderabfrageDataTable(ds.Tables("firmenspenderabfrage")))
            End If
            If (Not (ds.Tables("firmenspenderauswahl")) Is Nothing) Then
                MyBase.Tables.Add(New firmenspenderauswahlDataTable(ds.Tables("firmenspenderauswahl")))
            End If
            If (Not (ds.Tables("ibansuche")) Is Nothing) Then
                MyBase.Tables.Add(New ibansucheDataTable(ds.Tables("ibansuche")))
            End If
            If (Not (ds.Tables("kontaktsuche")) Is Nothing) Then
                MyBase.Tables.Add(New kontaktsucheDataTable(ds.Tables("kontaktsuche")))
            End If
            If (Not (ds.Tables("lagerliste")) Is Nothing) Then
                MyBase.Tables.Add(New lagerlisteDataTable(ds.Tables("lagerliste")))
            End If
            If (Not (ds.Tables("mitgliederliste")) Is Nothing) Then
                MyBase.Tables.Add(New mitgliederlisteDataTable(ds.Tables("mitgliederliste")))
            End If
            If (Not (ds.Tables("rechnungsliste")) Is Nothing) Then
                MyBase.Tables.Add(New rechnungslisteDataTable(ds.Tables("rechnungsliste")))
            End If
            If (Not (ds.Tables("rechnungsliste1")) Is Nothing) Then
                MyBase.Tables.Add(New rechnungsliste1DataTable(ds.Tables("rechnungsliste1")))
            End If
            If (Not (ds.Tables("spendenaufrufe")) Is Nothing) Then
                MyBase.Tables.Add(New spendenaufrufeDataTable(ds.Tables("spendenaufrufe")))
            End If
            If (Not (ds.Tables("spendenstatistik")) Is Nothing) Then
                MyBase.Tables.Add(New spendenstatistikDataTable(ds.Tables("spendenstatistik")))
            End If
            If (Not (ds.Tables("spendenstatistikmonatlich")) Is Nothing) Then
                MyBase.Tables.Add(New spendenstatistikmonatlichDataTable(ds.Tables("spendenstatistikmonatlich")))
            End If
            If (Not (ds.Tables("spenderabfrage")) Is Nothing) Then
                MyBase.Tables.Add(New spenderabfrageDataTable(ds.Tables("spenderabfrage")))
            End If
            If (Not (ds.Tables("spenderauswahl")) Is Nothing) Then
                MyBase.Tables.Add(New spenderauswahlDataTable(ds.Tables("spenderauswahl")))
            End If
            If (Not (ds.Tables("umsatzstatistik_ausbildung")) Is Nothing) Then
                MyBase.Tables.Add(New umsatzstatistik_ausbildungDataTable(ds.Tables("umsatzstatistik_ausbildung")))
            End If
            If (Not (ds.Tables("veranstaltungsteilnehmerabfrage")) Is Nothing) Then
                MyBase.Tables.Add(New veranstaltungsteilnehmerabfrageDataTable(ds.Tables("veranstaltungsteilnehmerabfrage")))
            End If
            If (Not (ds.Tables("verkaufsstatistik")) Is Nothing) Then
                MyBase.Tables.Add(New verkaufsstatistikDataTable(ds.Tables("verkaufsstatistik")))
            End If
            If (Not (ds.Tables("kontaktliste")) Is Nothing) Then
                MyBase.Tables.Add(New kontaktlisteDataTable(ds.Tables("kontaktliste")))
            End If
            If (Not (ds.Tables("sonstigedaten")) Is Nothing) Then
                MyBase.Tables.Add(New sonstigedatenDataTable(ds.Tables("sonstigedaten")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
End Class
