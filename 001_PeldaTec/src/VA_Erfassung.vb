Imports Devart.Data.MySql
Imports Telerik.WinControls.UI
Imports Telerik.WinControls

''' <summary>
''' Lets the user record invoice lines for a course participant. On load it makes sure the
''' participant record has an invoice number, writes the course line and any bundle lines for a new
''' number, then binds the grid to that invoice's Rechnungen rows. ArtHinzu adds further course
''' articles in the same way. Grid edits recompute amounts and are written back through
''' UID_DataGridView2MySQL. dataTable1, the adapter fields and oleConn1 are shared by every reload
''' of the grid.
''' </summary>
Public Class VA_Erfassung
    ''' <summary>
    ''' Helper used for every single-field read, SQL execution and grid, dataset or combobox load in
    ''' this form.
    ''' </summary>
    Private oDBClasses As DBClasses = New DBClasses
    ''' <summary>
    ''' Opened in Load after the invoice number is settled, passed to the grid and combobox loaders,
    ''' and disposed in VA_Erfassung_Disposed.
    ''' </summary>
    Private oleConn1 As MySqlConnection 'MySql Datenbank 
    Private strSQL4 As String
    ''' <summary>
    ''' Course number plus course title, at most 100 characters, written into the Projekt column of
    ''' every line inserted here; when it is empty, ArtHinzu reads it back from an existing
    ''' Rechnungen row of the current invoice.
    ''' </summary>
    Private Projektname As String
    Private strSQL1 As String
    ''' <summary>
    ''' Status text filled by the loader calls and shown in Label1; it is reset to "" before loads.
    ''' </summary>
    Private DS_Counttext1 As String
    ''' <summary>
    ''' The adapter, dataset, table and command builder are handed to every Load_RadDatagridMySql
    ''' call, so dataTable1 always holds the grid's current rows; its row count drives default
    ''' position numbers and its first row supplies the invoice date.
    ''' </summary>
    Private dtCmd1 As MySqlDataAdapter = New MySqlDataAdapter
    Private dtSet1 As DataSet = New DataSet
    Private dataTable1 As DataTable = New DataTable
    Private cbldr1 As New MySqlCommandBuilder
    ''' <summary>
    ''' Column defaults for Rechnungen as rows of name, value and .NET type name, passed to
    ''' UID_DataGridView2MySQL; indices run 0..50 by 0..2, and only rows 0 to 17 are filled in Load.
    ''' </summary>
    Dim defaultdata(50, 2) As String

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Settles the invoice number first, then builds the connection, contact labels, invoice grid,
    ''' course combobox and price-group dropdown; an error message during the new-number steps ends
    ''' the handler before any of that setup runs.
    ''' </summary>
    Private Sub VA_Erfassung_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim TextFont As New Font("Segoe UI Semibold", 11.25)


        'Übergabeparameter aus "RECHNUNG" holen
        Dim AktRechnungsnr As String

        ' Cleared so that ArtHinzu can tell whether the project text still has to be fetched from
        ' the database.
        Projektname = ""
        ' On entry MainForm1.AktReNr holds the id of the Veranstaltungsteilnehmer record, not an
        ' invoice number; it is used as that id in the lookups below and is replaced by the
        ' invoice number later.
        AktRechnungsnr = MainForm1.AktReNr
        Dim AktRENR As String = oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "id", AktRechnungsnr, "RENR")
        Dim KursNr As String = oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "id", AktRechnungsnr, "KursNr")
        Dim Patnr As String = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "CuraPatNr")
        If Patnr = "" Then Patnr = "0"
        ' An empty or "0" RENR on the participant record means no invoice exists yet, so a new
        ' number is allocated and the invoice lines are created.
        If AktRENR = "" Or AktRENR = "0" Then
            'Keine Rechnungsnr vorhanden ergo neue zuweisen
            DS_Counttext1 = ""
            strSQL1 = "SELECT * from Verwaltung WHERE ID=1 "
            Call oDBClasses.Load_TabledataMySql(strSQL1, dataTable1, oleConn1, DS_Counttext1)
            ' The running invoice counter lives in column RNR of the Verwaltung row with ID 1.
            Dim RNr As Integer = Int(dataTable1.Rows(0).Item("RNR").ToString)
            'neue Rechnungsnr ausrechnen
            RNr = RNr + 1
            ' This first value is always overwritten by the year-month prefix below.
            Dim EXTRNr As String = Trim(RNr)
            ' The prefix is the last two digits of the year followed by a two-digit month; for
            ' example, month 3 gives "03" and month 11 gives "11".
            If Month(Now) < 10 Then
                EXTRNr = Strings.Right(Year(Now), 2) & "0" & Month(Now)
            Else
                EXTRNr = Strings.Right(Year(Now), 2) & Month(Now)
            End If
            ' The counter is padded to four digits: 7 becomes "0007", 42 becomes "0042" and 512
            ' becomes "0512"; above 999 only the last four digits are kept, so 12345 gives "2345".
            If RNr <= 9 Then
                EXTRNr = EXTRNr & "000" & RNr
            End If
            If RNr > 9 And RNr <= 99 Then
                EXTRNr = EXTRNr & "00" & RNr
            End If
            If RNr > 99 And RNr <= 999 Then
                EXTRNr = EXTRNr & "0" & RNr
            End If
            If RNr > 999 Then
                EXTRNr = EXTRNr & Strings.Right(RNr, 4)
            End If
            'neue Rechnungsnr in Veraltung
            strSQL1 = "UPDATE Verwaltung SET RNR=" & RNr & " WHERE ID=1 "
            Dim tmpExecErrorMsg1 As String = oDBClasses.ExecSQLSQLMySql(strSQL1)
            If Not tmpExecErrorMsg1 = "" Then
                Me.Cursor = Cursors.Default
                RadMessageBox.Show(tmpExecErrorMsg1, "Information")
                Exit Sub
            End If
            'neue ReNr In VA-Teilnehmerabfrage eintragen
            strSQL1 = "UPDATE Veranstaltungsteilnehmer SET RENR=" & EXTRNr & " WHERE ID= " & AktRechnungsnr
            tmpExecErrorMsg1 = oDBClasses.ExecSQLSQLMySql(strSQL1)
            If Not tmpExecErrorMsg1 = "" Then
                Me.Cursor = Cursors.Default
                RadMessageBox.Show(tmpExecErrorMsg1, "Information")
                Exit Sub
            End If
            'Hauptdaten der Rechnung eintragen
            'Veranstaltungsdaten holen
            dataTable1 = New DataTable
            DS_Counttext1 = ""
            Dim Vnetto As Double = 0.0
            ' Price data comes from the Veranstaltungen row whose KursNr equals the participant's
            ' course; the key is passed already quoted.
            Vnetto = oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & KursNr & "'", "Nettobetrag")
            Dim VBrutto As Double
            VBrutto = oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & KursNr & "'", "Nettobetrag")
            Dim VMwst As Double = 0
            VMwst = oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & KursNr & "'", "MWST")
            Dim Veranstext As String = "" 'Verwendungsart spezifischer Text, aktuell keiner
            Dim VSumnetto As Double = 0.0
            ' The quantity is fixed at 1 here. Gross equals net plus net times MWST/100, so a net
            ' of 100 at 19 gives 119.
            VSumnetto = Vnetto * 1
            Dim VSumBrutto As Double = 0.0
            VSumBrutto = VSumnetto + (VSumnetto * VMwst / 100)
            Dim MGL As String
            ' An "aktiv" membership status puts "MGL" into the Preisgruppe column of the lines
            ' written below.
            Dim Vmglg As String = oDBClasses.feldreadMySQL("Mitgliedsbeitraege", "KontaktID", "'" & MainForm1.KontaktNr & "'", "Status")
            If Vmglg = "aktiv" Then
                MGL = "MGL"
            Else
                MGL = ""
            End If
            ' The course line itself always gets position 10000 on a new invoice.
            Dim PosNRUTF8 As Integer = 10000


            ' From here on AktReNr carries the invoice number, which all later inserts and grid
            ' queries filter on.
            MainForm1.AktReNr = EXTRNr 'neue Rechnungsnr. bei MainForm registrieren
            Projektname = KursNr & " " & oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & KursNr & "'", "Veranstaltung")
            ' Trimmed to 100 characters before it is stored in the Projekt column.
            If Len(Projektname) > 100 Then
                Projektname = Strings.Left(Projektname, 100)
            End If
            ' Parameters bind in argument order: :p1 is CuraPatNr into MGLNr_alt, :p4 the course
            ' number into Artikel-Nr, :p6/:p7 title and description, :p8 the empty text into
            ' Einheit, :p9 to :p12 prices, :p13 the price group and :p14 the invoice number again
            ' into ANR; Anzahl is the literal 1.
            strSQL1 = "INSERT RECHNUNGEN (KontaktID,MGLNr_alt,RENR,PosNR,`Artikel-Nr`,Datum,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe,Bezahlt,Bezahlt_am,ANR,Projekt) VALUES(:p0,:p1,:p2,:p3,:p4,:p5,:p6,:p7,:p8,1,:p9,:p10,:p11,:p12,:p13,Null,0,:p14,:p15)"
            ' The line date is the first ten characters of the current date-time string, converted
            ' by Datum_english; the course number gets a trailing space in Artikel-Nr.
            Dim tmpExecErrorMsg2 As String = oDBClasses.ExecSQLSQLMySqlParams(strSQL1, MainForm1.KontaktNr, oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "CuraPatNr"), MainForm1.AktReNr, PosNRUTF8, KursNr & " ", oDBClasses.Datum_english(Strings.Left(Now, 10)), oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & KursNr & "'", "Veranstaltung"), oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & KursNr & "'", "Beschreibung"), Veranstext, Vnetto, VMwst, VSumnetto, VSumBrutto, MGL, MainForm1.AktReNr, Projektname)
            If Not tmpExecErrorMsg2 = "" Then
                RadMessageBox.Show(tmpExecErrorMsg2, "Information")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            RENR.Text = EXTRNr
            RENR.Refresh()
            'VA-Bundles prüfen
            Dim abfragestr As String = "Select * from Bundles where BundleNr='" & KursNr & "'" + " AND " + "Status='aktiv'"
            Dim abfragestr1 As String
            Dim ds1 As DataSet = New DataSet
            oDBClasses.Load_DatasetMySQL(abfragestr, ds1)
            ' The empty branches mean that a missing result table or zero bundle rows simply add
            ' no lines.
            If (ds1.Tables.Count = 0) Then
            Else
                Dim dt1 As DataTable = ds1.Tables(0)
                Dim i1 As Integer = dt1.Rows.Count
                Dim drow As DataRow
                If dt1.Rows.Count = 0 Then
                Else
                    ' cz goes 10, then jumps 20 to 30, then 40, 50 and so on. With base 10000 the
                    ' header lands at 10010, the first component at 10020, the second at 10030 and
                    ' the third at 10040, so the jump keeps the second component from colliding
                    ' with the first.
                    Dim cz As Integer = 0
                    For Each drow In dt1.Rows
                        cz = cz + 10
                        If cz = 20 Then
                            cz = 30
                        End If
                        Dim Bundle As String = drow("BundleArtikel").ToString
                        VMwst = oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & KursNr & "'", "MWST")
                        Veranstext = ""
                        Vmglg = oDBClasses.feldreadMySQL("Mitgliedsbeitraege", "KontaktID", "'" & MainForm1.KontaktNr & "'", "Status")
                        If Vmglg = "aktiv" Then
                            MGL = "MGL"
                        Else
                            MGL = ""
                        End If
                        ' The base is recomputed for every bundle row, either from the PosNR box
                        ' or from the row count of dataTable1, which is not reloaded inside the
                        ' loop, so every offset applies to the same base.
                        If PosNR.Text = "" Then
                            PosNRUTF8 = (dataTable1.Rows.Count + 1) * 10000
                        Else
                            PosNRUTF8 = CType(PosNR.Text, Integer)
                        End If
                        ' Only the first bundle row writes a header line with Artikel-Nr '0', the
                        ' text "bestehend aus:" plus a dash line, zero price, net and gross, and
                        ' the course's MWST; Anzahl comes from the Menge box, which must hold a
                        ' number for CType to succeed.
                        If cz = 10 Then
                            PosNRUTF8 = PosNRUTF8 + cz
                            abfragestr1 = "INSERT RECHNUNGEN (KontaktID,MGLNr_alt,RENR,PosNR,`Artikel-Nr`,Datum,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe,Bezahlt,Bezahlt_am,ANR,Projekt) VALUES(:p0,:p1,:p2,:p3,'0',:p4," & _
                      "'bestehend aus: " & vbLf & "---------------------------','',:p5,:p6," & _
                      "0.0,:p7,0.0,0.0,:p8" & _
                      ",Null,0,:p9,:p10)"
                            tmpExecErrorMsg2 = oDBClasses.ExecSQLSQLMySqlParams(abfragestr1, MainForm1.KontaktNr, oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "CuraPatNr"), MainForm1.AktReNr, PosNRUTF8, oDBClasses.Datum_english(Strings.Left(Now, 10)), Veranstext, CType(Trim(Me.Menge.Text), Double), VMwst, MGL, MainForm1.AktReNr, Projektname)
                            If Not tmpExecErrorMsg2 = "" Then
                                RadMessageBox.Show(tmpExecErrorMsg2, "Information")
                                Me.Cursor = Cursors.Default
                                Exit Sub
                            End If
                        End If
                        'standart rein schreiben
                        PosNRUTF8 = PosNRUTF8 + cz
                        ' Each component line takes its article number, title and description from
                        ' the bundle article's own Veranstaltungen row, while Einzelpreis, MWST,
                        ' Nettobetrag and Bruttobetrag are all the literal 0.0.
                        abfragestr1 = "INSERT RECHNUNGEN (KontaktID,MGLNr_alt,RENR,PosNR,`Artikel-Nr`,Datum,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe,Bezahlt,Bezahlt_am,ANR,Projekt) VALUES(:p0,:p1,:p2,:p3,:p4,:p5,:p6,:p7,:p8,:p9" & _
                  "," & "0.0,0.0,0.0,0.0,:p10,Null,0,:p11,:p12)"
                        tmpExecErrorMsg2 = oDBClasses.ExecSQLSQLMySqlParams(abfragestr1, MainForm1.KontaktNr, oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "CuraPatNr"), MainForm1.AktReNr, PosNRUTF8, Bundle, oDBClasses.Datum_english(Strings.Left(Now, 10)), oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & Bundle & "'", "Veranstaltung"), oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & Bundle & "'", "Beschreibung"), Veranstext, CType(Trim(Me.Menge.Text), Double), MGL, MainForm1.AktReNr, Projektname)
                        If Not tmpExecErrorMsg2 = "" Then
                            RadMessageBox.Show(tmpExecErrorMsg2, "Information")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    Next
                End If
            End If



            ' Shows the freshly written lines of the new invoice, ordered by position number.
            strSQL1 = "SELECT * FROM Rechnungen Where KontaktID=" & MainForm1.KontaktNr & " AND RENR=" & Trim(EXTRNr) & " " & "ORDER BY PosNR"
            Call oDBClasses.Load_RadDatagridMySql(strSQL1, DataGridView1, dataTable1, dtSet1, oleConn1, dtCmd1, DS_Counttext1, cbldr1, RechnungenBindingSource)
            DataGridView1.Refresh()
        Else
            'vorhandene Rechnungsnr übernehmen
            RENR.Text = oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "id", AktRechnungsnr, "RENR")
            RENR.Refresh()
            'zentrales Rechnungsformular eintragen
            MainForm1.AktReNr = RENR.Text
        End If

        ' Every cell of the 51 by 3 defaults table is blanked before the first 18 rows are filled.
        Dim mcol As Integer = 0
        Dim i As Integer = 0
        'Defaultwerte eintragen (Tabelle Rechnungen)

        Do
            Do
                defaultdata(i, mcol) = ""
                mcol = mcol + 1
            Loop Until mcol > 2
            mcol = 0
            i = i + 1
        Loop Until i > 50
        ' Column name, default value and type name for each Rechnungen column; the decimal
        ' defaults use a comma as the separator, and Bezahlt_am defaults to Nothing.
        defaultdata(0, 0) = "id" : defaultdata(0, 1) = "0" : defaultdata(0, 2) = "System.Int32"
        defaultdata(1, 0) = "KontaktID" : defaultdata(1, 1) = MainForm1.KontaktNr : defaultdata(1, 2) = "System.Int32"
        defaultdata(2, 0) = "MGLNr" : defaultdata(2, 1) = "0" : defaultdata(2, 2) = "System.Int32"
        defaultdata(3, 0) = "RENR" : defaultdata(3, 1) = "0" : defaultdata(3, 2) = "System.Int32"
        defaultdata(4, 0) = "PosNR" : defaultdata(4, 1) = "0" : defaultdata(4, 2) = "System.Int32"
        defaultdata(5, 0) = "Artikel-Nr" : defaultdata(5, 1) = "" : defaultdata(5, 2) = "System.String"
        defaultdata(6, 0) = "Datum" : defaultdata(6, 1) = Now() : defaultdata(6, 2) = "System.DateTime"
        defaultdata(7, 0) = "Artikeltext" : defaultdata(7, 1) = "" : defaultdata(7, 2) = "System.String"
        defaultdata(8, 0) = "Artikeltext2" : defaultdata(8, 1) = "" : defaultdata(8, 2) = "System.String"
        defaultdata(9, 0) = "Einheit" : defaultdata(9, 1) = "" : defaultdata(9, 2) = "System.String"
        defaultdata(10, 0) = "Anzahl" : defaultdata(10, 1) = "0,00" : defaultdata(10, 2) = "System.Single"
        defaultdata(11, 0) = "Einzelpreis" : defaultdata(11, 1) = "0,0000" : defaultdata(11, 2) = "System.Single"
        defaultdata(12, 0) = "MWST" : defaultdata(12, 1) = "0,0000" : defaultdata(12, 2) = "System.Single"
        defaultdata(13, 0) = "Nettobetrag" : defaultdata(13, 1) = "0,0000" : defaultdata(13, 2) = "System.Single"
        defaultdata(14, 0) = "Bruttobetrag" : defaultdata(14, 1) = "0,0000" : defaultdata(14, 2) = "System.Single"
        defaultdata(15, 0) = "Preisgruppe" : defaultdata(15, 1) = "" : defaultdata(15, 2) = "System.String"
        defaultdata(16, 0) = "Bezahlt" : defaultdata(16, 1) = "0" : defaultdata(16, 2) = "System.Boolean"
        defaultdata(17, 0) = "Bezahlt_am" : defaultdata(17, 1) = Nothing : defaultdata(17, 2) = "System.DateTime"
        'Connection öffnen
        oleConn1 = Nothing
        ' The settings connection string holds the placeholders XXX, YYY, ZZZ and PPP, which are
        ' replaced by the server name, database name, port and password held by LoginForm1.
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()
        ' The grid is bound to the same binding source that Load_RadDatagridMySql fills.
        DataGridView1.DataSource = RechnungenBindingSource
        ' The header labels show the contact id and the contact's CuraPatNr; the same CuraPatNr
        ' text is used as MGLNr_alt by ArtHinzu.
        RadLabel8.Text = MainForm1.KontaktNr
        RadLabel8.Refresh()
        RadLabel9.Text = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "CuraPatNr")
        RadLabel9.Refresh()
        'Kontaktname aus Kontaktdaten holen
        Dim KontaktName As String
        ' First name and surname are used; if both are blank, the company name and its addition
        ' are shown on two lines instead.
        KontaktName = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Vorname") & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Name")
        If Trim(KontaktName) = "" Then KontaktName = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma") & vbCrLf & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma_Zusatz")
        ' Shows as "(name, PLZ Ort)".
        RadLabel5.Text = "(" & KontaktName & ", " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "PLZ") & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Ort") & ")"
        RadLabel5.Refresh()
        'Lade Tabelle
        DS_Counttext1 = ""
        ' Both the new-number branch and the existing-number branch end up here, loading the
        ' contact's lines for the current invoice number.
        strSQL1 = "SELECT * FROM Rechnungen Where KontaktID=" & MainForm1.KontaktNr & " AND RENR=" & Trim(MainForm1.AktReNr) & " " & "ORDER BY PosNR"
        Call oDBClasses.Load_RadDatagridMySql(strSQL1, DataGridView1, dataTable1, dtSet1, oleConn1, dtCmd1, DS_Counttext1, cbldr1, RechnungenBindingSource)
        ' Uses today's date text when the invoice has no lines, otherwise the Datum of the first
        ' row (lowest PosNR); ArtHinzu uses this label as the date for every line it adds.
        If dataTable1.Rows.Count = 0 Then
            RadLabel10.Text = Strings.Left(Now, 10)
        Else
            RadLabel10.Text = Strings.Left(Trim(dataTable1.Rows(0).Item("Datum").ToString), 10)
        End If
        RadLabel10.Refresh()

        Label1.Text = DS_Counttext1
        Label1.Refresh()

        'ComboBox mit KursNr füllen
        strSQL4 = "SELECT KursNr, Concat_WS(' ',LTRIM_ORACLE(RTRIM_ORACLE(KursNr)),'-',Veranstaltung) AS KursCode FROM Veranstaltungen ORDER BY KursNr,Veranstaltung"
        Call oDBClasses.Load_ComboboxMySQL(strSQL4, Artikel_Nr, oleConn1, "KursCode", "KursNr")
        ' Suggestions match anywhere in the text; no item is selected, and a prompt is shown until
        ' the user picks a course.
        Artikel_Nr.DropDownListElement.AutoCompleteSuggest.SuggestMode = Telerik.WinControls.UI.SuggestMode.Contains
        Artikel_Nr.DropDownListElement.Font = TextFont
        Artikel_Nr.SelectedIndex = -1
        Artikel_Nr.Text = "--- Bitte auswählen ---"


        ' Item 0 is preselected for an active membership and item 1 otherwise; ArtHinzu compares
        ' the selected text with "Mitglied".
        RadDropDownList1.SelectedIndex = -1
        Dim MGLn As String = oDBClasses.feldreadMySQL("Mitgliedsbeitraege", "KontaktID", "'" & MainForm1.KontaktNr & "'", "Status")
        If MGLn = "aktiv" Then
            RadDropDownList1.Items(0).Selected = True

        Else
            RadDropDownList1.Items(1).Selected = True
        End If
        RadDropDownList1.Refresh()

    End Sub

    ''' <summary>
    ''' Keeps the amounts of the current row in step when Anzahl, Einzelpreis or MWST changes, and
    ''' saves and reorders the invoice when PosNR changes.
    ''' </summary>
    Private Sub DataGridView1_RowsChanged(sender As System.Object, e As GridViewCollectionChangedEventArgs) Handles DataGridView1.RowsChanged
        If CType(e, Telerik.WinControls.Data.NotifyCollectionChangedEventArgs).Action = Telerik.WinControls.Data.NotifyCollectionChangedAction.ItemChanged Then
            If (CType(e, Telerik.WinControls.Data.NotifyCollectionChangedEventArgs).PropertyName = "Anzahl" Or CType(e, Telerik.WinControls.Data.NotifyCollectionChangedEventArgs).PropertyName = "Einzelpreis" Or CType(e, Telerik.WinControls.Data.NotifyCollectionChangedEventArgs).PropertyName = "MWST") Then
                ' Net equals quantity times unit price and gross adds MWST percent: 2 × 50 = 100
                ' net, and at 19 the gross is 119. If writing these two cells raises this event
                ' again, their property names match neither branch.
                DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("Nettobetrag").Value = DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("Anzahl").Value * DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("Einzelpreis").Value
                DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("Bruttobetrag").Value = DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("Nettobetrag").Value + (DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("Nettobetrag").Value * DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("MWST").Value / 100)
                DataGridView1.Refresh()
            End If
            If (CType(e, Telerik.WinControls.Data.NotifyCollectionChangedEventArgs).PropertyName = "PosNR") Then
                ' A changed position number is written to Rechnungen using the column defaults,
                ' then the grid is reloaded so the row moves to its new sorted place.
                Dim ErrorMsg1 As String = oDBClasses.UID_DataGridView2MySQL("Rechnungen", RENR, "RENR", dataTable1, defaultdata, DS_Counttext1, "I", "id", "id")
                If Not ErrorMsg1 = "" Then
                    RadMessageBox.Show(ErrorMsg1, "Information")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                strSQL1 = "SELECT * FROM Rechnungen Where KontaktID=" & MainForm1.KontaktNr & " AND RENR=" & Trim(MainForm1.AktReNr) & " " & "ORDER BY PosNR"
                Call oDBClasses.Load_RadDatagridMySql(strSQL1, DataGridView1, dataTable1, dtSet1, oleConn1, dtCmd1, DS_Counttext1, cbldr1, RechnungenBindingSource)
                DataGridView1.Refresh()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Relabels the Today and Clear buttons of the grid's calendar drop-down in German whenever a
    ''' date cell is edited.
    ''' </summary>
    Private Sub GridView_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Dim dateTimeEditor As RadDateTimeEditor = TryCast(Me.DataGridView1.ActiveEditor, RadDateTimeEditor)
        If dateTimeEditor IsNot Nothing Then
            Dim dateTimeEditorElement As RadDateTimeEditorElement = TryCast(dateTimeEditor.EditorElement, RadDateTimeEditorElement)
            Dim calendar As RadDateTimePickerCalendar = TryCast(dateTimeEditorElement.GetCurrentBehavior(), RadDateTimePickerCalendar)
            Dim calctl As RadCalendar = calendar.Calendar
            calctl.TodayButton.Text = "Heute"
            calctl.ClearButton.Text = "Löschen"
        End If
    End Sub

    ''' <summary>
    ''' Conversion errors in grid cells are swallowed instead of being thrown.
    ''' </summary>
    Private Sub DataGridView1_DataError(sender As System.Object, e As GridViewDataErrorEventArgs) Handles DataGridView1.DataError
        e.ThrowException = False
    End Sub

    ''' <summary>
    ''' Commits the pending cell edit so that the value reaches dataTable1 before the row is left.
    ''' </summary>
    Private Sub DataGridView1_RowValidating(sender As System.Object, e As RowValidatingEventArgs) Handles DataGridView1.RowValidating
        DataGridView1.EndEdit()

    End Sub

    ''' <summary>
    ''' Writes the grid's table back to Rechnungen and closes the form; if the save returns an
    ''' error, the message is shown and the form stays open.
    ''' </summary>
    Private Sub RadMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles RadMenuItem1.Click

        Dim ErrorMsg1 As String = oDBClasses.UID_DataGridView2MySQL("Rechnungen", RENR, "RENR", dataTable1, defaultdata, DS_Counttext1, "I", "id", "id")
        If Not ErrorMsg1 = "" Then
            RadMessageBox.Show(ErrorMsg1, "Information")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Adds the course chosen in Artikel_Nr to the current invoice, plus any bundle lines, then
    ''' reloads the grid.
    ''' </summary>
    Private Sub ArtHinzu_Click(sender As System.Object, e As System.EventArgs) Handles ArtHinzu.Click
        Dim ErrorMsg1 As String

        'ersten Artikel speichern
        Dim abfragestr1 As String
        Dim ds1 As DataSet
        'Parameter um Artikel einzutragen
        Dim ds1_rows As Integer
        Dim Bundle As String

        Dim dt1 As DataTable = New DataTable()
        DS_Counttext1 = ""

        Dim Veranstext As String = "" 'Verwendungsart spezifischer Text, aktuell keiner
        Dim Vmgl As String
        ' This dropdown-based choice is replaced below by the value derived from the membership
        ' status.
        If RadDropDownList1.SelectedItem.Text = "Mitglied" Then
            Vmgl = "MGL"
        Else
            Vmgl = ""
        End If

        'Veranstaltungsdaten holen

        Dim Vnetto, Vmgln, VBrutto As Double
        Dim Vmwst As Double
        Dim Vmglg As String
        Dim PosNRUTF8 As Integer
        Dim VSumnetto, preis1 As Double
        Vmgln = 0.0
        ' Price and MWST come from the Veranstaltungen row of the selected course number.
        Vnetto = oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & Artikel_Nr.SelectedValue & "'", "Nettobetrag")
        VBrutto = oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & Artikel_Nr.SelectedValue & "'", "Nettobetrag")
        Vmwst = oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & Artikel_Nr.SelectedValue & "'", "MWST")
        Veranstext = ""
        ' Both inputs are checked before anything is written: Menge must be numeric, and PosNR
        ' must be empty or numeric.
        If Not IsNumeric(Trim(Menge.Text)) Then
            RadMessageBox.Show("Bitte eine gültige Menge eingeben!", "Information")
            Exit Sub
        End If
        If PosNR.Text <> "" And Not IsNumeric(PosNR.Text) Then
            RadMessageBox.Show("Bitte eine gültige Positionsnummer eingeben!", "Information")
            Exit Sub
        End If
        ' Net equals unit price times quantity and gross adds MWST percent: 80 × 3 = 240 net, and
        ' at 7 the gross is 256.8.
        VSumnetto = Vnetto * CType(Trim(Menge.Text), Double)
        preis1 = VSumnetto + (VSumnetto * Vmwst / 100)
        Vmglg = oDBClasses.feldreadMySQL("Mitgliedsbeitraege", "KontaktID", "'" & MainForm1.KontaktNr & "'", "Status")
        If Vmglg = "aktiv" Then
            Vmgl = "MGL"
        Else
            Vmgl = ""
        End If
        ' Without an explicit position, the line goes one block of 10000 past the current row
        ' count; with 2 rows shown it gets 30000.
        If PosNR.Text = "" Then
            PosNRUTF8 = (dataTable1.Rows.Count + 1) * 10000
        Else
            PosNRUTF8 = CType(PosNR.Text, Integer)
        End If
        ' Set when the form opens on an existing invoice; the value is read from a Rechnungen row
        ' with this invoice number.
        If Projektname = "" Then
            Projektname = oDBClasses.feldreadMySQL("Rechnungen", "RENR", "'" & MainForm1.AktReNr & "'", "Projekt")
        End If
        abfragestr1 = "INSERT RECHNUNGEN (KontaktID,MGLNr_alt,RENR,PosNR,`Artikel-Nr`,Datum,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe,Bezahlt,Bezahlt_am,ANR,Projekt) VALUES(:p0,:p1,:p2,:p3,:p4,:p5,:p6,:p7,:p8,:p9,:p10,:p11,:p12,:p13,:p14,Null,0,:p15,:p16)"
        ' Unlike Load, MGLNr_alt comes from RadLabel9, the date from RadLabel10 and Anzahl from
        ' the Menge box.
        ErrorMsg1 = oDBClasses.ExecSQLSQLMySqlParams(abfragestr1, MainForm1.KontaktNr, RadLabel9.Text, MainForm1.AktReNr, PosNRUTF8, Artikel_Nr.SelectedValue, oDBClasses.Datum_english(RadLabel10.Text), oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & Artikel_Nr.SelectedValue & "'", "Veranstaltung"), oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & Artikel_Nr.SelectedValue & "'", "Beschreibung"), Veranstext, CType(Trim(Me.Menge.Text), Double), Vnetto, Vmwst, VSumnetto, preis1, Vmgl, MainForm1.AktReNr, Projektname)
        If Not ErrorMsg1 = "" Then
            RadMessageBox.Show(ErrorMsg1, "Information")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        'VA-Bundles prüfen
        abfragestr1 = "Select * from Bundles where BundleNr='" & Artikel_Nr.SelectedValue & "'" + " AND " + "Status='aktiv'"
        ds1 = New DataSet
        oDBClasses.Load_DatasetMySQL(abfragestr1, ds1)
        If (ds1.Tables.Count = 0) Then
        Else
            dt1 = ds1.Tables(0)
            ds1_rows = dt1.Rows.Count
            Dim drow As DataRow
            If dt1.Rows.Count = 0 Then
            Else
                ' Same position scheme as in Load: header at base+10, then components at base+20,
                ' +30, +40 and so on.
                Dim cz As Integer = 0
                For Each drow In dt1.Rows
                    cz = cz + 10
                    If cz = 20 Then
                        cz = 30
                    End If
                    Bundle = drow("BundleArtikel").ToString
                    If RadDropDownList1.SelectedItem.Text = "Mitglied" Then
                        Vmgl = "MGL"
                    Else
                        Vmgl = ""
                    End If
                    Vmwst = oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & Artikel_Nr.SelectedValue & "'", "MWST")
                    Veranstext = ""
                    Vmglg = oDBClasses.feldreadMySQL("Mitgliedsbeitraege", "KontaktID", "'" & MainForm1.KontaktNr & "'", "Status")
                    If Vmglg = "aktiv" Then
                        Vmgl = "MGL"
                    Else
                        Vmgl = ""
                    End If
                    ' The base is taken again from PosNR or from the unchanged row count, so it is
                    ' the same base the main line used.
                    If PosNR.Text = "" Then
                        PosNRUTF8 = (dataTable1.Rows.Count + 1) * 10000
                    Else
                        PosNRUTF8 = CType(PosNR.Text, Integer)
                    End If
                    If cz = 10 Then
                        PosNRUTF8 = PosNRUTF8 + cz
                        ' Here the header line has Einzelpreis, MWST, Nettobetrag and Bruttobetrag
                        ' all set to the literal 0.0.
                        abfragestr1 = "INSERT RECHNUNGEN (KontaktID,MGLNr_alt,RENR,PosNR,`Artikel-Nr`,Datum,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe,Bezahlt,Bezahlt_am,ANR,Projekt) VALUES(:p0,:p1,:p2,:p3,'0',:p4," & _
                  "'bestehend aus: " & vbLf & "---------------------------','',:p5,:p6," & _
                    "0.0,0.0" & "," & "0.0,0.0,:p7" & _
                    ",Null,0,:p8,:p9)"
                        ErrorMsg1 = oDBClasses.ExecSQLSQLMySqlParams(abfragestr1, MainForm1.KontaktNr, RadLabel9.Text, MainForm1.AktReNr, PosNRUTF8, oDBClasses.Datum_english(RadLabel10.Text), Veranstext, CType(Trim(Me.Menge.Text), Double), Vmgl, MainForm1.AktReNr, Projektname)
                        If Not ErrorMsg1 = "" Then
                            RadMessageBox.Show(ErrorMsg1, "Information")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End If
                    'standart rein schreiben
                    PosNRUTF8 = PosNRUTF8 + cz
                    abfragestr1 = "INSERT RECHNUNGEN (KontaktID,MGLNr_alt,RENR,PosNR,`Artikel-Nr`,Datum,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe,Bezahlt,Bezahlt_am,ANR,Projekt) VALUES(:p0,:p1,:p2,:p3,:p4,:p5,:p6,:p7,:p8,:p9" & _
                  "," & " 0.0,0.0,0.0,0.0,:p10,Null,0,:p11,:p12)"
                    ErrorMsg1 = oDBClasses.ExecSQLSQLMySqlParams(abfragestr1, MainForm1.KontaktNr, RadLabel9.Text, MainForm1.AktReNr, PosNRUTF8, Bundle, oDBClasses.Datum_english(RadLabel10.Text), oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & Bundle & "'", "Veranstaltung"), oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & Bundle & "'", "Beschreibung"), Veranstext, CType(Trim(Me.Menge.Text), Double), Vmgl, MainForm1.AktReNr, Projektname)
                    If Not ErrorMsg1 = "" Then
                        RadMessageBox.Show(ErrorMsg1, "Information")
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Next
            End If
        End If

        ' Reloading refreshes dataTable1, so the next default position and the date label reflect
        ' the new lines.
        strSQL1 = "SELECT * FROM Rechnungen Where KontaktID=" & MainForm1.KontaktNr & " AND RENR=" & Trim(MainForm1.AktReNr) & " " & "ORDER BY PosNR"
        Call oDBClasses.Load_RadDatagridMySql(strSQL1, DataGridView1, dataTable1, dtSet1, oleConn1, dtCmd1, DS_Counttext1, cbldr1, RechnungenBindingSource)
        If dataTable1.Rows.Count = 0 Then
            RadLabel10.Text = Strings.Left(Now, 10)
        Else
            RadLabel10.Text = Strings.Left(Trim(dataTable1.Rows(0).Item("Datum").ToString), 10)
        End If
        RadLabel10.Refresh()

        Label1.Text = DS_Counttext1
        Label1.Refresh()
    End Sub

    ''' <summary>
    ''' Releases the connection that Load opened; the field is set to Nothing so it is disposed only
    ''' once.
    ''' </summary>
    Private Sub VA_Erfassung_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        If oleConn1 IsNot Nothing Then
            oleConn1.Dispose()
            oleConn1 = Nothing
        End If
    End Sub

    'SQL-Befehl mit den Werten als Parameter :p0, :p1, ... ausführen; liefert "" oder die Fehlermeldung
End Class
