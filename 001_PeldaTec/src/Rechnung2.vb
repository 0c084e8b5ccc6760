Imports System.Drawing.Printing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Globalization
Imports MySqlConnector
Imports Devart.Data.MySql
Imports System.Data
''' <summary>
''' Invoice report for the invoice in MainForm1.AktReNr, addressed to contact KontaktNr. All data is
''' read in the constructor, so each invoice needs a new instance.
''' </summary>
Public Class Rechnung2
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Builds a printed A4 invoice in de-DE format. The constructor first reads the recipient's
    ''' address one field at a time through oDBClasses.feldreadMySQL and writes it into TextBox14.
    ''' It then builds one SQL query for the invoice lines and gives it to dataSource1 so the detail
    ''' section can print them. The same query is loaded again into a DataTable, where the net, 7%
    ''' and 19% sums and the total are computed in code and written as finished currency strings
    ''' into the group footer. InitializeComponent must run before any of this, because it creates
    ''' the boxes the constructor fills.
    ''' </summary>
    Dim oDBClasses As New DBClasses
    ''' <summary>
    ''' Used as the counter of the totals loop; as a field it keeps its last value after the
    ''' constructor ends.
    ''' </summary>
    Dim i As Integer

    ''' <summary>
    ''' Both lookup keys, MainForm1.KontaktNr for the address and MainForm1.AktReNr for the invoice
    ''' number, are read only here.
    ''' </summary>
    Public Sub New()
        Dim strSQL2 As String
        Dim strAdresseZusatz As String
        Dim strAdresseZusatz2 As String

        ' The sums are Doubles, so cent amounts can pick up binary rounding; the C format rounds
        ' them to two places on output.
        Dim mwst7_ges As Double
        Dim mwst19_ges As Double
        Dim netto_ges As Double
        Dim strWHR As String


        Dim oCommand As devart.data.MySql.MySqlDataAdapter = New devart.Data.MySql.MySqlDataAdapter
        Dim dataset As DataSet = New DataSet()
        ' Receives the same line rows the detail section prints, including the zeroed text-only
        ' lines, for the totals loop.
        Dim dataTable As DataTable = New DataTable()
        Dim datatableStu As DataTable = New DataTable()


        Dim cb As Devart.Data.MySql.MySqlCommandBuilder = New Devart.Data.MySql.MySqlCommandBuilder()


        ' The InitializeComponent() call is required for Telerik Reporting designer support.
        InitializeComponent()

        ' On pre-printed paper the letterhead image is cleared and the footer image hidden, since
        ' the paper already carries them.
        If My.Forms.MainForm1.VA_RPrint_Blanko = True Then
            Me.PictureBox1.Value = Nothing
            Me.PictureBox2.Visible = False
        End If

        ' Sets the sender block in code, replacing the empty designer value; each Chr(10) ends a
        ' line, including the last.
        TextBox3.Value = "- Geschäftsstelle -" & Chr(10) & "Musterstraße 1" & Chr(10) & "12345 Musterstadt" & Chr(10)

        ' With Vorname and Name both empty this yields " ", which Trim below turns into "", so the
        ' company branch is taken.
        Me.TextBox14.Value = oDBClasses.feldreadMySQL("Kontaktliste", "id", My.Forms.MainForm1.KontaktNr, "Vorname") & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", My.Forms.MainForm1.KontaktNr, "Name")
        ' When first and last name are both blank, company and its supplement are used on two
        ' lines instead.
        If Trim(Me.TextBox14.Value) = "" Then   'Nur Firma
            ' An empty Firma_Zusatz still leaves the vbNewLine, so an empty line follows the
            ' company.
            Me.TextBox14.Value = oDBClasses.feldreadMySQL("Kontaktliste", "id", My.Forms.MainForm1.KontaktNr, "Firma") & vbNewLine & oDBClasses.feldreadMySQL("Kontaktliste", "id", My.Forms.MainForm1.KontaktNr, "Firma_Zusatz")
        End If
        ' The line break separates the name block from the street lines.
        Me.TextBox14.Value = Me.TextBox14.Value & Chr(10)

        strAdresseZusatz = oDBClasses.feldreadMySQL("Kontaktliste", "id", My.Forms.MainForm1.KontaktNr, "Adresse_Zusatz")
        ' This supplement comes from a different table, keyed by KontaktID, and its field name
        ' contains a space.
        strAdresseZusatz2 = oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", My.Forms.MainForm1.KontaktNr, "Adresse Zusatz2")
        If strAdresseZusatz <> "" Then   'Wenn Zusatz vorhanden dann als 1 Zeile da sonst Konflikt mit Ort
            ' For example, Adresse "Hauptstr. 5" with Adresse_Zusatz "Hinterhaus" gives two lines,
            ' street first.
            strAdresseZusatz = oDBClasses.feldreadMySQL("Kontaktliste", "id", My.Forms.MainForm1.KontaktNr, "Adresse") & vbNewLine & oDBClasses.feldreadMySQL("Kontaktliste", "id", My.Forms.MainForm1.KontaktNr, "Adresse_Zusatz")
        Else
            strAdresseZusatz = oDBClasses.feldreadMySQL("Kontaktliste", "id", My.Forms.MainForm1.KontaktNr, "Adresse")
        End If
        ' The second supplement comes from Sonstigedaten and goes on its own line.
        If strAdresseZusatz2 <> "" Then
            strAdresseZusatz = strAdresseZusatz & Chr(10) & strAdresseZusatz2
        End If
        ' Trim applies to the whole street block, so it strips only the outer spaces; the trailing
        ' break starts the postcode line.
        Me.TextBox14.Value = Me.TextBox14.Value & Trim(strAdresseZusatz) & Chr(10)


        ' Only PLZ is trimmed; with an empty PLZ the line begins with the space before Ort.
        Me.TextBox14.Value = Me.TextBox14.Value & Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", My.Forms.MainForm1.KontaktNr, "PLZ")) & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", My.Forms.MainForm1.KontaktNr, "Ort") & Chr(10)
        ' The country is the last line, with no break after it.
        Me.TextBox14.Value = Me.TextBox14.Value & Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", My.Forms.MainForm1.KontaktNr, "Land"))

        ' Rows with Einzelpreis 0 come back with no quantity or unit price and with 0 net and
        ' gross, so they print as text-only lines and add nothing to the sums. Artikel-Nr '0'
        ' prints blank. Text starting with "x " gets the quantity put in front of it.
        strSQL2 = "Select Rechnungen.RENR, Rechnungen.PosNR,  Case When Rechnungen.`Artikel-Nr` = '0' then '' else Replace(Rechnungen.`Artikel-Nr`,'9999999','') end as `Artikel-Nr`, Rechnungen.Datum, Case when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) <> 'x ' then CONCAT_WS(' ',Rechnungen.Artikeltext, LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 <> '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext,LTRIM_ORACLE(Rechnungen.Artikeltext2)) when Artikeltext2 = '' AND Left(Rechnungen.Artikeltext,2) = 'x ' then CONCAT_WS(' ',Rechnungen.Anzahl,Rechnungen.Artikeltext) else  Rechnungen.Artikeltext end as Artikeltext1, " & _
        "(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN NULL ELSE Rechnungen.Anzahl END) AS Anzahl, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN Null ELSE Rechnungen.Einzelpreis END) AS Einzelpreis, Rechnungen.MWST,(CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Nettobetrag END) AS Nettobetrag, (CASE Rechnungen.Einzelpreis WHEN 0.0 THEN 0.0 ELSE Rechnungen.Bruttobetrag END) AS Bruttobetrag, " & _
        "Rechnungen.KontaktID, Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz,Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land From Rechnungen INNER Join Kontaktliste On Rechnungen.KontaktID = Kontaktliste.ID Where Rechnungen.RENR = '" _
            & oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "id", My.Forms.MainForm1.AktReNr, "RENR") & "' " & " Order By Rechnungen.PosNR"


        ' The printed lines run this SQL over dataSource1's connection, while the totals run it
        ' over the connection built below. Both must reach the same database or the lines and sums
        ' disagree.
        Me.dataSource1.SelectCommand = strSQL2
        ' The invoice number is looked up by AktReNr and shown with an "R" in front.
        Me.TextBox2.Value = "R" & Trim(oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "id", My.Forms.MainForm1.AktReNr, "RENR"))

        ' Passed unchanged as the fourth argument of Load_TabledataMySql.
        strWHR = ""
        Dim mysqlConWS2016 As Devart.Data.MySql.MySqlConnection = Nothing
        ' The placeholders XXX, YYY, ZZZ and PPP are replaced by server, database, port and
        ' password from the login form.
        mysqlConWS2016 = New Devart.Data.MySql.MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", My.Forms.LoginForm1.Servername), "YYY", My.Forms.LoginForm1.DBPeldaTecName), "ZZZ", My.Forms.LoginForm1.Port), "PPP", My.Forms.LoginForm1.PWRenverelMgtuser))
        ' If the server cannot be reached, Open throws and the constructor ends before any total
        ' box is set.
        mysqlConWS2016.Open()
        Try
            ' The rows arrive in PosNR order, but the sums below do not depend on that order.
            oDBClasses.Load_TabledataMySql(strSQL2, dataTable, Nothing, strWHR)
        Finally
            ' Runs in Finally, so the connection is released even when loading fails; the
            ' exception still leaves the constructor.
            mysqlConWS2016.Dispose()
        End Try

        'Summe
        mwst7_ges = 0
        mwst19_ges = 0
        netto_ges = 0
        ' The sums use the query's Nettobetrag and Bruttobetrag, where text-only lines are already
        ' zeroed. A line's tax is gross minus net, e.g. net 100, gross 107 at 7 adds 7 to the 7%
        ' sum.
        For i = 0 To dataTable.Rows.Count - 1
            ' Cells arrive as Object and are converted by late binding, so the column types
            ' returned by the query drive this arithmetic.
            netto_ges = netto_ges + dataTable.Rows(i)("Nettobetrag")
            ' A rate only counts when its text is exactly "7" or "19". A line with any other rate
            ' still adds to the net sum but to neither tax sum.
            If dataTable.Rows(i)("MWST").ToString = "7" Then
                mwst7_ges = mwst7_ges + dataTable.Rows(i)("Bruttobetrag") - dataTable.Rows(i)("Nettobetrag")
            End If
            If dataTable.Rows(i)("MWST").ToString = "19" Then
                ' For example, net 20 and gross 23.80 with MWST "19" add 3.80 here.
                mwst19_ges = mwst19_ges + dataTable.Rows(i)("Bruttobetrag") - dataTable.Rows(i)("Nettobetrag")
            End If
        Next
        ' For example, with these settings 1234.5 formats as "1.234,50 €": a dot groups thousands
        ' and the symbol follows the amount.
        Dim NumberFormatInfo As NumberFormatInfo = New CultureInfo("de-DE").NumberFormat
        ' This pins the separator to a comma, so user overrides of de-DE cannot change it.
        NumberFormatInfo.CurrencyDecimalSeparator = ","

        ' The value is set as an already formatted string, so the box's {0:C2} format leaves it
        ' unchanged.
        Me.subTotalTextBox.Value = netto_ges.ToString("C", NumberFormatInfo)
        ' unitTaxTextBox holds the 7% sum, next to the "+ 7% MwSt." label.
        Me.unitTaxTextBox.Value = mwst7_ges.ToString("C", NumberFormatInfo)
        ' TextBox7 holds the 19% sum, next to the "+ 19% MwSt." label in TextBox8.
        Me.TextBox7.Value = mwst19_ges.ToString("C", NumberFormatInfo)
        ' The total is net plus both tax sums, not the sum of gross amounts. E.g. 100 net at 7%
        ' and 50 net at 19% give 150 + 7 + 9.50 = 166.50.
        Me.totalTextBox.Value = (netto_ges + mwst7_ges + mwst19_ges).ToString("C", NumberFormatInfo)

    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rechnung2))
        Dim group1 As Telerik.Reporting.Group = New Telerik.Reporting.Group()
        Dim styleRule2 As Telerik.Reporting.Drawing.StyleRule = New Telerik.Reporting.Drawing.StyleRule()
        Dim styleRule1 As Telerik.Reporting.Drawing.StyleRule = New Telerik.Reporting.Drawing.StyleRule()
        Me.groupFooterSection = New Telerik.Reporting.GroupFooterSection()
        Me.subTotalPanel = New Telerik.Reporting.Panel()
        Me.subTotalLabelTextBox = New Telerik.Reporting.TextBox()
        Me.subTotalTextBox = New Telerik.Reporting.TextBox()
        Me.unitTaxLabelTextBox = New Telerik.Reporting.TextBox()
        Me.unitTaxTextBox = New Telerik.Reporting.TextBox()
        Me.totalPanel = New Telerik.Reporting.Panel()
        Me.totalLabelTextBox = New Telerik.Reporting.TextBox()
        Me.totalTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox6 = New Telerik.Reporting.TextBox()
        Me.TextBox8 = New Telerik.Reporting.TextBox()
        Me.TextBox7 = New Telerik.Reporting.TextBox()
        Me.groupHeaderSection = New Telerik.Reporting.GroupHeaderSection()
        Me.itemsHeaderPanel = New Telerik.Reporting.Panel()
        Me.ItemNrHeaderTextBox = New Telerik.Reporting.TextBox()
        Me.descriptionHeaderTextBox = New Telerik.Reporting.TextBox()
        Me.unitPriceHeaderTextBox = New Telerik.Reporting.TextBox()
        Me.lineTotalHeaderTextBox = New Telerik.Reporting.TextBox()
        Me.qtyHeaderTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox12 = New Telerik.Reporting.TextBox()
        Me.dataSource1 = New Telerik.Reporting.SqlDataSource()
        Me.pageHeaderSection = New Telerik.Reporting.PageHeaderSection()
        Me.TextBox29 = New Telerik.Reporting.TextBox()
        Me.TextBox11 = New Telerik.Reporting.TextBox()
        Me.TextBox14 = New Telerik.Reporting.TextBox()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.TextBox2 = New Telerik.Reporting.TextBox()
        Me.PictureBox1 = New Telerik.Reporting.PictureBox()
        Me.TextBox3 = New Telerik.Reporting.TextBox()
        Me.TextBox5 = New Telerik.Reporting.TextBox()
        Me.detailSection1 = New Telerik.Reporting.DetailSection()
        Me.itemNrTextBox = New Telerik.Reporting.TextBox()
        Me.itemDescriptionTextBox = New Telerik.Reporting.TextBox()
        Me.unitPriceTextBox = New Telerik.Reporting.TextBox()
        Me.lineTotalTextBox = New Telerik.Reporting.TextBox()
        Me.qtyTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox15 = New Telerik.Reporting.TextBox()
        Me.pageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.TextBox4 = New Telerik.Reporting.TextBox()
        Me.PictureBox2 = New Telerik.Reporting.PictureBox()
        Me.TextBox13 = New Telerik.Reporting.TextBox()
        Me.TextBox50 = New Telerik.Reporting.TextBox()
        Me.TextBox9 = New Telerik.Reporting.TextBox()
        Me.TextBox10 = New Telerik.Reporting.TextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'groupFooterSection
        '
        Me.groupFooterSection.Height = Telerik.Reporting.Drawing.Unit.Cm(3.902R)
        Me.groupFooterSection.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.subTotalPanel, Me.unitTaxLabelTextBox, Me.unitTaxTextBox, Me.totalPanel, Me.TextBox6, Me.TextBox8, Me.TextBox7})
        Me.groupFooterSection.Name = "groupFooterSection"
        Me.groupFooterSection.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.groupFooterSection.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.groupFooterSection.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.groupFooterSection.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(1.7R)
        Me.groupFooterSection.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(1.0R)
        '
        'subTotalPanel
        '
        Me.subTotalPanel.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.subTotalLabelTextBox, Me.subTotalTextBox})
        Me.subTotalPanel.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.subTotalPanel.Name = "subTotalPanel"
        Me.subTotalPanel.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(18.1R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.subTotalPanel.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.subTotalPanel.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
        Me.subTotalPanel.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
        Me.subTotalPanel.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        Me.subTotalPanel.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.subTotalPanel.Style.BorderWidth.Top = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        '
        'subTotalLabelTextBox
        '
        Me.subTotalLabelTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(12.423R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.subTotalLabelTextBox.Name = "subTotalLabelTextBox"
        Me.subTotalLabelTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.077R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.subTotalLabelTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.subTotalLabelTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.subTotalLabelTextBox.Style.Font.Bold = True
        Me.subTotalLabelTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.subTotalLabelTextBox.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.subTotalLabelTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.subTotalLabelTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.subTotalLabelTextBox.Value = "Zw.-Summe"
        '
        'subTotalTextBox
        '
        Me.subTotalTextBox.Format = "{0:C2}"
        Me.subTotalTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(15.5R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.subTotalTextBox.Name = "subTotalTextBox"
        Me.subTotalTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.599R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.subTotalTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.subTotalTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.subTotalTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.subTotalTextBox.Style.Font.Bold = True
        Me.subTotalTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.subTotalTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.subTotalTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.subTotalTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.subTotalTextBox.Value = ""
        '
        'unitTaxLabelTextBox
        '
        Me.unitTaxLabelTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(12.401R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.unitTaxLabelTextBox.Name = "unitTaxLabelTextBox"
        Me.unitTaxLabelTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.099R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.unitTaxLabelTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.unitTaxLabelTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.unitTaxLabelTextBox.Style.Font.Bold = False
        Me.unitTaxLabelTextBox.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.unitTaxLabelTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.unitTaxLabelTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.unitTaxLabelTextBox.Value = "+ 7% MwSt.  "
        '
        'unitTaxTextBox
        '
        Me.unitTaxTextBox.Format = "{0:C2}"
        Me.unitTaxTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(15.5R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.unitTaxTextBox.Name = "unitTaxTextBox"
        Me.unitTaxTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.599R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.unitTaxTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.unitTaxTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.unitTaxTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.unitTaxTextBox.Style.Font.Bold = False
        Me.unitTaxTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.unitTaxTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.unitTaxTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.unitTaxTextBox.Value = ""
        '
        'totalPanel
        '
        Me.totalPanel.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.totalLabelTextBox, Me.totalTextBox})
        Me.totalPanel.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(2.1R))
        Me.totalPanel.Name = "totalPanel"
        Me.totalPanel.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(18.121R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.totalPanel.Style.BackgroundColor = System.Drawing.Color.Silver
        Me.totalPanel.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.totalPanel.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        '
        'totalLabelTextBox
        '
        Me.totalLabelTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(11.401R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.totalLabelTextBox.Name = "totalLabelTextBox"
        Me.totalLabelTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(4.099R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.totalLabelTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.totalLabelTextBox.Style.Font.Bold = True
        Me.totalLabelTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.totalLabelTextBox.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.totalLabelTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.totalLabelTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.totalLabelTextBox.Value = "Rechnungsbetrag"
        '
        'totalTextBox
        '
        Me.totalTextBox.Format = "{0:C2}"
        Me.totalTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(15.5R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.totalTextBox.Name = "totalTextBox"
        Me.totalTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.621R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.totalTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.totalTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.totalTextBox.Style.Font.Bold = True
        Me.totalTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.totalTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.totalTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.totalTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.totalTextBox.Value = ""
        '
        'TextBox6
        '
        Me.TextBox6.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(3.102R))
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(15.92R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.TextBox6.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.TextBox6.Style.Font.Bold = False
        Me.TextBox6.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.TextBox6.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox6.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox6.Value = "Wir danken Ihnen für Ihren Auftrag. Bei Fragen wenden Sie sich bitte an die Gesch" & _
    "äftsstelle."
        '
        'TextBox8
        '
        Me.TextBox8.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(12.401R), Telerik.Reporting.Drawing.Unit.Cm(1.4R))
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.099R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox8.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.TextBox8.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.TextBox8.Style.Font.Bold = False
        Me.TextBox8.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.TextBox8.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox8.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox8.Value = "+ 19% MwSt. "
        '
        'TextBox7
        '
        Me.TextBox7.Format = "{0:C2}"
        Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(15.5R), Telerik.Reporting.Drawing.Unit.Cm(1.4R))
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.621R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox7.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.TextBox7.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox7.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.TextBox7.Style.Font.Bold = False
        Me.TextBox7.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.TextBox7.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox7.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox7.Value = ""
        '
        'groupHeaderSection
        '
        Me.groupHeaderSection.Height = Telerik.Reporting.Drawing.Unit.Cm(0.7R)
        Me.groupHeaderSection.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.itemsHeaderPanel})
        Me.groupHeaderSection.Name = "groupHeaderSection"
        Me.groupHeaderSection.PrintOnEveryPage = True
        Me.groupHeaderSection.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.groupHeaderSection.Style.Padding.Top = Telerik.Reporting.Drawing.Unit.Cm(0R)
        '
        'itemsHeaderPanel
        '
        Me.itemsHeaderPanel.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.ItemNrHeaderTextBox, Me.descriptionHeaderTextBox, Me.unitPriceHeaderTextBox, Me.lineTotalHeaderTextBox, Me.qtyHeaderTextBox, Me.TextBox12})
        Me.itemsHeaderPanel.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.itemsHeaderPanel.Name = "itemsHeaderPanel"
        Me.itemsHeaderPanel.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(18.121R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.itemsHeaderPanel.Style.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.itemsHeaderPanel.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.itemsHeaderPanel.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        '
        'ItemNrHeaderTextBox
        '
        Me.ItemNrHeaderTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.44R), Telerik.Reporting.Drawing.Unit.Cm(0.024R))
        Me.ItemNrHeaderTextBox.Name = "ItemNrHeaderTextBox"
        Me.ItemNrHeaderTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.06R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.ItemNrHeaderTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.ItemNrHeaderTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.ItemNrHeaderTextBox.Style.Color = System.Drawing.Color.DimGray
        Me.ItemNrHeaderTextBox.Style.Font.Bold = True
        Me.ItemNrHeaderTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.ItemNrHeaderTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.ItemNrHeaderTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.ItemNrHeaderTextBox.Value = "Artikel-Nr."
        '
        'descriptionHeaderTextBox
        '
        Me.descriptionHeaderTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(3.5R), Telerik.Reporting.Drawing.Unit.Cm(0.012R))
        Me.descriptionHeaderTextBox.Name = "descriptionHeaderTextBox"
        Me.descriptionHeaderTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(7.4R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.descriptionHeaderTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.descriptionHeaderTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.descriptionHeaderTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.descriptionHeaderTextBox.Style.Color = System.Drawing.Color.DimGray
        Me.descriptionHeaderTextBox.Style.Font.Bold = True
        Me.descriptionHeaderTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.descriptionHeaderTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.descriptionHeaderTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.descriptionHeaderTextBox.Value = "Beschreibung"
        '
        'unitPriceHeaderTextBox
        '
        Me.unitPriceHeaderTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(12.5R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.unitPriceHeaderTextBox.Name = "unitPriceHeaderTextBox"
        Me.unitPriceHeaderTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.62R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.unitPriceHeaderTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.unitPriceHeaderTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.unitPriceHeaderTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.unitPriceHeaderTextBox.Style.Color = System.Drawing.Color.DimGray
        Me.unitPriceHeaderTextBox.Style.Font.Bold = True
        Me.unitPriceHeaderTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.unitPriceHeaderTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.unitPriceHeaderTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.unitPriceHeaderTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.unitPriceHeaderTextBox.Value = "Einzelpreis"
        '
        'lineTotalHeaderTextBox
        '
        Me.lineTotalHeaderTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(15.5R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.lineTotalHeaderTextBox.Name = "lineTotalHeaderTextBox"
        Me.lineTotalHeaderTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.621R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.lineTotalHeaderTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.lineTotalHeaderTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.lineTotalHeaderTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.lineTotalHeaderTextBox.Style.Color = System.Drawing.Color.DimGray
        Me.lineTotalHeaderTextBox.Style.Font.Bold = True
        Me.lineTotalHeaderTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.lineTotalHeaderTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.lineTotalHeaderTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.lineTotalHeaderTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.lineTotalHeaderTextBox.Value = "Gesamt"
        '
        'qtyHeaderTextBox
        '
        Me.qtyHeaderTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0.001R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.qtyHeaderTextBox.Name = "qtyHeaderTextBox"
        Me.qtyHeaderTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.439R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.qtyHeaderTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.qtyHeaderTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.qtyHeaderTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.qtyHeaderTextBox.Style.Color = System.Drawing.Color.DimGray
        Me.qtyHeaderTextBox.Style.Font.Bold = True
        Me.qtyHeaderTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.qtyHeaderTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.qtyHeaderTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.qtyHeaderTextBox.Value = "Anzahl"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(10.9R), Telerik.Reporting.Drawing.Unit.Cm(0.024R))
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.6R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.TextBox12.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.TextBox12.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox12.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.TextBox12.Style.Color = System.Drawing.Color.DimGray
        Me.TextBox12.Style.Font.Bold = True
        Me.TextBox12.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.TextBox12.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.TextBox12.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox12.Value = "MwSt. %"
        '
        'dataSource1
        '
        Me.dataSource1.ConnectionString = "PeldaTec.My.MySettings.PELDATECConnectionString2"
        Me.dataSource1.Name = "dataSource1"
        '
        'pageHeaderSection
        '
        Me.pageHeaderSection.Height = Telerik.Reporting.Drawing.Unit.Inch(4.094R)
        Me.pageHeaderSection.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox29, Me.TextBox11, Me.TextBox14, Me.TextBox1, Me.TextBox2, Me.PictureBox1, Me.TextBox3, Me.TextBox5})
        Me.pageHeaderSection.Name = "pageHeaderSection"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(8.599R))
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.2R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox29.Style.Font.Bold = True
        Me.TextBox29.Style.Font.Italic = False
        Me.TextBox29.Style.Font.Name = "Arial"
        Me.TextBox29.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.TextBox29.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox29.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox29.StyleName = "PageInfo"
        Me.TextBox29.Value = "Rechnung Nr.:"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(3.9R))
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(7.94R), Telerik.Reporting.Drawing.Unit.Cm(0.283R))
        Me.TextBox11.Style.Color = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.TextBox11.Style.Font.Bold = True
        Me.TextBox11.Style.Font.Italic = False
        Me.TextBox11.Style.Font.Name = "Arial"
        Me.TextBox11.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.TextBox11.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox11.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox11.StyleName = "PageInfo"
        Me.TextBox11.Value = "Musterverband e.V., Musterstr. 1, 12345 Musterstadt"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(4.3R))
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(8.3R), Telerik.Reporting.Drawing.Unit.Cm(3.705R))
        Me.TextBox14.Style.Font.Italic = False
        Me.TextBox14.Style.Font.Name = "Arial"
        Me.TextBox14.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.TextBox14.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox14.StyleName = "PageInfo"
        Me.TextBox14.Value = ""
        '
        'TextBox1
        '
        Me.TextBox1.Format = "{0:d}"
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(14.6R), Telerik.Reporting.Drawing.Unit.Cm(5.9R))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.28R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox1.Style.Font.Name = "Arial"
        Me.TextBox1.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.2R)
        Me.TextBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox1.Value = "=Fields.[Datum]"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(4.9R), Telerik.Reporting.Drawing.Unit.Cm(8.599R))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.6R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox2.Style.Font.Bold = True
        Me.TextBox2.Style.Font.Name = "Arial"
        Me.TextBox2.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.2R)
        Me.TextBox2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox2.Value = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Docking = Telerik.Reporting.DockingStyle.Top
        Me.PictureBox1.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.PictureBox1.MimeType = ""
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(21R), Telerik.Reporting.Drawing.Unit.Cm(3.5R))
        Me.PictureBox1.Style.BackgroundImage.MimeType = ""
        Me.PictureBox1.Style.BackgroundImage.Repeat = Telerik.Reporting.Drawing.BackgroundRepeat.Repeat
        Me.PictureBox1.Value = resources.GetObject("PictureBox1.Value")
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(14.6R), Telerik.Reporting.Drawing.Unit.Cm(3.908R))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(5.6R), Telerik.Reporting.Drawing.Unit.Cm(1.9R))
        Me.TextBox3.Style.Font.Bold = True
        Me.TextBox3.Style.Font.Italic = False
        Me.TextBox3.Style.Font.Name = "Arial"
        Me.TextBox3.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.TextBox3.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox3.StyleName = "PageInfo"
        Me.TextBox3.Value = ""
        '
        'TextBox5
        '
        Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.6R), Telerik.Reporting.Drawing.Unit.Cm(9.5R))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(8.3R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox5.Style.Font.Name = "Arial"
        Me.TextBox5.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.2R)
        Me.TextBox5.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox5.Value = "Wir berechnen für"
        '
        'detailSection1
        '
        Me.detailSection1.Height = Telerik.Reporting.Drawing.Unit.Inch(0.236R)
        Me.detailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.itemNrTextBox, Me.itemDescriptionTextBox, Me.unitPriceTextBox, Me.lineTotalTextBox, Me.qtyTextBox, Me.TextBox15})
        Me.detailSection1.Name = "detailSection1"
        Me.detailSection1.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.detailSection1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.detailSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
        Me.detailSection1.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.detailSection1.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        Me.detailSection1.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(1.7R)
        Me.detailSection1.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(1.0R)
        '
        'itemNrTextBox
        '
        Me.itemNrTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.439R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.itemNrTextBox.Name = "itemNrTextBox"
        Me.itemNrTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.061R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.itemNrTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.itemNrTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.itemNrTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.itemNrTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.itemNrTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.itemNrTextBox.Value = "=Fields.[Artikel-Nr]"
        '
        'itemDescriptionTextBox
        '
        Me.itemDescriptionTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(3.5R), Telerik.Reporting.Drawing.Unit.Cm(0.012R))
        Me.itemDescriptionTextBox.Multiline = True
        Me.itemDescriptionTextBox.Name = "itemDescriptionTextBox"
        Me.itemDescriptionTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(7.4R), Telerik.Reporting.Drawing.Unit.Cm(0.588R))
        Me.itemDescriptionTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.itemDescriptionTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.itemDescriptionTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.itemDescriptionTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.itemDescriptionTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.itemDescriptionTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.itemDescriptionTextBox.Value = "=Fields.[Artikeltext1]"
        '
        'unitPriceTextBox
        '
        Me.unitPriceTextBox.Format = "{0:C2}"
        Me.unitPriceTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(12.5R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.unitPriceTextBox.Name = "unitPriceTextBox"
        Me.unitPriceTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.62R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.unitPriceTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.unitPriceTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.unitPriceTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.unitPriceTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.unitPriceTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.unitPriceTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.unitPriceTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.unitPriceTextBox.Value = "=Fields.[Einzelpreis]"
        '
        'lineTotalTextBox
        '
        Me.lineTotalTextBox.Format = "{0:C2}"
        Me.lineTotalTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(15.5R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.lineTotalTextBox.Name = "lineTotalTextBox"
        Me.lineTotalTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.62R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.lineTotalTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.lineTotalTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.lineTotalTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.lineTotalTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.lineTotalTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.lineTotalTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.lineTotalTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.lineTotalTextBox.Value = "=(Fields.[Anzahl] * Fields.[Einzelpreis])"
        '
        'qtyTextBox
        '
        Me.qtyTextBox.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0.012R))
        Me.qtyTextBox.Name = "qtyTextBox"
        Me.qtyTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.439R), Telerik.Reporting.Drawing.Unit.Cm(0.588R))
        Me.qtyTextBox.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.qtyTextBox.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.qtyTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.qtyTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.qtyTextBox.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.qtyTextBox.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.qtyTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.qtyTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.qtyTextBox.Value = "=Fields.[Anzahl]"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(10.9R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.6R), Telerik.Reporting.Drawing.Unit.Cm(0.588R))
        Me.TextBox15.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.TextBox15.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox15.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0R)
        Me.TextBox15.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(10.0R)
        Me.TextBox15.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.TextBox15.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox15.Value = "=Fields.[MWST]"
        '
        'pageFooterSection1
        '
        Me.pageFooterSection1.Height = Telerik.Reporting.Drawing.Unit.Inch(1.89R)
        Me.pageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox4, Me.PictureBox2, Me.TextBox13, Me.TextBox50, Me.TextBox9, Me.TextBox10})
        Me.pageFooterSection1.Name = "pageFooterSection1"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(15.999R), Telerik.Reporting.Drawing.Unit.Cm(1.2R))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.8R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.TextBox4.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.2R)
        Me.TextBox4.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox4.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox4.Value = "Seite {[PageNumber]} von {[PageCount]}"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.6R), Telerik.Reporting.Drawing.Unit.Cm(1.95R))
        Me.PictureBox2.MimeType = ""
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(19.1R), Telerik.Reporting.Drawing.Unit.Cm(2.25R))
        Me.PictureBox2.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.Stretch
        Me.PictureBox2.Style.BackgroundImage.MimeType = ""
        Me.PictureBox2.Style.BackgroundImage.Repeat = Telerik.Reporting.Drawing.BackgroundRepeat.Repeat
        Me.PictureBox2.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0R)
        Me.PictureBox2.Value = resources.GetObject("PictureBox2.Value")
        '
        'TextBox13
        '
        Me.TextBox13.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(0.1R))
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(11.7R), Telerik.Reporting.Drawing.Unit.Cm(0.25R))
        Me.TextBox13.Style.Color = System.Drawing.Color.Black
        Me.TextBox13.Style.Font.Italic = False
        Me.TextBox13.Style.Font.Name = "Arial"
        Me.TextBox13.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.TextBox13.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox13.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox13.StyleName = "PageInfo"
        Me.TextBox13.Value = "Es gelten unsere Allgemeinen Geschäftsbedingungen."
        '
        'TextBox50
        '
        Me.TextBox50.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(0.4R))
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(13R), Telerik.Reporting.Drawing.Unit.Cm(0.25R))
        Me.TextBox50.Style.Color = System.Drawing.Color.Black
        Me.TextBox50.Style.Font.Italic = False
        Me.TextBox50.Style.Font.Name = "Arial"
        Me.TextBox50.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.TextBox50.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox50.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox50.StyleName = "PageInfo"
        Me.TextBox50.Value = "Das Leistungs-/Lieferdatum entspricht dem Rechnungsdatum, sofern nichts anderes v" & _
    "ermerkt ist."
        '
        'TextBox9
        '
        Me.TextBox9.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(0.7R))
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(11R), Telerik.Reporting.Drawing.Unit.Cm(0.25R))
        Me.TextBox9.Style.Color = System.Drawing.Color.Black
        Me.TextBox9.Style.Font.Italic = False
        Me.TextBox9.Style.Font.Name = "Arial"
        Me.TextBox9.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.TextBox9.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox9.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox9.StyleName = "PageInfo"
        Me.TextBox9.Value = "Zahlungsbedingungen: 8 Tage netto"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.701R), Telerik.Reporting.Drawing.Unit.Cm(1.2R))
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(13.399R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.TextBox10.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.TextBox10.Style.Font.Bold = False
        Me.TextBox10.Style.Font.Italic = True
        Me.TextBox10.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Cm(0.3R)
        Me.TextBox10.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox10.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox10.Value = "Information zum Datenschutz finden Sie unter https://verband.example/datenschutz"
        '
        'Rechnung2
        '
        Me.Culture = New System.Globalization.CultureInfo("de-DE")
        Me.DataSource = Me.dataSource1
        group1.GroupFooter = Me.groupFooterSection
        group1.GroupHeader = Me.groupHeaderSection
        group1.Name = "group"
        Me.Groups.AddRange(New Telerik.Reporting.Group() {group1})
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.groupHeaderSection, Me.groupFooterSection, Me.pageHeaderSection, Me.detailSection1, Me.pageFooterSection1})
        Me.Name = "Report2"
        Me.PageSettings.ContinuousPaper = False
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins = New Telerik.Reporting.Drawing.MarginsU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        styleRule2.Selectors.AddRange(New Telerik.Reporting.Drawing.ISelector() {New Telerik.Reporting.Drawing.TypeSelector(GetType(Telerik.Reporting.TextItemBase)), New Telerik.Reporting.Drawing.TypeSelector(GetType(Telerik.Reporting.HtmlTextBox))})
        styleRule2.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        styleRule2.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        styleRule1.Selectors.AddRange(New Telerik.Reporting.Drawing.ISelector() {New Telerik.Reporting.Drawing.TypeSelector(GetType(Telerik.Reporting.TextItemBase)), New Telerik.Reporting.Drawing.TypeSelector(GetType(Telerik.Reporting.HtmlTextBox))})
        styleRule1.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        styleRule1.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.StyleSheet.AddRange(New Telerik.Reporting.Drawing.StyleRule() {styleRule2, styleRule1})
        Me.UnitOfMeasure = Telerik.Reporting.Drawing.UnitType.Cm
        Me.Width = Telerik.Reporting.Drawing.Unit.Cm(21R)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' Its SelectCommand is set only by the constructor; InitializeComponent gives it just the
    ''' setting name PELDATECConnectionString2 as its connection string.
    ''' </summary>
    Friend WithEvents dataSource1 As Telerik.Reporting.SqlDataSource
    Friend WithEvents pageHeaderSection As Telerik.Reporting.PageHeaderSection
    Friend WithEvents detailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents itemNrTextBox As Telerik.Reporting.TextBox
    Friend WithEvents itemDescriptionTextBox As Telerik.Reporting.TextBox
    Friend WithEvents qtyTextBox As Telerik.Reporting.TextBox
    Friend WithEvents unitPriceTextBox As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Computed as Anzahl × Einzelpreis at render time, while the footer sums use Nettobetrag. Line
    ''' totals and subtotal match only while Nettobetrag equals that product; for example, 3 × 12,50
    ''' € prints 37,50 €.
    ''' </summary>
    Friend WithEvents lineTotalTextBox As Telerik.Reporting.TextBox
    Friend WithEvents pageFooterSection1 As Telerik.Reporting.PageFooterSection
    ''' <summary>
    ''' Prints on every page, so the column headings repeat when the lines run over several pages.
    ''' </summary>
    Friend WithEvents groupHeaderSection As Telerik.Reporting.GroupHeaderSection
    Friend WithEvents itemsHeaderPanel As Telerik.Reporting.Panel
    Friend WithEvents ItemNrHeaderTextBox As Telerik.Reporting.TextBox
    Friend WithEvents descriptionHeaderTextBox As Telerik.Reporting.TextBox
    Friend WithEvents qtyHeaderTextBox As Telerik.Reporting.TextBox
    Friend WithEvents unitPriceHeaderTextBox As Telerik.Reporting.TextBox
    Friend WithEvents lineTotalHeaderTextBox As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The one group has no grouping rule, so this footer with the sums appears once, after the
    ''' last line.
    ''' </summary>
    Friend WithEvents groupFooterSection As Telerik.Reporting.GroupFooterSection
    Friend WithEvents subTotalPanel As Telerik.Reporting.Panel
    Friend WithEvents subTotalLabelTextBox As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Holds the net sum, set in the constructor as an already formatted string.
    ''' </summary>
    Friend WithEvents subTotalTextBox As Telerik.Reporting.TextBox
    Friend WithEvents unitTaxLabelTextBox As Telerik.Reporting.TextBox
    Friend WithEvents totalPanel As Telerik.Reporting.Panel
    Friend WithEvents totalLabelTextBox As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Holds net plus both tax sums, formatted in the constructor.
    ''' </summary>
    Friend WithEvents totalTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox29 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Holds the multi-line recipient block built in the constructor, one line per Chr(10) or
    ''' vbNewLine.
    ''' </summary>
    Friend WithEvents TextBox14 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Bound to the Datum field; {0:d} prints a short date in the report's de-DE culture.
    ''' </summary>
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Shows the invoice number with the "R" prefix added in the constructor.
    ''' </summary>
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Holds the letterhead image from the resources; the constructor clears it for blank-paper
    ''' printing.
    ''' </summary>
    Friend WithEvents PictureBox1 As Telerik.Reporting.PictureBox
    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Holds the footer image, stretched to its box; the constructor hides it for blank-paper
    ''' printing.
    ''' </summary>
    Friend WithEvents PictureBox2 As Telerik.Reporting.PictureBox
    Friend WithEvents unitTaxTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox13 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox50 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox9 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Prints each line's MWST value as returned by the query, without a format, under the "MwSt.
    ''' %" heading.
    ''' </summary>
    Friend WithEvents TextBox15 As Telerik.Reporting.TextBox
End Class
