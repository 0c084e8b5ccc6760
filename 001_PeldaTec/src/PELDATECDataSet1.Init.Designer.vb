Partial Public Class PELDATECDataSet1
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tablearchiv = CType(MyBase.Tables("archiv"),archivDataTable)
        If (initTable = true) Then
            If (Not (Me.tablearchiv) Is Nothing) Then
                Me.tablearchiv.InitVars
            End If
        End If
        Me.tableartikel = CType(MyBase.Tables("artikel"),artikelDataTable)
        If (initTable = true) Then
            If (Not (Me.tableartikel) Is Nothing) Then
                Me.tableartikel.InitVars
            End If
        End If
        Me.tableartikelimport = CType(MyBase.Tables("artikelimport"),artikelimportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableartikelimport) Is Nothing) Then
                Me.tableartikelimport.InitVars
            End If
        End If
        Me.tableausbildung = CType(MyBase.Tables("ausbildung"),ausbildungDataTable)
        If (initTable = true) Then
            If (Not (Me.tableausbildung) Is Nothing) Then
                Me.tableausbildung.InitVars
            End If
        End If
        Me.tablebankdaten = CType(MyBase.Tables("bankdaten"),bankdatenDataTable)
        If (initTable = true) Then
            If (Not (Me.tablebankdaten) Is Nothing) Then
                Me.tablebankdaten.InitVars
            End If
        End If
        Me.tablebenutzerfilter = CType(MyBase.Tables("benutzerfilter"),benutzerfilterDataTable)
        If (initTable = true) Then
            If (Not (Me.tablebenutzerfilter) Is Nothing) Then
                Me.tablebenutzerfilter.InitVars
            End If
        End If
        Me.tablebenutzerverwaltung = CType(MyBase.Tables("benutzerverwaltung"),benutzerverwaltungDataTable)
        If (initTable = true) Then
            If (Not (Me.tablebenutzerverwaltung) Is Nothing) Then
                Me.tablebenutzerverwaltung.InitVars
            End If
        End If
        Me.tablebereiche = CType(MyBase.Tables("bereiche"),bereicheDataTable)
        If (initTable = true) Then
            If (Not (Me.tablebereiche) Is Nothing) Then
                Me.tablebereiche.InitVars
            End If
        End If
        Me.tablecontent = CType(MyBase.Tables("content"),contentDataTable)
        If (initTable = true) Then
            If (Not (Me.tablecontent) Is Nothing) Then
                Me.tablecontent.InitVars
            End If
        End If
        Me.tabledokumente = CType(MyBase.Tables("dokumente"),dokumenteDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledokumente) Is Nothing) Then
                Me.tabledokumente.InitVars
            End If
        End If
        Me.tableeinrichtung = CType(MyBase.Tables("einrichtung"),einrichtungDataTable)
        If (initTable = true) Then
            If (Not (Me.tableeinrichtung) Is Nothing) Then
                Me.tableeinrichtung.InitVars
            End If
        End If
        Me.tablekampagnen = CType(MyBase.Tables("kampagnen"),kampagnenDataTable)
        If (initTable = true) Then
            If (Not (Me.tablekampagnen) Is Nothing) Then
                Me.tablekampagnen.InitVars
            End If
        End If
        Me.tablekategorie = CType(MyBase.Tables("kategorie"),kategorieDataTable)
        If (initTable = true) Then
            If (Not (Me.tablekategorie) Is Nothing) Then
                Me.tablekategorie.InitVars
            End If
        End If
        Me.tablekonfiguration = CType(MyBase.Tables("konfiguration"),konfigurationDataTable)
        If (initTable = true) Then
            If (Not (Me.tablekonfiguration) Is Nothing) Then
                Me.tablekonfiguration.InitVars
            End If
        End If
        Me.tablelastimport = CType(MyBase.Tables("lastimport"),lastimportDataTable)
        If (initTable = true) Then
            If (Not (Me.tablelastimport) Is Nothing) Then
                Me.tablelastimport.InitVars
            End If
        End If
        Me.tablemitgliedsbeitraege = CType(MyBase.Tables("mitgliedsbeitraege"),mitgliedsbeitraegeDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemitgliedsbeitraege) Is Nothing) Then
                Me.tablemitgliedsbeitraege.InitVars
            End If
        End If
        Me.tablerechnungen = CType(MyBase.Tables("rechnungen"),rechnungenDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerechnungen) Is Nothing) Then
                Me.tablerechnungen.InitVars
            End If
        End If
        Me.tablespenden = CType(MyBase.Tables("spenden"),spendenDataTable)
        If (initTable = true) Then
            If (Not (Me.tablespenden) Is Nothing) Then
                Me.tablespenden.InitVars
            End If
        End If
        Me.tablespendenart = CType(MyBase.Tables("spendenart"),spendenartDataTable)
        If (initTable = true) Then
            If (Not (Me.tablespendenart) Is Nothing) Then
                Me.tablespendenart.InitVars
            End If
        End If
        Me.tablespendenzweck = CType(MyBase.Tables("spendenzweck"),spendenzweckDataTable)
        If (initTable = true) Then
            If (Not (Me.tablespendenzweck) Is Nothing) Then
                Me.tablespendenzweck.InitVars
            End If
        End If
        Me.tablestatus = CType(MyBase.Tables("status"),statusDataTable)
        If (initTable = true) Then
            If (Not (Me.tablestatus) Is Nothing) Then
                Me.tablestatus.InitVars
            End If
        End If
        Me.tabletabellenmanager = CType(MyBase.Tables("tabellenmanager"),tabellenmanagerDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabellenmanager) Is Nothing) Then
                Me.tabletabellenmanager.InitVars
            End If
        End If
        Me.tableveranstaltungen = CType(MyBase.Tables("veranstaltungen"),veranstaltungenDataTable)
        If (initTable = true) Then
            If (Not (Me.tableveranstaltungen) Is Nothing) Then
                Me.tableveranstaltungen.InitVars
            End If
        End If
        Me.tableveranstaltungsteilnehmer = CType(MyBase.Tables("veranstaltungsteilnehmer"),veranstaltungsteilnehmerDataTable)
        If (initTable = true) Then
            If (Not (Me.tableveranstaltungsteilnehmer) Is Nothing) Then
                Me.tableveranstaltungsteilnehmer.InitVars
            End If
        End If
        Me.tableverwaltung = CType(MyBase.Tables("verwaltung"),verwaltungDataTable)
        If (initTable = true) Then
            If (Not (Me.tableverwaltung) Is Nothing) Then
                Me.tableverwaltung.InitVars
            End If
        End If
        Me.tablezahlungsmethode = CType(MyBase.Tables("zahlungsmethode"),zahlungsmethodeDataTable)
        If (initTable = true) Then
            If (Not (Me.tablezahlungsmethode) Is Nothing) Then
                Me.tablezahlungsmethode.InitVars
            End If
        End If
        Me.tablezugriffsbeschraenkungen = CType(MyBase.Tables("zugriffsbeschraenkungen"),zugriffsbeschraenkungenDataTable)
        If (initTable = true) Then
            If (Not (Me.tablezugriffsbeschraenkungen) Is Nothing) Then
                Me.tablezugriffsbeschraenkungen.InitVars
            End If
        End If
        Me.tableadressen = CType(MyBase.Tables("adressen"),adressenDataTable)
        If (initTable = true) Then
            If (Not (Me.tableadressen) Is Nothing) Then
                Me.tableadressen.InitVars
            End If
        End If
        Me.tableallespenderabfrage = CType(MyBase.Tables("allespenderabfrage"),allespenderabfrageDataTable)
        If (initTable = true) Then
            If (Not (Me.tableallespenderabfrage) Is Nothing) Then
                Me.tableallespenderabfrage.InitVars
            End If
        End If
        Me.tableallespenderauswahl = CType(MyBase.Tables("allespenderauswahl"),allespenderauswahlDataTable)
        If (initTable = true) Then
            If (Not (Me.tableallespenderauswahl) Is Nothing) Then
                Me.tableallespenderauswahl.InitVars
            End If
        End If
        Me.tableartikelgruppen = CType(MyBase.Tables("artikelgruppen"),artikelgruppenDataTable)
        If (initTable = true) Then
            If (Not (Me.tableartikelgruppen) Is Nothing) Then
                Me.tableartikelgruppen.InitVars
            End If
        End If
        Me.tableaustrittsliste = CType(MyBase.Tables("austrittsliste"),austrittslisteDataTable)
        If (initTable = true) Then
            If (Not (Me.tableaustrittsliste) Is Nothing) Then
                Me.tableaustrittsliste.InitVars
            End If
        End If
        Me.tablebeitragseinzugsliste = CType(MyBase.Tables("beitragseinzugsliste"),beitragseinzugslisteDataTable)
        If (initTable = true) Then
            If (Not (Me.tablebeitragseinzugsliste) Is Nothing) Then
                Me.tablebeitragseinzugsliste.InitVars
            End If
        End If
        Me.tablebeitragsrechnungsliste = CType(MyBase.Tables("beitragsrechnungsliste"),beitragsrechnungslisteDataTable)
        If (initTable = true) Then
            If (Not (Me.tablebeitragsrechnungsliste) Is Nothing) Then
                Me.tablebeitragsrechnungsliste.InitVars
            End If
        End If
        Me.tabledauerspendenliste = CType(MyBase.Tables("dauerspendenliste"),dauerspendenlisteDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledauerspendenliste) Is Nothing) Then
                Me.tabledauerspendenliste.InitVars
            End If
        End If
        Me.tablefirmenspenderabfrage = CType(MyBase.Tables("firmenspenderabfrage"),firmenspenderabfrageDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefirmenspenderabfrage) Is Nothing) Then
                Me.tablefirmenspenderabfrage.InitVars
            End If
        End If
        Me.tablefirmenspenderauswahl = CType(MyBase.Tables("firmenspenderauswahl"),firmenspenderauswahlDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefirmenspenderauswahl) Is Nothing) Then
                Me.tablefirmenspenderauswahl.InitVars
            End If
        End If
        Me.tableibansuche = CType(MyBase.Tables("ibansuche"),ibansucheDataTable)
        If (initTable = true) Then
            If (Not (Me.tableibansuche) Is Nothing) Then
                Me.tableibansuche.InitVars
            End If
        End If
        Me.tablekontaktsuche = CType(MyBase.Tables("kontaktsuche"),kontaktsucheDataTable)
        If (initTable = true) Then
            If (Not (Me.tablekontaktsuche) Is Nothing) Then
                Me.tablekontaktsuche.InitVars
            End If
        End If
        Me.tablelagerliste = CType(MyBase.Tables("lagerliste"),lagerlisteDataTable)
        If (initTable = true) Then
            If (Not (Me.tablelagerliste) Is Nothing) Then
                Me.tablelagerliste.InitVars
            End If
        End If
        Me.tablemitgliederliste = CType(MyBase.Tables("mitgliederliste"),mitgliederlisteDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemitgliederliste) Is Nothing) Then
                Me.tablemitgliederliste.InitVars
            End If
        End If
        Me.tablerechnungsliste = CType(MyBase.Tables("rechnungsliste"),rechnungslisteDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerechnungsliste) Is Nothing) Then
                Me.tablerechnungsliste.InitVars
            End If
        End If
        Me.tablerechnungsliste1 = CType(MyBase.Tables("rechnungsliste1"),rechnungsliste1DataTable)
        If (initTable = true) Then
            If (Not (Me.tablerechnungsliste1) Is Nothing) Then
                Me.tablerechnungsliste1.InitVars
            End If
        End If
        Me.tablespendenaufrufe = CType(MyBase.Tables("spendenaufrufe"),spendenaufrufeDataTable)
        If (initTable = true) Then
            If (Not (Me.tablespendenaufrufe) Is Nothing) Then
                Me.tablespendenaufrufe.InitVars
            End If
        End If
        Me.tablespendenstatistik = CType(MyBase.Tables("spendenstatistik"),spendenstatistikDataTable)
        If (initTable = true) Then
            If (Not (Me.tablespendenstatistik) Is Nothing) Then
                Me.tablespendenstatistik.InitVars
            End If
        End If
        Me.tablespendenstatistikmonatlich = CType(MyBase.Tables("spendenstatistikmonatlich"),spendenstatistikmonatlichDataTable)
        If (initTable = true) Then
            If (Not (Me.tablespendenstatistikmonatlich) Is Nothing) Then
                Me.tablespendenstatistikmonatlich.InitVars
            End If
        End If
        Me.tablespenderabfrage = CType(MyBase.Tables("spenderabfrage"),spenderabfrageDataTable)
        If (initTable = true) Then
            If (Not (Me.tablespenderabfrage) Is Nothing) Then
                Me.tablespenderabfrage.InitVars
            End If
        End If
        Me.tablespenderauswahl = CType(MyBase.Tables("spenderauswahl"),spenderauswahlDataTable)
        If (initTable = true) Then
            If (Not (Me.tablespenderauswahl) Is Nothing) Then
                Me.tablespenderauswahl.InitVars
            End If
        End If
        Me.tableumsatzstatistik_ausbildung = CType(MyBase.Tables("umsatzstatistik_ausbildung"),umsatzstatistik_ausbildungDataTable)
        If (initTable = true) Then
            If (Not (Me.tableumsatzstatistik_ausbildung) Is Nothing) Then
                Me.tableumsatzstatistik_ausbildung.InitVars
            End If
        End If
        Me.tableveranstaltungsteilnehmerabfrage = CType(MyBase.Tables("veranstaltungsteilnehmerabfrage"),veranstaltungsteilnehmerabfrageDataTable)
        If (initTable = true) Then
            If (Not (Me.tableveranstaltungsteilnehmerabfrage) Is Nothing) Then
                Me.tableveranstaltungsteilnehmerabfrage.InitVars
            End If
        End If
        Me.tableverkaufsstatistik = CType(MyBase.Tables("verkaufsstatistik"),verkaufsstatistikDataTable)
        If (initTable = true) Then
            If (Not (Me.tableverkaufsstatistik) Is Nothing) Then
                Me.tableverkaufsstatistik.InitVars
            End If
        End If
        Me.tablekontaktliste = CType(MyBase.Tables("kontaktliste"),kontaktlisteDataTable)
        If (initTable = true) Then
            If (Not (Me.tablekontaktliste) Is Nothing) Then
                Me.tablekontaktliste.InitVars
            End If
        End If
        Me.tablesonstigedaten = CType(MyBase.Tables("sonstigedaten"),sonstigedatenDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesonstigedaten) Is Nothing) Then
                Me.tablesonstigedaten.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "PELDATECDataSet1"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/PELDATECDataSet1.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablearchiv = New archivDataTable()
        MyBase.Tables.Add(Me.tablearchiv)
        Me.tableartikel = New artikelDataTable()
        MyBase.Tables.Add(Me.tableartikel)
        Me.tableartikelimport = New artikelimportDataTable()
        MyBase.Tables.Add(Me.tableartikelimport)
        Me.tableausbildung = New ausbildungDataTable()
        MyBase.Tables.Add(Me.tableausbildung)
        Me.tablebankdaten = New bankdatenDataTable()
        MyBase.Tables.Add(Me.tablebankdaten)
        Me.tablebenutzerfilter = New benutzerfilterDataTable()
        MyBase.Tables.Add(Me.tablebenutzerfilter)
        Me.tablebenutzerverwaltung = New benutzerverwaltungDataTable()
        MyBase.Tables.Add(Me.tablebenutzerverwaltung)
        Me.tablebereiche = New bereicheDataTable()
        MyBase.Tables.Add(Me.tablebereiche)
        Me.tablecontent = New contentDataTable()
        MyBase.Tables.Add(Me.tablecontent)
        Me.tabledokumente = New dokumenteDataTable()
        MyBase.Tables.Add(Me.tabledokumente)
        Me.tableeinrichtung = New einrichtungDataTable()
        MyBase.Tables.Add(Me.tableeinrichtung)
        Me.tablekampagnen = New kampagnenDataTable()
        MyBase.Tables.Add(Me.tablekampagnen)
        Me.tablekategorie = New kategorieDataTable()
        MyBase.Tables.Add(Me.tablekategorie)
        Me.tablekonfiguration = New konfigurationDataTable()
        MyBase.Tables.Add(Me.tablekonfiguration)
        Me.tablelastimport = New lastimportDataTable()
        MyBase.Tables.Add(Me.tablelastimport)
        Me.tablemitgliedsbeitraege = New mitgliedsbeitraegeDataTable()
        MyBase.Tables.Add(Me.tablemitgliedsbeitraege)
        Me.tablerechnungen = New rechnungenDataTable()
        MyBase.Tables.Add(Me.tablerechnungen)
        Me.tablespenden = New spendenDataTable()
        MyBase.Tables.Add(Me.tablespenden)
        Me.tablespendenart = New spendenartDataTable()
        MyBase.Tables.Add(Me.tablespendenart)
        Me.tablespendenzweck = New spendenzweckDataTable()
        MyBase.Tables.Add(Me.tablespendenzweck)
        Me.tablestatus = New statusDataTable()
        MyBase.Tables.Add(Me.tablestatus)
        Me.tabletabellenmanager = New tabellenmanagerDataTable()
        MyBase.Tables.Add(Me.tabletabellenmanager)
        Me.tableveranstaltungen = New veranstaltungenDataTable()
        MyBase.Tables.Add(Me.tableveranstaltungen)
        Me.tableveranstaltungsteilnehmer = New veranstaltungsteilnehmerDataTable()
        MyBase.Tables.Add(Me.tableveranstaltungsteilnehmer)
        Me.tableverwaltung = New verwaltungDataTable()
        MyBase.Tables.Add(Me.tableverwaltung)
        Me.tablezahlungsmethode = New zahlungsmethodeDataTable()
        MyBase.Tables.Add(Me.tablezahlungsmethode)
        Me.tablezugriffsbeschraenkungen = New zugriffsbeschraenkungenDataTable()
        MyBase.Tables.Add(Me.tablezugriffsbeschraenkungen)
        Me.tableadressen = New adressenDataTable()
        MyBase.Tables.Add(Me.tableadressen)
        Me.tableallespenderabfrage = New allespenderabfrageDataTable()
        MyBase.Tables.Add(Me.tableallespenderabfrage)
        Me.tableallespenderauswahl = New allespenderauswahlDataTable()
        MyBase.Tables.Add(Me.tableallespenderauswahl)
        Me.tableartikelgruppen = New artikelgruppenDataTable()
        MyBase.Tables.Add(Me.tableartikelgruppen)
        Me.tableaustrittsliste = New austrittslisteDataTable()
        MyBase.Tables.Add(Me.tableaustrittsliste)
        Me.tablebeitragseinzugsliste = New beitragseinzugslisteDataTable()
        MyBase.Tables.Add(Me.tablebeitragseinzugsliste)
        Me.tablebeitragsrechnungsliste = New beitragsrechnungslisteDataTable()
        MyBase.Tables.Add(Me.tablebeitragsrechnungsliste)
        Me.tabledauerspendenliste = New dauerspendenlisteDataTable()
        MyBase.Tables.Add(Me.tabledauerspendenliste)
        Me.tablefirmenspenderabfrage = New firmenspenderabfrageDataTable()
        MyBase.Tables.Add(Me.tablefirmenspenderabfrage)
        Me.tablefirmenspenderauswahl = New firmenspenderauswahlDataTable()
        MyBase.Tables.Add(Me.tablefirmenspenderauswahl)
        Me.tableibansuche = New ibansucheDataTable()
        MyBase.Tables.Add(Me.tableibansuche)
        Me.tablekontaktsuche = New kontaktsucheDataTable()
        MyBase.Tables.Add(Me.tablekontaktsuche)
        Me.tablelagerliste = New lagerlisteDataTable()
        MyBase.Tables.Add(Me.tablelagerliste)
        Me.tablemitgliederliste = New mitgliederlisteDataTable()
        MyBase.Tables.Add(Me.tablemitgliederliste)
        Me.tablerechnungsliste = New rechnungslisteDataTable()
        MyBase.Tables.Add(Me.tablerechnungsliste)
        Me.tablerechnungsliste1 = New rechnungsliste1DataTable()
        MyBase.Tables.Add(Me.tablerechnungsliste1)
        Me.tablespendenaufrufe = New spendenaufrufeDataTable()
        MyBase.Tables.Add(Me.tablespendenaufrufe)
        Me.tablespendenstatistik = New spendenstatistikDataTable()
        MyBase.Tables.Add(Me.tablespendenstatistik)
        Me.tablespendenstatistikmonatlich = New spendenstatistikmonatlichDataTable()
        MyBase.Tables.Add(Me.tablespendenstatistikmonatlich)
        Me.tablespenderabfrage = New spenderabfrageDataTable()
        MyBase.Tables.Add(Me.tablespenderabfrage)
        Me.tablespenderauswahl = New spenderauswahlDataTable()
        MyBase.Tables.Add(Me.tablespenderauswahl)
        Me.tableumsatzstatistik_ausbildung = New umsatzstatistik_ausbildungDataTable()
        MyBase.Tables.Add(Me.tableumsatzstatistik_ausbildung)
        Me.tableveranstaltungsteilnehmerabfrage = New veranstaltungsteilnehmerabfrageDataTable()
        MyBase.Tables.Add(Me.tableveranstaltungsteilnehmerabfrage)
        Me.tableverkaufsstatistik = New verkaufsstatistikDataTable()
        MyBase.Tables.Add(Me.tableverkaufsstatistik)
        Me.tablekontaktliste = New kontaktlisteDataTable()
        MyBase.Tables.Add(Me.tablekontaktliste)
        Me.tablesonstigedaten = New sonstigedatenDataTable()
        MyBase.Tables.Add(Me.tablesonstigedaten)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializearchiv() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeartikel() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeartikelimport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeausbildung() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializebankdaten() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializebenutzerfilter() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializebenutzerverwaltung() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializebereiche() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializecontent() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializedokumente() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeeinrichtung() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializekampagnen() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializekategorie() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializekonfiguration() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializelastimport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializemitgliedsbeitraege() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializerechnungen() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializespenden() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializespendenart() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializespendenzweck() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializestatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializetabellenmanager() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeveranstaltungen() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeveranstaltungsteilnehmer() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeverwaltung() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializezahlungsmethode() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializezugriffsbeschraenkungen() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeadressen() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeallespenderabfrage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeallespenderauswahl() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeartikelgruppen() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeaustrittsliste() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializebeitragseinzugsliste() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializebeitragsrechnungsliste() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializedauerspendenliste() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializefirmenspenderabfrage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializefirmenspenderauswahl() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeibansuche() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializekontaktsuche() As Boolean
        Return false
    End Function
    
End Class
