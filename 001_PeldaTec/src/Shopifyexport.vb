' Builds two CSV files from the MySQL article tables for a shop import and, optionally, loads the
' export file into a staging table. RadButton1_Click runs one query that joins artikel to
' Artikelimport through per-column subqueries. It then filters and reshapes each row in code and
' writes a full export file plus a stock-update file with a slightly different column set. When
' RadCheckBox1 is checked, the export omits the image columns and extra image rows, and
' ImporttoMaria recreates shopify_import_article and inserts each CSV line, parsed back with
' QuoteSplit. The two methods share the result field: ImporttoMaria leaves it empty on success,
' and the click handler only prints its completion message then.
Imports System.Data.OleDb
Imports System
Imports MySqlConnector
Public Class Shopifyexport
    ''' <summary>
    ''' Shared database helper; the export query, the export-folder lookup, the table statements and
    ''' the date conversion below all go through it.
    ''' </summary>
    Dim oDBClasses As New DBClasses
    Dim dataTable1 As New DataTable
    ''' <summary>
    ''' Connection handed to Load_TabledataMySql for the export query.
    ''' </summary>
    Dim oleConn1 As New Devart.Data.MySql.MySqlConnection
    Private strSQLTemp As String
    ''' <summary>
    ''' Outcome text of the last statement run by ImporttoMaria; empty means success, and
    ''' RadButton1_Click reads it after the import to decide whether to print the completion
    ''' message.
    ''' </summary>
    Private result As String
    Dim i As Integer
    Dim erg1 As String
    Dim request As System.Net.FtpWebRequest
    Dim response As System.Net.FtpWebResponse

    ''' <summary>
    ''' Splits one CSV line into fields, honouring double-quoted fields so a delimiter inside quotes
    ''' stays in its field. The string is turned into UTF-8 bytes so TextFieldParser can read it as
    ''' a stream, and only the first record is read. Example: a,"b,c",d with delimiter "," gives a,
    ''' b,c and d. For empty input the parser returns Nothing and the List constructor throws.
    ''' </summary>
    Public Function QuoteSplit(ByVal parseString As String, ByVal ParamArray Delimiters As String()) _
       As List(Of String)
        Dim encoding As System.Text.UTF8Encoding = New System.Text.UTF8Encoding()
        Dim data() As String
        Using stream As System.IO.MemoryStream =
          New System.IO.MemoryStream(encoding.GetBytes(parseString))
            Using parser As Microsoft.VisualBasic.FileIO.TextFieldParser =
              New Microsoft.VisualBasic.FileIO.TextFieldParser(stream)
                parser.Delimiters = Delimiters
                parser.HasFieldsEnclosedInQuotes = True
                data = parser.ReadFields
            End Using
        End Using

        Return New List(Of String)(data)
    End Function

    ''' <summary>
    ''' Keeps only digits, commas and whitespace so the filter text can go straight into an SQL IN
    ''' list. Example: "123, 45a;7" becomes "123, 457"; Nothing becomes an empty string.
    ''' </summary>
    Private Function CleanArtList(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Dim cleaned As New System.Text.StringBuilder
        For Each ch As Char In value
            If (ch >= "0"c AndAlso ch <= "9"c) OrElse ch = ","c OrElse Char.IsWhiteSpace(ch) Then
                cleaned.Append(ch)
            End If
        Next
        Return cleaned.ToString
    End Function

    ''' <summary>
    ''' Doubles backslashes and single quotes so a value can sit inside a single-quoted MySQL string
    ''' literal. Example: a'b\c becomes a''b\\c; Nothing becomes an empty string.
    ''' </summary>
    Private Function EscapeSql(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Runs the whole export: query, filter, write both files, then either report the file names
    ''' or, with RadCheckBox1 checked, import the export file through ImporttoMaria. A row is
    ''' dropped when its price is not positive, its Type is in an excluded group or is "Netzteile
    ''' &amp; USVs", its title contains " EDU ", or its SKU is in a fixed set. Dropped rows appear
    ''' in neither file.
    ''' </summary>
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        Dim strWHR As String
        Dim dpathpic As String
        Dim dark As New Devart.Data.MySql.MySqlDataAdapter
        Dim oDataSet1 As New DataSet
        Dim dT1 As New DataTable

        Dim cbuilder1 As New Devart.Data.MySql.MySqlCommandBuilder
        strWHR = ""
        VTextBox1.Text = "*** Info: Export/Bestandsupdate wurde gestartet ..." & vbCrLf
        VTextBox1.Text = VTextBox1.Text & "*** START " & Now() & " ***" & vbCrLf
        VTextBox1.Visible = True
        VTextBox1.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ' Base URL put in front of every image file name taken from the query, both Image Src and
        ' each entry of ImagesNN.
        dpathpic = "https://www.wortmann.de/content/files/images/ProductImages/large/"

        ' Each artikel row is matched to its Artikelimport row by ARTNR = 'WO' + ArtNr. Handle is
        ' 'WO', ArtNr, '-' and the name with spaces, dots and slashes turned into dashes, one pass
        ' of '--' collapsed, and commas and '+' removed; ArtNr 123 with name "Foo 2.0/X" gives
        ' WO123-Foo-2-0-X. Variant Price is VK-Preis times 1.19 rounded to one decimal, so 100
        ' gives 119.0. Only rows under 2000.0 gross, with stock above 10, EAN above 0 and a
        ' non-empty image, are returned.
        Dim command As String = "SELECT CONCAT(CONCAT(CONCAT('WO',ArtNr),'-'),REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(Artikelname,' ','-'),'.','-'),'/','-'),'--','-'),',',''),'+',''),',','-')) AS Handle, " _
& "Artikelname AS Title,Hersteller AS Vendor, 'el-7-8' AS `Product Category`, (SELECT GRUPPE1 from Artikelimport Where ARTNR=CONCAT('WO',artikel.ArtNr)) AS `Type`,(Select CONCAT_WS(',',GRUPPE2,GRUPPE2,'IMPORT') from Artikelimport Where ARTNR=CONCAT('WO',artikel.ArtNr)) AS Tags, 'FALSE' AS Published," _
& "CONCAT(CONCAT(CONCAT(CONCAT(CONCAT(CONCAT(CONCAT(CONCAT(CONCAT(CONCAT('<p>&bull; ',Replace((Case WHEN Tech_Daten <> '' THEN Tech_Daten ELSE Artikelname END),' | ','<br>&bull; ')),'</p>'),'<strong>Produktinformationen / Technische Daten / Produktsicherheit</strong><br><a href=""https://www.wortmann.de/de-de/product/distri_ae/')),Cast(ArtNr AS CHAR)),'/'),REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(Artikelname,' ','-'),'""',''),'.','-'),'/','-'),',','-'),' ',''),'+',''),'--','-')),'.aspx'),'"" target=""_blank"">Direkt zu den Informationen</a><br><br>Hersteller<br>'),Hersteller) AS `Body (HTML)`,'Online Store,Google & YouTube,Pinterest' AS `Published Channels`,'alle-produkte' AS `Smart Collections`," _
& "'Title' AS `Option1 Name`,'Default Title' AS `Option1 Value`, CONCAT('WO',artikel.ArtNr) AS `Variant SKU`, (SELECT EAN from Artikelimport Where ARTNR=CONCAT('WO',artikel.ArtNr)) AS `Variant Barcode`,Round((`VK-Preis`*1.19),1) AS `Variant Price`,'TRUE' AS `Variant Taxable`,'DENY' AS `Variant Inventory Policy`,'TRUE' AS `Variant Requires Shipping`,(SELECT LAGER from Artikelimport Where ARTNR=CONCAT('WO',artikel.ArtNr)) AS `Variant Inventory Qty`,`EK-Preis` AS `Cost per item`, 'DE' AS `Variant Country of Origin`,(SELECT BILD from Artikelimport Where ARTNR=CONCAT('WO',artikel.ArtNr)) AS `Image Src`, (SELECT IMAGES from Artikelimport Where ARTNR=CONCAT('WO',artikel.ArtNr)) AS `ImagesNN`, '5' AS `Inventory Available:Shop location`,(SELECT ZUBEHOERNR from Artikelimport Where ARTNR=CONCAT('WO',artikel.ArtNr)) AS `Zubehoer`, 'active' AS Status FROM artikel WHERE Round((`VK-Preis`*1.19),1) < 2000.0 AND (SELECT LAGER from Artikelimport Where ARTNR=CONCAT('WO',artikel.ArtNr))>10 AND (SELECT EAN from Artikelimport Where ARTNR=CONCAT('WO',artikel.ArtNr)) > 0 AND (SELECT BILD from Artikelimport Where ARTNR=CONCAT('WO',artikel.ArtNr))<>'' "
        ' An optional list of article numbers narrows the export. The 'WO' prefix is stripped
        ' because artikel.ArtNr holds the bare number, and CleanArtList removes everything else,
        ' so "WO123, WO456" becomes IN (123, 456).
        If (RadTextBox1.Text <> "") Then
            Dim limSW As String = " AND artikel.ArtNr IN (" & CleanArtList(Replace(Trim(RadTextBox1.Text), "WO", "")) & ")"
            command += limSW
        End If

        ' Fills dT1 with the query result; its column names are the query aliases, which the loop
        ' reads by name.
        oDBClasses.Load_TabledataMySql(command, dT1, oleConn1, strWHR)

        ' With no rows the handler stops before any file is created.
        If dT1.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            VTextBox1.Text = VTextBox1.Text & "Keine Datensätze zum Exportieren/Bestandsupdate vorhanden!" & vbCrLf
            VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now() & " ***" & vbCrLf
            VTextBox1.Refresh()
            Exit Sub
        End If
        ' Both file names use the export folder stored in Konfiguration under Name 'Exportpfad'
        ' (column docpath) plus a timestamp from Now(), with spaces turned into underscores and
        ' dots and colons removed.
        Dim sdatei1 As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & "ShopifyExport_" & Replace(Replace(Replace(Now().ToString, " ", "_"), ".", ""), ":", "")
        Dim sdatei5 As String = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & "ShopifyBestandsupdate_" & Replace(Replace(Replace(Now().ToString, " ", "_"), ".", ""), ":", "")

        ' A file already present under the same name is removed before writing.
        If System.IO.File.Exists(sdatei1 & ".csv") = True Then
            System.IO.File.Delete(sdatei1 & ".csv")
        End If
        If System.IO.File.Exists(sdatei5 & ".csv") = True Then
            System.IO.File.Delete(sdatei5 & ".csv")
        End If

        Try
            ' Both writers use UTF-8, which writes a byte-order mark, and LF line ends (vbLf);
            ' append is False, so each file starts empty.
            Dim csvFile1 As New IO.StreamWriter(sdatei1 & ".csv", False, System.Text.Encoding.UTF8)
            Dim csvFile2 As New IO.StreamWriter(sdatei5 & ".csv", False, System.Text.Encoding.UTF8)

            Dim tmp1 As String = String.Empty
            Dim tmp2 As String = String.Empty

            ' Export header: 52 columns, ending with Status. Data rows must emit fields in exactly
            ' this order, so a column added here needs a matching field in each row builder and a
            ' shift of ImporttoMaria's indexes.
            tmp1 = "Handle,Title,Body (HTML),Vendor,Product Category,Type,Tags,Published,Option1 Name,Option1 Value,Option2 Name,Option2 Value,Option3 Name,Option3 Value,Variant SKU,Variant Grams,Variant Inventory Tracker,Variant Inventory Qty,Variant Inventory Policy,Variant Fulfillment Service,Variant Price,Variant Compare At Price,Variant Requires Shipping,Variant Taxable,Variant Barcode,Image Src,Image Position,Image Alt Text,Gift Card,SEO Title,SEO Description,Google Shopping / Google Product Category,Google Shopping / Gender,Google Shopping / Age Group,Google Shopping / MPN,Google Shopping / AdWords Grouping,Google Shopping / AdWords Labels,Google Shopping / Condition,Google Shopping / Custom Product,Google Shopping / Custom Label 0,Google Shopping / Custom Label 1,Google Shopping / Custom Label 2,Google Shopping / Custom Label 3,Google Shopping / Custom Label 4,Variant Image,Variant Weight Unit,Variant Tax Code,Cost per item,Price / International,Compare At Price / International,Variant Country of Origin"
            tmp1 = tmp1 & ",Status"
            tmp1 = tmp1 & vbLf

            ' Update-file header: the export header without Image Src, Image Position and Status,
            ' giving 49 columns.
            tmp2 = "Handle,Title,Body (HTML),Vendor,Product Category,Type,Tags,Published,Option1 Name,Option1 Value,Option2 Name,Option2 Value,Option3 Name,Option3 Value,Variant SKU,Variant Grams,Variant Inventory Tracker,Variant Inventory Qty,Variant Inventory Policy,Variant Fulfillment Service,Variant Price,Variant Compare At Price,Variant Requires Shipping,Variant Taxable,Variant Barcode,Image Alt Text,Gift Card,SEO Title,SEO Description,Google Shopping / Google Product Category,Google Shopping / Gender,Google Shopping / Age Group,Google Shopping / MPN,Google Shopping / AdWords Grouping,Google Shopping / AdWords Labels,Google Shopping / Condition,Google Shopping / Custom Product,Google Shopping / Custom Label 0,Google Shopping / Custom Label 1,Google Shopping / Custom Label 2,Google Shopping / Custom Label 3,Google Shopping / Custom Label 4,Variant Image,Variant Weight Unit,Variant Tax Code,Cost per item,Price / International,Compare At Price / International,Variant Country of Origin"
            tmp2 = tmp2 & vbLf
            ' With RadCheckBox1 checked the export drops Image Src and Image Position, leaving 50
            ' columns. The row builder skips the same two fields, and ImporttoMaria's indexes
            ' assume this layout, with Status at 49.
            If RadCheckBox1.Checked = True Then
                tmp1 = Replace(tmp1, "Image Src,Image Position,", "")
            End If
            csvFile1.Write(tmp1)
            csvFile2.Write(tmp2)

            tmp1 = String.Empty
            tmp2 = String.Empty

            Dim bsku As Boolean = False
            For i = 0 To dT1.Rows.Count - 1
                ' The price text has its dots removed and commas turned into dots before
                ' conversion, so "1.299,9" becomes "1299.9". The same rewrite is applied when the
                ' price is written.
                If CDbl(Replace(Replace(dT1.Rows(i).Item("Variant Price").ToString, ".", ""), ",", ".")) <= 0 Then
                    Continue For
                End If
                ' Rows whose Type matches one of these 17 groups, compared case-insensitively, are
                ' left out of both files.
                If UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Anwendungen") Or UCase(dT1.Rows(i).Item("Type").ToString) = UCase("AV-Zubehör") Or UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Bridges & Router") Or UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Eingabe Adapter") Or UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Ersatzteile") Or UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Gehäuse") Or UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Komponenten") Or UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Netzwerk") Or UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Netzwerkadapter") Or UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Netzwerkgeräte") Or UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Repeater & Transceiver") Or UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Speicheradapter") Or UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Speicherkabel") Or UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Systemzubehör") Or UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Ausgabe Kabel") Or UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Medien") Or UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Verbrauchsmaterial") Then
                    Continue For
                End If
                ' A double quote in the handle or title is replaced with " Zoll" because each
                ' field is wrapped in double quotes and an inner quote would close it. The handle
                ' is appended before the " EDU " test, so that test must clear tmp1 before
                ' skipping.
                tmp1 = tmp1 & """" & Replace(dT1.Rows(i).Item("Handle").ToString, """", " Zoll") & ""","
                If (InStr(dT1.Rows(i).Item("Title").ToString, " EDU ") > 0) Then
                    tmp1 = String.Empty
                    Continue For
                End If
                tmp1 = tmp1 & """" & Replace(dT1.Rows(i).Item("Title").ToString, """", " Zoll") & ""","
                ' Body (HTML) from the query is a bullet list built from Tech_Daten, or from the
                ' name when Tech_Daten is empty, with its ' | ' separators turned into line breaks
                ' and followed by a product link and the vendor. Inner double quotes become " '"
                ' so the quoted field is not closed early, and " Co., Ltd." loses its comma.
                tmp1 = tmp1 & """" & Replace(Replace(dT1.Rows(i).Item("Body (HTML)").ToString, """", " '"), " Co., Ltd.", " Co. Ltd.") & ""","
                ' Vendor is quoted, with inner double quotes doubled, so a comma in it stays in
                ' this column.
                tmp1 = tmp1 & """" & Replace(Replace(dT1.Rows(i).Item("Vendor").ToString, " Co., Ltd.", " Co. Ltd."), """", """""") & ""","
                ' Some Types get a fixed product-category code, matched case-insensitively on the
                ' whole Type text; any other Type keeps the query's default.
                If (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("ALL-IN-ONE")) Then
                    tmp1 = tmp1 & """" & "el-6-3" & """" & ","
                ElseIf (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("FIREWALL")) Then
                    tmp1 = tmp1 & """" & "el-12-7" & """" & ","
                ElseIf (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Laptops")) Then
                    tmp1 = tmp1 & """" & "el-6-6" & """" & ","
                ElseIf (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("LCD")) Then
                    tmp1 = tmp1 & """" & "el-17-1" & """" & ","
                ElseIf (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Monitore")) Then
                    tmp1 = tmp1 & """" & "el-17-1" & """" & ","
                ElseIf (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Mäuse")) Then
                    tmp1 = tmp1 & """" & "el-7-9-12-11" & """" & ","
                ElseIf (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("MOBILE")) Then
                    tmp1 = tmp1 & """" & "el-6-6" & """" & ","
                ElseIf (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("PAD")) Then
                    tmp1 = tmp1 & """" & "el-6-8" & """" & ","
                ElseIf (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Telefone")) Then
                    tmp1 = tmp1 & """" & "el-4-8" & """" & ","
                ElseIf (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Tablets")) Then
                    tmp1 = tmp1 & """" & "el-6-8" & """" & ","
                ElseIf (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("PC")) Then
                    tmp1 = tmp1 & """" & "el-6-3" & """" & ","
                ElseIf (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("PC- & Netzwerkkameras")) Then
                    tmp1 = tmp1 & """" & "co-2-8" & """" & ","
                ElseIf (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("SERVER")) Then
                    tmp1 = tmp1 & """" & "el-6-2" & """" & ","
                ElseIf (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Software")) Then
                    tmp1 = tmp1 & """" & "so-1-12" & """" & ","
                ElseIf (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Taschen")) Then
                    tmp1 = tmp1 & """" & "lb-1" & """" & ","
                ElseIf (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Tastaturen")) Then
                    tmp1 = tmp1 & """" & "el-7-9-12-8" & """" & ","
                ElseIf (UCase(dT1.Rows(i).Item("Type").ToString) = UCase("Netzteile & USVs")) Then
                    ' This Type is dropped only after several fields were built, so tmp1 is
                    ' cleared first.
                    tmp1 = String.Empty
                    Continue For
                Else
                    tmp1 = tmp1 & """" & dT1.Rows(i).Item("Product Category").ToString & """" & ","
                End If
                tmp1 = tmp1 & """" & dT1.Rows(i).Item("Type").ToString & """" & ","
                tmp1 = tmp1 & """" & dT1.Rows(i).Item("Tags").ToString & """" & ","
                ' Published, Option1 Name and Option1 Value are written unquoted; the four empty
                ' fields after them fill the Option2 and Option3 name and value columns.
                tmp1 = tmp1 & dT1.Rows(i).Item("Published").ToString & ","
                tmp1 = tmp1 & dT1.Rows(i).Item("Option1 Name").ToString & ","
                tmp1 = tmp1 & dT1.Rows(i).Item("Option1 Value").ToString & ","
                tmp1 = tmp1 & ","
                tmp1 = tmp1 & ","
                tmp1 = tmp1 & ","
                tmp1 = tmp1 & ","
                tmp1 = tmp1 & dT1.Rows(i).Item("Variant SKU").ToString & ","
                ' Thirteen fixed SKUs are excluded. tmp1 is cleared and the Else branch that
                ' writes both rows is skipped, so nothing for that article reaches either file.
                If dT1.Rows(i).Item("Variant SKU").ToString = "WO1480251" Or dT1.Rows(i).Item("Variant SKU").ToString = "WO1480250" Or dT1.Rows(i).Item("Variant SKU").ToString = "WO2471123" Or dT1.Rows(i).Item("Variant SKU").ToString = "WO1400237" Or dT1.Rows(i).Item("Variant SKU").ToString = "WO1480280" Or dT1.Rows(i).Item("Variant SKU").ToString = "WO1480119" Or dT1.Rows(i).Item("Variant SKU").ToString = "WO1480184" Or dT1.Rows(i).Item("Variant SKU").ToString = "WO3809206" Or dT1.Rows(i).Item("Variant SKU").ToString = "WO1480267" Or dT1.Rows(i).Item("Variant SKU").ToString = "WO1480361" Or dT1.Rows(i).Item("Variant SKU").ToString = "WO5607088" Or dT1.Rows(i).Item("Variant SKU").ToString = "WO1480960" Or dT1.Rows(i).Item("Variant SKU").ToString = "WO1480185" Then
                    tmp1 = String.Empty
                Else
                    ' An empty Variant Grams field, then TRUE in Variant Inventory Tracker.
                    tmp1 = tmp1 & ","
                    tmp1 = tmp1 & "TRUE,"
                    ' The update row shares fields 0 to 16 (Handle through Variant Inventory
                    ' Tracker) with the export row, so it is copied here, and from now on both
                    ' strings are extended in step.
                    tmp2 = tmp1
                    tmp1 = tmp1 & dT1.Rows(i).Item("Variant Inventory Qty").ToString & ","
                    ' The update file carries -1 as the inventory quantity instead of the stock
                    ' value.
                    tmp2 = tmp2 & "-1,"
                    tmp1 = tmp1 & dT1.Rows(i).Item("Variant Inventory Policy").ToString & ","
                    tmp2 = tmp2 & dT1.Rows(i).Item("Variant Inventory Policy").ToString & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & Replace(Replace(dT1.Rows(i).Item("Variant Price").ToString, ".", ""), ",", ".") & ","
                    tmp2 = tmp2 & Replace(Replace(dT1.Rows(i).Item("Variant Price").ToString, ".", ""), ",", ".") & ","
                    tmp1 = tmp1 & "," 'Compare-At-Price
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & dT1.Rows(i).Item("Variant Requires Shipping").ToString & ","
                    tmp2 = tmp2 & dT1.Rows(i).Item("Variant Requires Shipping").ToString & ","
                    tmp1 = tmp1 & dT1.Rows(i).Item("Variant Taxable").ToString & ","
                    tmp2 = tmp2 & dT1.Rows(i).Item("Variant Taxable").ToString & ","
                    tmp1 = tmp1 & dT1.Rows(i).Item("Variant Barcode").ToString & ","
                    tmp2 = tmp2 & dT1.Rows(i).Item("Variant Barcode").ToString & ","
                    ' Image Src and Image Position (1 for the main image) go only into the export
                    ' file, and only when image columns are enabled; the update header never has
                    ' them.
                    If Not RadCheckBox1.Checked Then
                        tmp1 = tmp1 & dpathpic & dT1.Rows(i).Item("Image Src").ToString & ","
                        tmp1 = tmp1 & "1,"
                    End If
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    ' Counting from the header, this constant lands in the Google Shopping /
                    ' Google Product Category column, and the barcode a few fields later lands in
                    ' Google Shopping / MPN.
                    tmp1 = tmp1 & """" & dT1.Rows(i).Item("Smart Collections").ToString & """" & ","
                    tmp2 = tmp2 & """" & dT1.Rows(i).Item("Smart Collections").ToString & """" & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & dT1.Rows(i).Item("Variant Barcode").ToString & ","
                    tmp2 = tmp2 & dT1.Rows(i).Item("Variant Barcode").ToString & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    ' The main image URL is repeated in the Variant Image column of both files;
                    ' ImporttoMaria reads it from index 42.
                    tmp1 = tmp1 & dpathpic & dT1.Rows(i).Item("Image Src").ToString & ","
                    tmp2 = tmp2 & dpathpic & dT1.Rows(i).Item("Image Src").ToString & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    ' Cost per item gets the same dot and comma rewrite as the price;
                    ' ImporttoMaria reads it from index 45.
                    tmp1 = tmp1 & Replace(Replace(dT1.Rows(i).Item("Cost per item").ToString, ".", ""), ",", ".") & ","
                    tmp2 = tmp2 & Replace(Replace(dT1.Rows(i).Item("Cost per item").ToString, ".", ""), ",", ".") & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & ","
                    tmp2 = tmp2 & ","
                    tmp1 = tmp1 & "DE"
                    tmp2 = tmp2 & "DE"
                    ' Status is quoted and only the export file gets it; the update file ends with
                    ' Variant Country of Origin, matching its header.
                    tmp1 = tmp1 & ",""" & dT1.Rows(i).Item("Status").ToString & """"
                    tmp1 = tmp1 & vbLf
                    tmp2 = tmp2 & vbLf
                    ' Each main row is written and its buffers cleared before any image rows, so
                    ' the image rows follow their product directly.
                    csvFile1.Write(tmp1)
                    tmp1 = String.Empty
                    csvFile2.Write(tmp2)
                    tmp2 = String.Empty
                    ' With image columns disabled, extra image rows are not written either, so
                    ' every export line keeps the 50-column layout that ImporttoMaria reads.
                    If RadCheckBox1.Checked = True Then
                        Continue For
                    End If
                    ' Extra images come from ImagesNN split on '|', with empty pieces dropped.
                    ' imgz starts at 1 for the main image and is raised before each row, so
                    ' "a.jpg|b.jpg|" yields two rows with positions 2 and 3.
                    Dim imgz As Integer = 1
                    Dim retPos As Integer
                    Dim knddaten As String = dT1.Rows(i).Item("ImagesNN").ToString
                    Dim arrJ As Object
                    arrJ = knddaten.Split(New Char() {"|"c}, StringSplitOptions.RemoveEmptyEntries)
                    For retPos = 0 To arrJ.length - 1
                        imgz = imgz + 1
                        ' An image row carries only the handle, which ties it to its product, plus
                        ' the image URL and its position in the Image Src and Image Position
                        ' columns; the other fields stay empty.
                        tmp1 = tmp1 & """" & Replace(dT1.Rows(i).Item("Handle").ToString, """", " Zoll") & ""","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & dpathpic & Trim(arrJ(retPos)) & ","
                        tmp1 = tmp1 & imgz.ToString & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ","
                        tmp1 = tmp1 & ""
                        tmp1 = tmp1 & vbLf
                        csvFile1.Write(tmp1)
                        tmp1 = String.Empty
                    Next
                End If
            Next
            ' Closing flushes the buffered rows to disk; the files are complete only after this.
            csvFile1.Close()
            csvFile2.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            VTextBox1.Text = VTextBox1.Text & ex.Message & vbCrLf
            VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now() & " ***" & vbCrLf
            VTextBox1.Refresh()
            Exit Sub
        End Try


        ' Without RadCheckBox1 the two files are the end result. With it, the export file is
        ' loaded into the table, and the completion text depends on ImporttoMaria leaving result
        ' empty.
        If Not RadCheckBox1.Checked Then
            VTextBox1.Text = VTextBox1.Text & vbCrLf & "Exportdatei " & sdatei1 & ".csv erstellt!" & vbCrLf & "Updatedatei " & sdatei5 & ".csv erstellt!" & vbCrLf & " *** ENDE " & Now() & " ***"
            VTextBox1.Refresh()
        Else
            ImporttoMaria(sdatei1 & ".csv")
            ' On a failed import ImporttoMaria has already written the error to VTextBox1, so
            ' nothing more is printed here.
            If result = "" Then
                VTextBox1.Text = VTextBox1.Text & vbCrLf & "Exportdatei " & sdatei1 & ".csv erstellt!" & vbCrLf & "Updatedatei " & sdatei5 & ".csv erstellt!" & vbCrLf & "- ShopifySyn-Tabelle erstellt - Starten Sie die Shopify-API zum Update der Produkte - " & vbCrLf & " *** ENDE " & Now() & " ***"
                VTextBox1.Refresh()
            End If
        End If
        Me.Cursor = Cursors.Default


    End Sub

    Private Sub Shopifyexport_Load(sender As Object, e As EventArgs) Handles Me.Load
        VTextBox1.Text = ""
        VTextBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Opens the address from the ShopifySyncUrl app setting. On Unix it is passed to xdg-open;
    ''' elsewhere it is given to Process.Start directly.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", System.Configuration.ConfigurationManager.AppSettings("ShopifySyncUrl"))
        Else
            Call Process.Start(System.Configuration.ConfigurationManager.AppSettings("ShopifySyncUrl"))
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds shopify_import_article and fills it from an export CSV written with image columns
    ''' off. Each line is parsed with QuoteSplit and selected fields are inserted by index, so the
    ''' indexes depend on the 50-column layout. Stops at the first insert error other than a
    ''' duplicate SKU, after reporting it; leaves result empty on success and sets it to the error
    ''' text on failure.
    ''' </summary>
    Private Sub ImporttoMaria(fname As String)
        ' The table is dropped and recreated on each import, so it holds only rows from the latest
        ' file. A failed drop, such as when the table does not exist yet, has no effect because
        ' the next statement overwrites result.
        Dim strSQLTemp As String = "DROP TABLE shopify_import_article "
        Try
            result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
        Catch ex As Exception

        End Try
        ' VariantSku has a unique key, so a second line with the same SKU fails with a
        ' duplicate-entry error, which the loop skips; the first line for a SKU wins.
        strSQLTemp = "CREATE TABLE If Not EXISTS shopify_import_article (Id BIGINT UNSIGNED Not NULL AUTO_INCREMENT, ImportedAt DateTime Not NULL Default CURRENT_TIMESTAMP, Handle VARCHAR(255) NULL, Title VARCHAR(500) NULL, Vendor VARCHAR(255) NULL, Tags Text NULL, VariantSku VARCHAR(100) Not NULL, VariantInventoryQty Int Not NULL Default 0,   VariantPrice Decimal(18, 4) NULL, CostPerItem Decimal(18, 4) NULL,  VariantInventoryPolicy VARCHAR(50) NULL, VariantImage Text NULL, Status VARCHAR(50) NULL, RawSource VARCHAR(50) NULL Default 'CSV', PRIMARY KEY(Id), UNIQUE KEY  ux_shopify_import_article_sku (VariantSku), Index ix_shopify_import_article_importedat(ImportedAt), Index ix_shopify_import_article_handle (Handle), Index ix_shopify_import_article_vendor(Vendor), Index ix_shopify_import_article_status (Status), Index ix_shopify_import_article_price(VariantPrice), Index ix_shopify_import_article_stock (VariantInventoryQty) ) ENGINE = InnoDB Default CHARSET = utf8mb4 COLLATE = utf8mb4_unicode_ci;"
        Try
            result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
        Catch ex As Exception

        End Try
        ' Only the create statement's outcome is checked; if it failed, the file is never read.
        If result <> "" Then
            Me.Cursor = Cursors.Default
            VTextBox1.Text = VTextBox1.Text & result & vbCrLf
            VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now() & " ***" & vbCrLf
            VTextBox1.Refresh()
            Application.DoEvents()
            Exit Sub
        End If
        ' The log text from before the import is kept so each progress update replaces the
        ' previous progress line instead of adding one.
        Dim prozess1 As String = VTextBox1.Text
        Dim sr As System.IO.StreamReader = Nothing
        Try
            sr = New System.IO.StreamReader(fname, System.Text.Encoding.UTF8)
            Dim recCount As Integer = 0
            Dim recCount1 As Integer = 0
            Dim dtmp As List(Of String)


            While sr.Peek() >= 0
                ' Quote handling keeps commas inside quoted fields such as Title or Body in their
                ' field.
                dtmp = QuoteSplit(sr.ReadLine, ",")
                ' Lines whose Status (index 49) is DRAFT are skipped. The header has "Status"
                ' there, so it still reaches the first-line skip below.
                If UCase(dtmp(49)) = "DRAFT" Then
                    Continue While
                End If
                strSQLTemp = "INSERT INTO shopify_import_article (ImportedAt,Handle,Title,Vendor,Tags,VariantSku,VariantInventoryQty,VariantPrice,CostPerItem,VariantInventoryPolicy,VariantImage,Status,RawSource) VALUES("

                ' recCount1 counts lines that reach this point and recCount only data lines, so
                ' the first line, the header, is skipped and progress starts at 1 for the first
                ' product.
                recCount1 = recCount1 + 1
                If recCount1 = 1 Then
                    Continue While
                Else
                    recCount = recCount + 1
                    VTextBox1.Text = prozess1 & "*** Info: Import Shopify-Importdatei aus " & fname & " Zeile " & recCount & vbCrLf
                    VTextBox1.Refresh()
                    ' DoEvents lets the form repaint and handle input between inserts during a
                    ' long import.
                    Application.DoEvents()
                    Me.Cursor = Cursors.WaitCursor
                    ' Values are taken by index in the 50-column export: 0 Handle, 1 Title, 3
                    ' Vendor, 6 Tags, 14 SKU, 17 stock, 18 inventory policy, 20 price, 42 Variant
                    ' Image, 45 cost and 49 Status, stored upper-case. Every value is escaped and
                    ' quoted, numeric ones included. ImportedAt is the first ten characters of
                    ' Now() passed through Datum_english.
                    strSQLTemp = strSQLTemp & "'" & oDBClasses.Datum_english(Strings.Left(Now(), 10)) & "','" & EscapeSql(dtmp(0)) & "','" & EscapeSql(dtmp(1)) & "','" & EscapeSql(dtmp(3)) & "','" & EscapeSql(dtmp(6)) & "','" & EscapeSql(dtmp(14)) & "','" & EscapeSql(dtmp(17)) & "','" & EscapeSql(dtmp(20)) & "','" & EscapeSql(dtmp(45)) & "','" & EscapeSql(dtmp(18)) & "','" & EscapeSql(dtmp(42)) & "','" & EscapeSql(UCase(dtmp(49))) & "','CSV')"
                    result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
                    If result = "" Then

                    Else
                        ' A duplicate SKU is skipped rather than treated as an error.
                        If InStr(result, "Duplicate entry ") > 0 Then
                            Continue While
                        End If
                        ' Any other insert error is shown, the reader is closed, and the import
                        ' ends with result still holding the error text.
                        Me.Cursor = Cursors.Default
                        VTextBox1.Text = VTextBox1.Text & result & vbCrLf
                        VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now() & " ***" & vbCrLf
                        VTextBox1.Refresh()
                        Me.Refresh()
                        Application.DoEvents()
                        sr.Close()
                        Exit Sub
                    End If
                End If


            End While

            ' Reaching the end of the file clears result, which signals success to
            ' RadButton1_Click; otherwise a skipped duplicate could leave its message there.
            sr.Close()
            result = ""
        Catch e As Exception
            If sr IsNot Nothing Then sr.Close()
            result = e.ToString
            VTextBox1.Text = "*** Fehler beim Import von Shopify-Importdatei " & e.ToString & vbCrLf
            VTextBox1.Refresh()
            Application.DoEvents()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
