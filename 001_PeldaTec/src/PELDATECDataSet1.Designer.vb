Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("PELDATECDataSet1"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class PELDATECDataSet1
    Inherits Global.System.Data.DataSet
    
    Private tablearchiv As archivDataTable
    
    Private tableartikel As artikelDataTable
    
    Private tableartikelimport As artikelimportDataTable
    
    Private tableausbildung As ausbildungDataTable
    
    Private tablebankdaten As bankdatenDataTable
    
    Private tablebenutzerfilter As benutzerfilterDataTable
    
    Private tablebenutzerverwaltung As benutzerverwaltungDataTable
    
    Private tablebereiche As bereicheDataTable
    
    Private tablecontent As contentDataTable
    
    Private tabledokumente As dokumenteDataTable
    
    Private tableeinrichtung As einrichtungDataTable
    
    Private tablekampagnen As kampagnenDataTable
    
    Private tablekategorie As kategorieDataTable
    
    Private tablekonfiguration As konfigurationDataTable
    
    Private tablelastimport As lastimportDataTable
    
    Private tablemitgliedsbeitraege As mitgliedsbeitraegeDataTable
    
    Private tablerechnungen As rechnungenDataTable
    
    Private tablespenden As spendenDataTable
    
    Private tablespendenart As spendenartDataTable
    
    Private tablespendenzweck As spendenzweckDataTable
    
    Private tablestatus As statusDataTable
    
    Private tabletabellenmanager As tabellenmanagerDataTable
    
    Private tableveranstaltungen As veranstaltungenDataTable
    
    Private tableveranstaltungsteilnehmer As veranstaltungsteilnehmerDataTable
    
    Private tableverwaltung As verwaltungDataTable
    
    Private tablezahlungsmethode As zahlungsmethodeDataTable
    
    Private tablezugriffsbeschraenkungen As zugriffsbeschraenkungenDataTable
    
    Private tableadressen As adressenDataTable
    
    Private tableallespenderabfrage As allespenderabfrageDataTable
    
    Private tableallespenderauswahl As allespenderauswahlDataTable
    
    Private tableartikelgruppen As artikelgruppenDataTable
    
    Private tableaustrittsliste As austrittslisteDataTable
    
    Private tablebeitragseinzugsliste As beitragseinzugslisteDataTable
    
    Private tablebeitragsrechnungsliste As beitragsrechnungslisteDataTable
    
    Private tabledauerspendenliste As dauerspendenlisteDataTable
    
    Private tablefirmenspenderabfrage As firmenspenderabfrageDataTable
    
    Private tablefirmenspenderauswahl As firmenspenderauswahlDataTable
    
    Private tableibansuche As ibansucheDataTable
    
    Private tablekontaktsuche As kontaktsucheDataTable
    
    Private tablelagerliste As lagerlisteDataTable
    
    Private tablemitgliederliste As mitgliederlisteDataTable
    
    Private tablerechnungsliste As rechnungslisteDataTable
    
    Private tablerechnungsliste1 As rechnungsliste1DataTable
    
    Private tablespendenaufrufe As spendenaufrufeDataTable
    
    Private tablespendenstatistik As spendenstatistikDataTable
    
    Private tablespendenstatistikmonatlich As spendenstatistikmonatlichDataTable
    
    Private tablespenderabfrage As spenderabfrageDataTable
    
    Private tablespenderauswahl As spenderauswahlDataTable
    
    Private tableumsatzstatistik_ausbildung As umsatzstatistik_ausbildungDataTable
    
    Private tableveranstaltungsteilnehmerabfrage As veranstaltungsteilnehmerabfrageDataTable
    
    Private tableverkaufsstatistik As verkaufsstatistikDataTable
    
    Private tablekontaktliste As kontaktlisteDataTable
    
    Private tablesonstigedaten As sonstigedatenDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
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
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property archiv() As archivDataTable
        Get
            Return Me.tablearchiv
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property artikel() As artikelDataTable
        Get
            Return Me.tableartikel
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property artikelimport() As artikelimportDataTable
        Get
            Return Me.tableartikelimport
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ausbildung() As ausbildungDataTable
        Get
            Return Me.tableausbildung
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property bankdaten() As bankdatenDataTable
        Get
            Return Me.tablebankdaten
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property benutzerfilter() As benutzerfilterDataTable
        Get
            Return Me.tablebenutzerfilter
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property benutzerverwaltung() As benutzerverwaltungDataTable
        Get
            Return Me.tablebenutzerverwaltung
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property bereiche() As bereicheDataTable
        Get
            Return Me.tablebereiche
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property content() As contentDataTable
        Get
            Return Me.tablecontent
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dokumente() As dokumenteDataTable
        Get
            Return Me.tabledokumente
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property einrichtung() As einrichtungDataTable
        Get
            Return Me.tableeinrichtung
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property kampagnen() As kampagnenDataTable
        Get
            Return Me.tablekampagnen
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property kategorie() As kategorieDataTable
        Get
            Return Me.tablekategorie
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property konfiguration() As konfigurationDataTable
        Get
            Return Me.tablekonfiguration
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property lastimport() As lastimportDataTable
        Get
            Return Me.tablelastimport
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property mitgliedsbeitraege() As mitgliedsbeitraegeDataTable
        Get
            Return Me.tablemitgliedsbeitraege
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rechnungen() As rechnungenDataTable
        Get
            Return Me.tablerechnungen
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property spenden() As spendenDataTable
        Get
            Return Me.tablespenden
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property spendenart() As spendenartDataTable
        Get
            Return Me.tablespendenart
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property spendenzweck() As spendenzweckDataTable
        Get
            Return Me.tablespendenzweck
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property status() As statusDataTable
        Get
            Return Me.tablestatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabellenmanager() As tabellenmanagerDataTable
        Get
            Return Me.tabletabellenmanager
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property veranstaltungen() As veranstaltungenDataTable
        Get
            Return Me.tableveranstaltungen
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property veranstaltungsteilnehmer() As veranstaltungsteilnehmerDataTable
        Get
            Return Me.tableveranstaltungsteilnehmer
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property verwaltung() As verwaltungDataTable
        Get
            Return Me.tableverwaltung
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property zahlungsmethode() As zahlungsmethodeDataTable
        Get
            Return Me.tablezahlungsmethode
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property zugriffsbeschraenkungen() As zugriffsbeschraenkungenDataTable
        Get
            Return Me.tablezugriffsbeschraenkungen
        End Get
    End Property
    
End Class
