Imports System.IO
Imports System.Text
Imports System.IO.Compression
Imports Microsoft.VisualBasic.FileIO

Imports Telerik.WinControls
Imports System.Configuration

Public Class Wortmannimport
    ''' <summary>
    ''' Helper whose ExecSQLSQLMySql returns an empty string on success; the import treats any other
    ''' text as an error message to print before aborting.
    ''' </summary>
    Dim oDBClasses As DBClasses
    Dim dataTable1 As DataTable
    Dim oleConn1 As Devart.Data.MySql.MySqlConnection
    Dim strSQLTemp As String
    ''' <summary>
    ''' Holds the text from the most recent ExecSQLSQLMySql call in the import routine; an empty
    ''' string means the statement succeeded.
    ''' </summary>
    Dim result As String

    ''' <summary>
    ''' Counter of the download loop over the remote file list, kept at class level.
    ''' </summary>
    Dim i As Integer
    Dim erg1 As String
    ''' <summary>
    ''' Set to True by Content or Wortmann when their catch block runs; the download loop checks it
    ''' after each call and aborts the run.
    ''' </summary>
    Dim importFehler As Boolean


    ''' <summary>
    ''' Request and response of the file currently being downloaded; each loop pass replaces them.
    ''' </summary>
    Dim request As System.Net.FtpWebRequest
    Dim response As System.Net.FtpWebResponse


    ''' <summary>
    ''' Creates the database helper and connection objects before the designer controls are built.
    ''' </summary>
    Public Sub New()
        oDBClasses = New DBClasses
        dataTable1 = New DataTable
        oleConn1 = New Devart.Data.MySql.MySqlConnection
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Runs the whole import: prepare the export folder, list the remote files, rebuild the staging
    ''' tables, download and parse each file, index the staging table, then copy the filtered rows
    ''' into Artikel. Every failure writes an ABBRUCH line to the log box and returns, leaving the
    ''' steps done so far in place.
    ''' </summary>
    Private Sub Datenimport_Load()

        ' The flag keeps its value between runs, so it is reset before any file is parsed.
        importFehler = False
        VTextBox1.Text = "*** Info: Import wurde gestartet ..." & vbNewLine
        VTextBox1.Text = VTextBox1.Text & "*** START " & Now & " ***" & vbNewLine
        VTextBox1.Visible = 1
        VTextBox1.Refresh()
        Cursor = Cursors.WaitCursor

        Try
            ' Backslashes in the configured path become forward slashes, and the supplier
            ' subfolder is appended; CreateDirectory does nothing if the folder already exists.
            Directory.CreateDirectory(Replace(ConfigurationManager.AppSettings("Exportpfad"), "\", "/") & "Wortmann/")
        Catch exnDir As Exception
            Cursor = Cursors.Default
            VTextBox1.Text = VTextBox1.Text & "*** Fehler: Verzeichnis 'Data/Export/Wortmann/' kann auf C: nicht angelegt werden." & vbNewLine
            VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now & " ***" & vbNewLine
            VTextBox1.Refresh()
            System.Windows.Forms.Application.DoEvents()
            Exit Sub
        End Try

        Dim FileListWort As List(Of String) = New List(Of String)
        Dim m_ExceptionInfo As System.Exception = Nothing
        ' ListRemoteFiles stores any FTP error in m_ExceptionInfo and returns whatever names it
        ' read, so a failed listing arrives here as an empty list and is reported as having no
        ' price lists.
        FileListWort = ListRemoteFiles(ConfigurationManager.AppSettings("WortmannFtp"), "<FTP_USER>", "<FTP_PASSWORD>", m_ExceptionInfo)


        If FileListWort.Count = 0 Then
            Cursor = Cursors.Default
            VTextBox1.Text = VTextBox1.Text & "*** Fehler: Keine Preislisten auf dem FTP-Server vorhanden!" & vbNewLine
            VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now & " ***" & vbNewLine
            VTextBox1.Refresh()
        Else

            Cursor = Cursors.WaitCursor
            ' The old view, staging table and content table are dropped with their errors ignored,
            ' so a first run without these objects still continues.
            strSQLTemp = "DROP VIEW Artikelgruppen "
            Try
                result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
            Catch
            End Try
            strSQLTemp = "DROP TABLE Artikelimport "
            Try
                result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
            Catch
            End Try
            ' Removes the articles loaded by the previous import (numbers above 10000) but keeps
            ' 9999999 and all lower numbers. Because this runs before any download, an abort later
            ' on leaves Artikel without these rows until a later run completes.
            strSQLTemp = "DELETE FROM Artikel WHERE ArtNr>10000 and ArtNr<>9999999"
            Try
                result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
            Catch
            End Try

            strSQLTemp = "DROP TABLE Content "
            Try
                result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
            Catch
            End Try
            ' Staging table for the parsed catalog; the id column is auto-increment, so rows keep
            ' the file order, and the final copy selects only id > 0.
            strSQLTemp = "    CREATE TABLE Artikelimport ("
            strSQLTemp += "id MEDIUMINT NOT NULL AUTO_INCREMENT,"
            strSQLTemp += "TECH_DATEN nvarchar(4000) NULL,"
            strSQLTemp += "ARTBEZ nvarchar(200) NULL,"
            strSQLTemp += "ARTNR nvarchar(15) NULL,"
            strSQLTemp += "VK1 Int NULL,"
            strSQLTemp += "VK2 Int NULL,"
            strSQLTemp += "EKPREIS float NULL,"
            strSQLTemp += "VK3 float NULL,"
            strSQLTemp += "VK4 float NULL,"
            strSQLTemp += "VK5 float NULL,"
            strSQLTemp += "WARENGR nvarchar(5) NULL,"
            strSQLTemp += "GRUPPE1 nvarchar(80) NULL,"
            strSQLTemp += "HERSTELLER nvarchar(80) NULL,"
            strSQLTemp += "GRUPPE2 nvarchar(80) NULL,"
            strSQLTemp += "GRUPPE3 nvarchar(80) NULL,"
            strSQLTemp += "LAGER INT NULL,"
            strSQLTemp += "EAN BIGINT NULL,"
            strSQLTemp += "BILD nvarchar(30) NULL,"
            strSQLTemp += "IMAGES nvarchar(4000) NULL,"
            strSQLTemp += "ZUBEHOERNR nvarchar(4000) NULL,"
            strSQLTemp += "PRIMARY KEY (id))"
            result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
            If result <> "" Then
                Cursor = Cursors.Default
                VTextBox1.Text = VTextBox1.Text & result & vbNewLine
                VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now & " ***" & vbNewLine
                VTextBox1.Refresh()
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End If
            ' Lookup table of article descriptions keyed by prefixed article number; Wortmann
            ' reads it once per catalog row and again in its INSERT subquery.
            strSQLTemp = "    CREATE TABLE content ("
            strSQLTemp += "id MEDIUMINT NOT NULL AUTO_INCREMENT,"
            strSQLTemp += "TECH_DATEN nvarchar(4000) NULL,"
            strSQLTemp += "ARTNR nvarchar(15) NULL, PRIMARY KEY (id))"
            result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
            If result <> "" Then
                Cursor = Cursors.Default
                VTextBox1.Text = VTextBox1.Text & result & vbNewLine
                VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now & " ***" & vbNewLine
                VTextBox1.Refresh()
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End If

            ' Each listed file is downloaded into the export folder, but only content.csv and
            ' productcatalog.csv are parsed. Catalog rows find their descriptions only if
            ' content.csv appears earlier in the listing, because the content table is filled
            ' during the same loop.
            For i = 0 To FileListWort.Count - 1

                request = System.Net.WebRequest.Create(ConfigurationManager.AppSettings("WortmannFtp") & FileListWort.Item(i))

                request.Method = System.Net.WebRequestMethods.Ftp.DownloadFile
                request.Credentials = New System.Net.NetworkCredential("<FTP_USER>", "<FTP_PASSWORD>")

                response = CType(request.GetResponse(), System.Net.FtpWebResponse)


                ' The file is copied in 10 KB chunks until Read returns 0; the Using blocks close
                ' both streams even when a read throws.
                Using responseStream As IO.Stream = request.GetResponse().GetResponseStream()
                    Using fileStream As IO.Stream = File.Create(Replace(ConfigurationManager.AppSettings("Exportpfad"), "\", "/") & "Wortmann/" & FileListWort.Item(i))
                        Dim bytes As Byte() = New Byte(10240 - 1) {}
                        Dim readBytesCount As Integer
                        Do
                            readBytesCount = responseStream.Read(bytes, 0, bytes.Length)
                            If readBytesCount > 0 Then
                                fileStream.Write(bytes, 0, readBytesCount)
                            End If
                        Loop While readBytesCount > 0
                        fileStream.Close()
                    End Using
                End Using

                ' The status text is kept so that the FTP reply code can be checked after the
                ' response is closed.
                erg1 = response.StatusDescription

                response.Close()

                ' The file names are compared exactly, so a different case or name is downloaded
                ' but not parsed.
                If FileListWort.Item(i) = "content.csv" Then
                    Call Content()
                    If importFehler Then
                        Cursor = Cursors.Default
                        VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now & " ***" & vbNewLine
                        VTextBox1.Refresh()
                        Exit Sub
                    End If
                    ' 226 is the FTP reply that reports a completed transfer; any other status is
                    ' logged as an error, but the run continues.
                    If InStr(erg1, "226 ") > 0 Then
                        VTextBox1.Text = VTextBox1.Text & "*** Download und Verarbeitung der Artikelbeschreibungen " & FileListWort.Item(i) & " erfolgreich! ***" & vbNewLine
                    Else
                        VTextBox1.Text = VTextBox1.Text & "*** Fehler beim Download oder der Verarbeitung der Artikelbeschreibungen " & FileListWort.Item(i) & vbNewLine & "*** FTP-Staus: " & response.StatusDescription & vbNewLine
                    End If
                End If

                ' Fills Artikelimport from the catalog, using the content table already filled for
                ' descriptions.
                If FileListWort.Item(i) = "productcatalog.csv" Then
                    Call Wortmann()
                    If importFehler Then
                        Cursor = Cursors.Default
                        VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now & " ***" & vbNewLine
                        VTextBox1.Refresh()
                        Exit Sub
                    End If
                    If InStr(erg1, "226 ") > 0 Then
                        VTextBox1.Text = VTextBox1.Text & "*** Download und Verarbeitung der Preisliste " & FileListWort.Item(i) & " erfolgreich! ***" & vbNewLine
                    Else
                        VTextBox1.Text = VTextBox1.Text & "*** Fehler beim Download oder der Verarbeitung der Preisliste " & FileListWort.Item(i) & vbNewLine & "*** FTP-Staus: " & response.StatusDescription & vbNewLine
                    End If
                End If

            Next

            ' The indexes are built after all staging rows are inserted, so the row inserts do not
            ' have to update them.
            strSQLTemp = "CREATE INDEX idx_GRUPPE1 ON Artikelimport(GRUPPE1)"
            result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
            If result <> "" Then
                Cursor = Cursors.Default
                VTextBox1.Text = VTextBox1.Text & result & vbNewLine
                VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now & " ***" & vbNewLine
                VTextBox1.Refresh()
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End If

            strSQLTemp = "CREATE INDEX idx_GRUPPE2 ON Artikelimport(GRUPPE2)"
            result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
            If result <> "" Then
                Cursor = Cursors.Default
                VTextBox1.Text = VTextBox1.Text & result & vbNewLine
                VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now & " ***" & vbNewLine
                VTextBox1.Refresh()
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End If

            strSQLTemp = "CREATE INDEX idx_GRUPPE3 ON Artikelimport(GRUPPE3)"
            result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
            If result <> "" Then
                Cursor = Cursors.Default
                VTextBox1.Text = VTextBox1.Text & result & vbNewLine
                VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now & " ***" & vbNewLine
                VTextBox1.Refresh()
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End If

            strSQLTemp = "CREATE INDEX idx_HERSTELLER ON Artikelimport(HERSTELLER)"
            result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
            If result <> "" Then
                Cursor = Cursors.Default
                VTextBox1.Text = VTextBox1.Text & result & vbNewLine
                VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now & " ***" & vbNewLine
                VTextBox1.Refresh()
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End If
            strSQLTemp = "CREATE INDEX idx_ARTBEZ ON Artikelimport(ARTBEZ)"
            result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
            If result <> "" Then
                Cursor = Cursors.Default
                VTextBox1.Text = VTextBox1.Text & result & vbNewLine
                VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now & " ***" & vbNewLine
                VTextBox1.Refresh()
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End If
            strSQLTemp = "CREATE INDEX idx_ARTNR ON Artikelimport(ARTNR)"
            result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
            If result <> "" Then
                Cursor = Cursors.Default
                VTextBox1.Text = VTextBox1.Text & result & vbNewLine
                VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now & " ***" & vbNewLine
                VTextBox1.Refresh()
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End If

            ' UNION with no ALL drops duplicate rows, so the view lists each distinct maker and
            ' group combination once.
            strSQLTemp = "CREATE VIEW Artikelgruppen AS SELECT HERSTELLER,GRUPPE1,GRUPPE2,GRUPPE3 FROM Artikelimport UNION SELECT HERSTELLER,GRUPPE1,GRUPPE2,GRUPPE3 FROM Artikelimport "
            result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
            If result <> "" Then
                Cursor = Cursors.Default
                VTextBox1.Text = VTextBox1.Text & result & vbNewLine
                VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now & " ***" & vbNewLine
                VTextBox1.Refresh()
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End If

            ' Copies staging rows that are in stock and not in the group 'Schulungen' into
            ' Artikel. Name holds the first 100 characters of ARTBEZ; name 2 holds characters 101
            ' to 300 plus the technical data, or the technical data alone, cut to 100. The nested
            ' REPLACE calls strip the listed tokens and letters from ARTNR, so 'WO1234' becomes
            ' '1234'. VK5 serves as both sale prices, and the configured tax value has its comma
            ' turned into a dot before it is placed in the SQL text.
            strSQLTemp = "INSERT into Artikel (Tech_Daten,Lager,Artikelname,Artikelname_2,ArtNr,Einheit,`EK-Preis`,`VK-Preis_MGL`,`VK-Preis`,Produktgruppe,Hersteller,MWST,Letzte_Aenderung) " _
            & "SELECT TECH_DATEN,0,RTRIM_ORACLE(LTRIM_ORACLE(Substring(ARTBEZ,1,100))), case when LTRIM_ORACLE(RTRIM_ORACLE(Substring(ARTBEZ,101,200))) <> '' then SUBSTRING(Concat(Concat(LTRIM_ORACLE(RTRIM_ORACLE(Substring(ARTBEZ,101,200))),' '),LTRIM_ORACLE(RTRIM_ORACLE(Tech_Daten))),1,100) ELSE SUBSTRING((LTRIM_ORACLE(RTRIM_ORACLE(Tech_Daten))),1,100) end," _
            & "Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(ARTNR,'PRO',''),'WOUK',''),'WOES',''),'WOCH',''),'WO',''),'DEMO',''),'C12',''),'C24',''),'C36',''),'CH',''),'AKTION',''),'E',''),'U',''),'B',''),'C',''),'WT',''), 'STCK', CAST(EKPREIS AS DECIMAL(20,4)),CAST(VK5 AS DECIMAL(20,3)),CAST(VK5 AS DECIMAL(20,2)),Left(GRUPPE3,30),left(HERSTELLER,50)," _
            & Replace(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'MWST19'", "Alias_Inhalt")), ",", ".") & ",CURRENT_DATE() " _
            & "FROM Artikelimport where id > 0 and GRUPPE1 <> 'Schulungen' and Lager > 0"
            result = oDBClasses.ExecSQLSQLMySql(strSQLTemp)
            If result <> "" Then
                Cursor = Cursors.Default
                VTextBox1.Text = VTextBox1.Text & result & vbNewLine
                VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now & " ***" & vbNewLine
                VTextBox1.Refresh()
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End If

            ' Reached only when every step above returned an empty result.
            VTextBox1.Text = VTextBox1.Text & vbNewLine & "*** ENDE " & Now & " ***"
            VTextBox1.Refresh()
            System.Windows.Forms.Application.DoEvents()
            Cursor = Cursors.Default

            Return

        End If


    End Sub

    ''' <summary>
    ''' Parses productcatalog.csv one line at a time. It maps the columns into the field array,
    ''' joins in the description from the content table, computes prices and image names, and
    ''' inserts one Artikelimport row per data line. An exception sets importFehler; an SQL error
    ''' only logs and returns.
    ''' </summary>
    Private Sub Wortmann()

        Dim z, iRs As Integer

        Dim SQL, SQLArtikel, result, SQLContent, resultContent As String
        Dim VKWort, VK3, EKWort As Double
        ' The field array is indexed by target meaning rather than by CSV column; only slots 1, 2,
        ' 3, 6 and 10 to 13 are used.
        Dim i1, field(30) As String
        Dim i2 As Object

        Dim strGroups As String

        ' A snapshot of the log text, so each progress line replaces the previous one instead of
        ' piling up.
        SQL = VTextBox1.Text
        Dim reader As StreamReader = Nothing

        Try
            'https://www.wortmann.de/content/files/images/ProductImages/small/item92140380012.jpg
            reader = New StreamReader(Replace(ConfigurationManager.AppSettings("Exportpfad"), "\", "/") & "Wortmann/productcatalog.csv", System.Text.Encoding.UTF8)
            Dim iSd As Integer
            Dim li As List(Of String)
            Dim eig, Image1, Image2, Images, FIDNr As String
            iRs = 0
            iSd = 0
            ' Peek returns -1 at the end of the stream, which ends the loop.
            Do Until reader.Peek() < 0
                ' A line with broken quoting throws from TextFieldParser, and the catch block
                ' below turns that into an import failure.
                li = QuoteSplit(reader.ReadLine(), ";")

                ' Scans every column of the line, but only the columns 0, 1, 3, 5, 13, 28, 29 and
                ' 30 are copied into their slots.
                For z = 0 To li.Count - 1

                    ' The article number gets the WO prefix, which matches the key Content stores,
                    ' so the description lookup can find it.
                    If z = 0 Then
                        field(3) = "WO" & li(z)
                    End If
                    If z = 3 Then
                        field(12) = li(z)
                    End If
                    If z = 5 Then
                        field(6) = li(z)
                    End If
                    If z = 1 Then
                        field(1) = li(z)
                    End If
                    ' Column 28 is the description; the language-tag filter below also reads it.
                    If z = 28 Then
                        field(2) = li(z)
                    End If
                    If z = 29 Then
                        field(11) = li(z)
                    End If
                    ' Column 30 holds the two lower group levels, separated by '|'.
                    If z = 30 Then
                        field(13) = li(z)
                    End If
                    
                    ' Column 13 fills WARENGR, with "0" stored as "Nicht"; the same column is also
                    ' written to LAGER and read by the image rule.
                    If z = 13 Then
                        field(10) = li(z)
                        If field(10) = "0" Then
                            field(10) = "Nicht"
                        End If
                    End If

                Next
                ' The first line is the header: its columns pass through the mapping, but the row
                ' is never inserted.
                iSd = iSd + 1

                If iSd = 1 Then
                Else

                    ' Rows whose description carries one of these country tags are skipped before
                    ' the counter goes up, so the progress number counts only imported rows.
                    If InStr(li(28), "[ES]") > 0 Or InStr(li(28), "[NL]") > 0 Or InStr(li(28), "[FR]") > 0 Or InStr(li(28), "[UK]") > 0 Or InStr(li(28), "[IT]") > 0 Or InStr(li(28), "[US]") > 0 Or InStr(li(28), "[BE]") > 0 Or InStr(li(28), "[CH]") > 0 Then
                        Continue Do
                    End If

                    ' An empty result means no description row exists for this article number.
                    SQLContent = RTrim(LTrim(oDBClasses.feldreadMySQL("content", "ARTNR", "'" & SqlText(field(3)) & "'", "TECH_DATEN")))

                    ' Column 1 gets the content description appended after a comma, or the catalog
                    ' description if there is none; an empty column 1 takes that text alone.
                    If RTrim(LTrim(field(1))) <> "" Then
                        If SQLContent <> "" Then
                            field(1) = field(1) & ", " & SQLContent
                        Else
                            field(1) = field(1) & ", " & field(2)
                        End If
                    Else
                        If SQLContent <> "" Then
                            field(1) = SQLContent
                        Else
                            field(1) = field(2)
                        End If
                    End If

                    iRs = iRs + 1
                    ' Also pumps window messages on every row, so the form stays responsive during
                    ' a long import.
                    VTextBox1.Text = SQL & "*** Info: Import von WO-Artikeldatensatz " & iRs & vbNewLine
                    VTextBox1.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    Cursor = Cursors.WaitCursor

                    ' Each pair replaces a two-character sequence with the German letter it
                    ' encodes, as found when UTF-8 text was read as single-byte characters;
                    ' apostrophes are removed afterwards.
                    field(11) = Replace(field(11), "Ã„", "Ä")
                    field(11) = Replace(field(11), "Ãœ", "Ü")
                    field(11) = Replace(field(11), "Ã–", "Ö")
                    field(11) = Replace(field(11), "Ã¤", "ä")
                    field(11) = Replace(field(11), "Ã¼", "ü")
                    field(11) = Replace(field(11), "Ã¶", "ö")
                    field(11) = Replace(field(11), "ÃŸ", "ß")
                    field(11) = Replace(field(11), "'", "")

                    field(12) = Replace(field(12), "Ã„", "Ä")
                    field(12) = Replace(field(12), "Ãœ", "Ü")
                    field(12) = Replace(field(12), "Ã–", "Ö")
                    field(12) = Replace(field(12), "Ã¤", "ä")
                    field(12) = Replace(field(12), "Ã¼", "ü")
                    field(12) = Replace(field(12), "Ã¶", "ö")
                    field(12) = Replace(field(12), "ÃŸ", "ß")
                    field(12) = Replace(field(12), "'", "")

                    field(13) = Replace(field(13), "Ã„", "Ä")
                    field(13) = Replace(field(13), "Ãœ", "Ü")
                    field(13) = Replace(field(13), "Ã–", "Ö")
                    field(13) = Replace(field(13), "Ã¤", "ä")
                    field(13) = Replace(field(13), "Ã¼", "ü")
                    field(13) = Replace(field(13), "Ã¶", "ö")
                    field(13) = Replace(field(13), "ÃŸ", "ß")
                    field(13) = Replace(field(13), "'", "")

                    ' The extra separator makes Split always return at least two items: "A|B"
                    ' gives {"A","B",""} and "A" gives {"A",""}, so i2(1) exists for the INSERT.
                    i1 = field(13) & "|"
                    i2 = Split(i1, "|")

                    ' The rate MWSTa applies while the current time lies between the two
                    ' configured dates, and MWST otherwise. Dots are removed from the price before
                    ' CDbl parses it. For a price of 100 and a rate of 19: Round(100 * 1.12, 1) =
                    ' 112, then 112 * 119 / 100 = 133.28.
                    If Now >= CDate(oDBClasses.app_value("Date_MWSTa_von")) And Now <= CDate(oDBClasses.app_value("Date_MWSTa_bis")) Then
                        VKWort = Math.Round(CDbl(Replace(field(6), ".", "")) * 1.12, 1) * (Val(oDBClasses.app_value("MWSTa")) + 100) / 100
                    Else
                        VKWort = Math.Round(CDbl(Replace(field(6), ".", "")) * 1.12, 1) * (Val(oDBClasses.app_value("MWST")) + 100) / 100
                    End If

                    ' Same tax choice as above, with a factor of 1.18: 100 gives 118, and 118 *
                    ' 1.19 = 140.42.
                    If Now >= CDate(oDBClasses.app_value("Date_MWSTa_von")) And Now <= CDate(oDBClasses.app_value("Date_MWSTa_bis")) Then
                        VK3 = Math.Round(CDbl(Replace(field(6), ".", "")) * 1.18, 1) * (Val(oDBClasses.app_value("MWSTa")) + 100) / 100
                    Else
                        VK3 = Math.Round(CDbl(Replace(field(6), ".", "")) * 1.18, 1) * (Val(oDBClasses.app_value("MWST")) + 100) / 100
                    End If
                    ' Untaxed price with the 1.18 factor; it is replaced by column 8 less 2.5 %
                    ' when that column is positive, so 200 gives 195.
                    EKWort = Math.Round(CDbl(Replace(field(6), ".", "")) * 1.18, 1)
                    If li(8) > 0 Then EKWort = li(8) - (li(8) * 0.025)

                    field(1) = Replace(field(1), "Ã„", "Ä")
                    field(1) = Replace(field(1), "Ãœ", "Ü")
                    field(1) = Replace(field(1), "Ã–", "Ö")
                    field(1) = Replace(field(1), "Ã¤", "ä")
                    field(1) = Replace(field(1), "Ã¼", "ü")
                    field(1) = Replace(field(1), "Ã¶", "ö")
                    field(1) = Replace(field(1), "ÃŸ", "ß")
                    field(1) = Replace(field(11), "'", "")

                    ' An empty column 2 becomes "0" so SqlNumber accepts it for the EAN column.
                    If li(2) = vbNullString Then
                        strGroups = "0"
                    Else
                        strGroups = li(2).ToString()
                    End If

                    ' Columns 21 and 22 supply image names; column 0 is the supplier number the
                    ' generated names are built from.
                    Image1 = Trim(li(21).ToString())
                    Image2 = Trim(li(22).ToString())
                    FIDNr = Trim(li(0).ToString())
                    Images = "https://www.wortmann.de/content/files/images/ProductImages/medium/"

                    ' Names are generated only when column 21 is empty.
                    If Image1 = vbNullString Then
                        ' No names are generated for the listed makers, when column 13 is below
                        ' 50, or when column 9 is above 2000.
                        If Trim(li(3).ToString()) = "-" Or Trim(li(3).ToString()) = "Microsoft" Or Trim(li(3).ToString()) = "ESET Deutschland" Or Trim(li(3).ToString()) = "Diverse Hersteller" Or Trim(li(3).ToString()) = "APC by Schneider Electric" Or Trim(li(3).ToString()) = "DeLock" Or Trim(li(3).ToString()) = "ID11 GmbH" Or Trim(li(3).ToString()) = "Online USV-Systeme AG" Or Trim(li(3).ToString()) = "Ubiquiti Networks" Or Trim(li(3).ToString()) = "Yubico" Or CInt(li(13)) < 50 Or li(9) > 2000 Then

                        Else
                            Try
                                ' The pattern is item + number + a five-digit suffix; number 123
                                ' gives item12310000.jpg, and Image2 ends as
                                ' item12320000.jpg|item12330000.jpg|item12340000.jpg.
                                Image1 = "item" & FIDNr & "10000.jpg"
                            Catch ex As System.Net.WebException
                                Exit Try
                            End Try
                            Try
                                Image2 = "item" & FIDNr & "20000.jpg"
                            Catch ex As System.Net.WebException
                                Exit Try
                            End Try

                            Try
                                If Image2 <> vbNullString Then
                                    Image2 = Image2 & "|item" & FIDNr & "30000.jpg"
                                Else
                                    Image2 = "item" & FIDNr & "30000.jpg"
                                End If
                            Catch ex As System.Net.WebException
                                Exit Try
                            End Try
                            Try
                                If Image2 <> vbNullString Then
                                    Image2 = Image2 & "|item" & FIDNr & "40000.jpg"
                                Else
                                    Image2 = "item" & FIDNr & "40000.jpg"
                                End If
                            Catch ex As System.Net.WebException
                                Exit Try
                            End Try

                        End If

                    End If

                    ' The description column is filled by a subquery on the content table, so a
                    ' missing match stores NULL. Text values pass through SqlText and number
                    ' strings through SqlNumber; SqlNumber throws on an invalid value, which lands
                    ' in the catch block. The doubles have commas turned into dots, so a
                    ' German-culture ToString such as "133,28" is written as 133.28.
                    SQLArtikel = "INSERT INTO Artikelimport (TECH_DATEN, ARTBEZ, ARTNR, VK1, VK2, EKPREIS, VK3, VK4, VK5, WARENGR, GRUPPE1, HERSTELLER, GRUPPE2, GRUPPE3, LAGER, EAN, BILD, IMAGES, ZUBEHOERNR) VALUES(" _
                            & "(Select TECH_DATEN from content where ARTNR='" & SqlText(Strings.Left(field(3), 15)) & "')," _
                            & "'" & SqlText(Replace(Strings.Left(field(2), 200), "'", "")) & "','" & SqlText(Strings.Left(field(3), 15)) & "',0,0," & SqlNumber(Replace(Replace(field(6), ".", ""), ",", ".")) & "," & Replace(RTrim(LTrim(VKWort.ToString())), ",", ".") & "," & Replace(RTrim(LTrim(VK3.ToString())), ",", ".") & "," & Replace(RTrim(LTrim(EKWort.ToString())), ",", ".") & ",'" & SqlText(field(10)) & "','" & SqlText(field(11)) & "','" & SqlText(field(12)) & "','" & SqlText(CStr(i2(0))) & "','" & SqlText(CStr(i2(1))) & "'," & SqlNumber(li(13).ToString()) & "," & SqlNumber(strGroups) & ",'" & SqlText(Image1) & "','" & SqlText(Image2) & "','" & SqlText(li(27).ToString()) & "')"


                    ' An SQL error closes the reader and returns without setting importFehler, so
                    ' the caller goes on with the next file.
                    result = oDBClasses.ExecSQLSQLMySql(SQLArtikel)
                    If result <> "" Then
                        Cursor = Cursors.Default
                        VTextBox1.Text = VTextBox1.Text & result & vbNewLine
                        VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now & " ***" & vbNewLine
                        VTextBox1.Refresh()
                        Me.Refresh()
                        System.Windows.Forms.Application.DoEvents()
                        reader.Close()
                        Exit Sub
                    End If

                End If

            Loop
            ' The reader is closed on the normal path, on the SQL-error return and in the catch
            ' block.
            reader.Close()

        Catch ex As Exception
            ' Any exception from parsing, conversion or SqlNumber ends the whole catalog import
            ' here.
            If reader IsNot Nothing Then reader.Close()
            importFehler = True
            VTextBox1.Text = SQL & "*** Fehler beim Import von WO-Artikeldatensatz " & iRs & vbNewLine & ex.ToString() & vbNewLine
            VTextBox1.Refresh()
            System.Windows.Forms.Application.DoEvents()
            Cursor = Cursors.Default
        End Try

        ' The wait cursor is set again even after an error; the caller restores the default cursor
        ' when it aborts.
        Cursor = Cursors.WaitCursor
    End Sub

    ''' <summary>
    ''' Loads content.csv into the content table. Column 0, with the WO prefix, is the key; column
    ''' 1, cleaned of table markup, is the text. The header line is skipped, and error handling
    ''' follows Wortmann.
    ''' </summary>
    Private Sub Content()
        Dim z, ir As Integer

        Dim SQL, result, SQLContent, resultContent As String
        Dim VKWort As Double
        Dim i1 As String

        ' A snapshot of the log text, so the progress line is rewritten instead of appended.
        SQL = VTextBox1.Text
        Dim reader As StreamReader = Nothing

        Try
            reader = New StreamReader(Replace(ConfigurationManager.AppSettings("Exportpfad"), "\", "/") & "Wortmann/content.csv", System.Text.Encoding.UTF8)

            Dim isc As Integer
            Dim li As List(Of String)
            Dim eig As String
            ir = 0
            isc = 0
            Do Until reader.Peek() < 0
                li = QuoteSplit(reader.ReadLine(), ";")

                ' The statement start is rebuilt for every line, so values from the previous row
                ' never carry over.
                SQLContent = "INSERT INTO Content (TECH_DATEN, ARTNR) VALUES("


                isc = isc + 1
                ' The first line is the header and is not inserted.
                If isc = 1 Then
                Else

                    ir = ir + 1
                    VTextBox1.Text = SQL & "*** Info: Import vom WO-Artikelbeschreibungen " & ir & vbNewLine
                    VTextBox1.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    Cursor = Cursors.WaitCursor

                    ' This is a shorter repair list than the one in Wortmann; only these five
                    ' sequences are replaced.
                    li(1) = Replace(li(1), "Ãœ", "Ü")
                    li(1) = Replace(li(1), "Ã¤", "ä")
                    li(1) = Replace(li(1), "Ã¼", "ü")
                    li(1) = Replace(li(1), "Ã¶", "ö")
                    li(1) = Replace(li(1), "ÃŸ", "ß")

                    ' Table tags are stripped and row ends become ", ", so "<tr><td>RAM</td><td>8
                    ' GB</td></tr>" becomes "RAM8 GB, ". The text is cut to 4000 characters and
                    ' the key to 15, matching the column sizes.
                    SQLContent += "'" & SqlText(Strings.Left(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(li(1), "<td>", ""), "</td>", ""), "<tr>", ""), "</tr>", ", "), "<table>", ""), "</table>", ""), "<strong>", ""), "</strong>", ""), "'", ""), 4000)) _
                       & "','" & SqlText(Strings.Left("WO" & li(0), 15)) & "')"

                    ' As in Wortmann, an SQL error logs and returns without setting importFehler.
                    resultContent = oDBClasses.ExecSQLSQLMySql(SQLContent)
                    If resultContent <> "" Then
                        Cursor = Cursors.Default
                        VTextBox1.Text = VTextBox1.Text & resultContent & vbNewLine
                        VTextBox1.Text = VTextBox1.Text & "*** ABBRUCH " & Now & " ***" & vbNewLine
                        VTextBox1.Refresh()
                        Me.Refresh()
                        System.Windows.Forms.Application.DoEvents()
                        reader.Close()
                        Exit Sub
                    End If

                End If

            Loop
            reader.Close()


        Catch ex As Exception
            ' Sets the flag the download loop checks, so the run stops before the catalog is
            ' parsed.
            If reader IsNot Nothing Then reader.Close()
            importFehler = True
            VTextBox1.Text = SQL & "*** Fehler beim Import von WO-Artikelbeschreibung " & ir & vbNewLine & ex.ToString() & vbNewLine
            VTextBox1.Refresh()
            System.Windows.Forms.Application.DoEvents()
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Makes a value usable inside a single-quoted MySQL literal: backslashes are doubled first,
    ''' then quotes, so O'Neil becomes O''Neil; Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Checks that a string is a plain decimal in invariant format (a dot as separator, exponent
    ''' allowed) and returns it trimmed for use in SQL text.
    ''' </summary>
    Private Shared Function SqlNumber(ByVal value As String) As String
        Dim number As Decimal
        ' Both Nothing and an unparsable value throw, so a non-numeric value cannot reach the SQL
        ' statement; the callers' catch blocks report it.
        If value Is Nothing OrElse Not Decimal.TryParse(value, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, number) Then
            Throw New FormatException("Ungültiger Zahlenwert: " & value)
        End If
        Return value.Trim()
    End Function

    ''' <summary>
    ''' Splits one CSV line into fields, honouring quoted fields that contain delimiters, by feeding
    ''' the line through a TextFieldParser built over an in-memory UTF-8 stream.
    ''' </summary>
    Public Function QuoteSplit(ByVal parseString As String, ByVal ParamArray Delimiters() As String) As List(Of String)

        Dim encUTF8 As New System.Text.UTF8Encoding
        Using MyStream As New IO.MemoryStream(encUTF8.GetBytes(parseString))
            Using MyReader As New TextFieldParser(MyStream)
                MyReader.Delimiters = Delimiters
                MyReader.HasFieldsEnclosedInQuotes = True


                ' Only the first record is read, so each call handles exactly the one line it was
                ' given.
                QuoteSplit = New List(Of String)(MyReader.ReadFields())

            End Using
        End Using

    End Function

    ''' <summary>
    ''' Runs the import synchronously on the UI thread.
    ''' </summary>
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        ' The import pumps window messages with DoEvents, so the button is disabled to prevent a
        ' second click from starting a nested run.
        RadButton1.Enabled = False
        ' The Finally block enables the button again even if the import throws.
        Try
            Call Datenimport_Load()
        Finally
            RadButton1.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Returns the names in a remote FTP directory, one entry per line of the listing. Errors are
    ''' not thrown: the exception goes into ExceptionInfo, and the names read before it are still
    ''' returned.
    ''' </summary>
    Public Function ListRemoteFiles(ByVal ftpAddress As String, ByVal ftpUser As String, ByVal ftpPassword As String, ByRef ExceptionInfo As System.Exception) As List(Of String)
        Dim ftpList As List(Of String) = New List(Of String)()
        Dim ftpRequest As System.Net.FtpWebRequest = Nothing
        Dim ftpResponse As System.Net.FtpWebResponse = Nothing
        Dim ftpStream As System.IO.StreamReader = Nothing
        Dim ftpLine As String = ""

        Try
            ftpRequest = DirectCast(System.Net.WebRequest.Create(ftpAddress), System.Net.FtpWebRequest)
            With ftpRequest
                .Credentials = New System.Net.NetworkCredential(ftpUser, ftpPassword)
                ' ListDirectory returns bare names without details, so each line can be appended
                ' to the base address directly when downloading.
                .Method = System.Net.WebRequestMethods.Ftp.ListDirectory
            End With
            ftpResponse = DirectCast(ftpRequest.GetResponse(), System.Net.FtpWebResponse)
            ftpStream = New System.IO.StreamReader(ftpResponse.GetResponseStream())
            ' ReadLine returns Nothing at the end of the listing, which ends the loop.
            If Not (ftpStream Is Nothing) Then ftpLine = ftpStream.ReadLine()
            While Not (ftpLine Is Nothing)
                ftpList.Add(ftpLine)
                ftpLine = ftpStream.ReadLine()
            End While
        Catch ex As System.Exception
            ' The list is still returned after an error and may be empty or partial.
            ExceptionInfo = ex
        Finally
            'Done... close any open streams
            If Not (ftpResponse Is Nothing) Then
                ftpResponse.Close()
                ftpResponse = Nothing
            End If
            If Not (ftpStream Is Nothing) Then
                ftpStream.Close()
                ftpStream = Nothing
            End If
        End Try

        ' The local is cleared only after the function result holds the list, so callers still
        ' receive it.
        ListRemoteFiles = ftpList
        ftpList = Nothing
    End Function

    ''' <summary>
    ''' Clears the log box each time the form loads.
    ''' </summary>
    Private Sub Wortmannimport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VTextBox1.Text = ""
        VTextBox1.Refresh()

    End Sub
End Class
