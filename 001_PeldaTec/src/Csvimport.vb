Imports System.IO
Imports Devart.Data.MySql

''' <summary>
''' Windows form that loads a semicolon-separated file into a preview grid, then either inserts
''' every previewed row into the table chosen in RadDropDownList3 or, for the "Notizen" choice,
''' copies note text files into per-contact folders.
''' </summary>
Public Class Csvimport

    ''' <summary>
    ''' Path chosen in RadButton1_Click; Nothing when the file dialog was cancelled.
    ''' </summary>
    Dim fileName As String

    Dim oDBClasses As New DBClasses
    ''' <summary>
    ''' Opened once in Csvimport_Load and reused by every INSERT command built in RadButton2_Click.
    ''' </summary>
    Dim oleConn1 As MySqlConnection

    ''' <summary>
    ''' Filled by RadButton1_Click from the file and replaced by a new table on each load, so both
    ''' import routines work on whatever was last loaded; every column is a String column named
    ''' after the header field.
    ''' </summary>
    Dim dt As New DataTable
    Dim row As DataRow
    ''' <summary>
    ''' "INSERT INTO table (columns) " prefix built at load time from the header and the table
    ''' selected then; RadButton2_Click appends the VALUES part per row.
    ''' </summary>
    Dim strsql As String
    Dim values As String

    ' Import durch Aufruf der Proc. Import starten
    Private Sub RadButton2_Click(sender As Object, e As EventArgs) Handles RadButton2.Click
        Me.Cursor = Cursors.WaitCursor

        ' The "Notizen" choice copies files instead of inserting rows; Notizen resets the cursor
        ' itself, so returning here is enough.
        If RadDropDownList3.SelectedItem.Text = "Notizen" Then
            Call Notizen()
            Exit Sub
        End If

        Dim err As String
        Dim strSQL1 As String
        Dim cmd As MySqlCommand
        ' recside counts every row visited, including rows skipped or rejected, and is what the
        ' summary reports.
        Dim i, j, recside As Integer
        Try

            err = ""
            recside = 0

            For i = 0 To dt.Rows.Count - 1

                recside += 1
                Me.RadTextBox1.Text = "Verarbeite Datensatz-Nr. " & recside
                Me.RadTextBox1.Refresh()

                ' A fresh command per row makes parameter numbering restart at p0 for each INSERT.
                values = " VALUES ("
                cmd = New MySqlCommand()
                cmd.Connection = oleConn1
                ' Set when a date cell cannot be converted; the whole row is then left out rather
                ' than inserted with a gap.
                Dim badRow As Boolean = False
                For j = 0 To dt.Columns.Count() - 1

                    ' ID is left out here because it was also left out of the column list in
                    ' strsql, so values stay aligned with the column names.
                    If UCase(dt.Columns(j).ColumnName) = "ID" Then
                        Continue For
                    End If
                    ' Date columns: a filled cell is converted and rewritten as year-month-day
                    ' without zero padding, e.g. a cell read as 3 July 2021 becomes "2021-7-3".
                    If UCase(dt.Columns(j).ColumnName) = "LETZTE_AENDERUNG" Or
                       UCase(dt.Columns(j).ColumnName) = "LIZENZ_C_AM" Or
                       UCase(dt.Columns(j).ColumnName) = "LIZENZ_C_GUELTIG_BIS" Or
                       UCase(dt.Columns(j).ColumnName) = "TL_ZERTIFIKAT_AM" Or
                       UCase(dt.Columns(j).ColumnName) = "TL_ZERTIFIKAT_GUELTIG_BIS" Or
                       UCase(dt.Columns(j).ColumnName) = "TIS_ZERTIFIKAT_AM" Or
                       UCase(dt.Columns(j).ColumnName) = "TIS_ZERTIFIKAT_GUELTIG_BIS" Or
                       UCase(dt.Columns(j).ColumnName) = UCase("Tag_der_Zuwendung") Or
                       UCase(dt.Columns(j).ColumnName) = UCase("Spendenbesch_am") Or
                       UCase(dt.Columns(j).ColumnName) = UCase("Zahlungsdatum") Or
                       UCase(dt.Columns(j).ColumnName) = UCase("Mandat_vom") Or
                       UCase(dt.Columns(j).ColumnName) = UCase("Mitgl_Beginn") Or
                       UCase(dt.Columns(j).ColumnName) = UCase("Bezahlt_am") Or
                       UCase(dt.Columns(j).ColumnName) = UCase("Letzte_Zahlung") Or
                       UCase(dt.Columns(j).ColumnName) = UCase("Naechste_Zahlung") Or
                       UCase(dt.Columns(j).ColumnName) = UCase("Mandat_vom") Or
                       UCase(dt.Columns(j).ColumnName) = UCase("Datum") Or
                       UCase(dt.Columns(j).ColumnName) = UCase("Geburtsdatum") Or
                       UCase(dt.Columns(j).ColumnName) = UCase("Eintrittsdatum") Or
                       UCase(dt.Columns(j).ColumnName) = UCase("Eintrittsbest") Or
                       UCase(dt.Columns(j).ColumnName) = UCase("Austrittsdatum") Or
                       UCase(dt.Columns(j).ColumnName) = "LETZTE_AENDERUNG" Then
                        ' A blank or whitespace-only cell becomes the SQL literal Null instead of
                        ' a parameter.
                        If LTrim(RTrim(dt.Rows(i)(j).ToString())) <> "" Then
                            Dim mdate As Date
                            Try
                                ' Implicit String to Date conversion follows the current culture;
                                ' text it cannot read throws and is caught below.
                                mdate = LTrim(RTrim(dt.Rows(i)(j).ToString()))
                            Catch exDate As Exception
                                err = err & exDate.Message
                                badRow = True
                                ' Leaves the column loop at once; the message is kept and the row
                                ' is discarded after the loop.
                                Exit For
                            End Try
                            values = values & AddValueParameter(cmd, Year(mdate) & "-" & Month(mdate) & "-" & DateAndTime.Day(mdate)) & ","
                        Else
                            values = values & "Null,"
                        End If
                    Else
                        ' Amount columns: decimal commas become points, e.g. "12,50" is sent as
                        ' "12.50"; an empty cell or exactly "0" becomes the literal 0.0.
                        If UCase(dt.Columns(j).ColumnName) = "VK-PREIS" Or
                        UCase(dt.Columns(j).ColumnName) = "MWST" Or
                        UCase(dt.Columns(j).ColumnName) = "ANZAHL" Or
                        UCase(dt.Columns(j).ColumnName) = UCase("Beitrag") Or
                        UCase(dt.Columns(j).ColumnName) = UCase("Einzelpreis") Or
                        UCase(dt.Columns(j).ColumnName) = UCase("Nettobetrag") Or
                        UCase(dt.Columns(j).ColumnName) = UCase("Bruttobetrag") Or
                        UCase(dt.Columns(j).ColumnName) = UCase("Betrag") Or
                        UCase(dt.Columns(j).ColumnName) = "VK-PREIS_MGL" Or
                        UCase(dt.Columns(j).ColumnName) = "EK-PREIS" Then

                            If LTrim(RTrim(dt.Rows(i)(j).ToString())) <> "" And LTrim(RTrim(dt.Rows(i)(j).ToString())) <> "0" Then
                                values = values & AddValueParameter(cmd, Replace(LTrim(RTrim(dt.Rows(i)(j).ToString())), ",", ".")) & ","
                            Else
                                values = values & "0.0" & ","
                            End If
                        Else
                            ' Flag or course columns: an empty cell becomes the literal 0,
                            ' anything else is sent as its trimmed text.
                            If UCase(dt.Columns(j).ColumnName) = UCase("Grundlehrgang") Or
                               UCase(dt.Columns(j).ColumnName) = UCase("Aufbaulehrgang_i") Or
                               UCase(dt.Columns(j).ColumnName) = UCase("Aufbaulehrgang_ii") Or
                               UCase(dt.Columns(j).ColumnName) = UCase("Baustein_1") Or
                               UCase(dt.Columns(j).ColumnName) = UCase("Baustein_2") Or
                               UCase(dt.Columns(j).ColumnName) = UCase("Baustein_3") Or
                               UCase(dt.Columns(j).ColumnName) = UCase("Onlinemodul_gl") Or
                               UCase(dt.Columns(j).ColumnName) = UCase("Onlinemodule_ai") Or
                               UCase(dt.Columns(j).ColumnName) = UCase("TmR_Einsteigermodul") Or
                               UCase(dt.Columns(j).ColumnName) = UCase("TmR_TL_Modul") Or
                               UCase(dt.Columns(j).ColumnName) = UCase("WB_Flaeche") Or
                               UCase(dt.Columns(j).ColumnName) = UCase("Lizenz_C_alt") Or
                               UCase(dt.Columns(j).ColumnName) = UCase("Zeitung") Or
                               UCase(dt.Columns(j).ColumnName) = UCase("Bezahlt") Or
                               UCase(dt.Columns(j).ColumnName) = UCase("WB_TiS") Then
                                If LTrim(RTrim(dt.Rows(i)(j).ToString())) <> "" Then
                                    values = values & AddValueParameter(cmd, LTrim(RTrim(dt.Rows(i)(j).ToString()))) & ","
                                Else
                                    values = values & "0" & ","
                                End If
                            Else
                                ' Every other column is sent as trimmed text, so an empty cell
                                ' arrives as an empty string, not Null.
                                values = values & AddValueParameter(cmd, LTrim(RTrim(dt.Rows(i)(j).ToString()))) & ","
                            End If
                        End If
                    End If
                Next

                ' A rejected row gets a line break in the error text and no INSERT is run for it.
                If badRow Then
                    cmd.Dispose()
                    err = err & vbCrLf
                    Continue For
                End If
                ' Drops the trailing comma left by the column loop before closing the VALUES list.
                values = Microsoft.VisualBasic.Left(values, Len(values) - 1)
                values = values & ") "
                strSQL1 = strsql & values
                cmd.CommandText = strSQL1
                Try
                    ' A failing INSERT only adds its message; the loop carries on with the next
                    ' row.
                    cmd.ExecuteNonQuery()
                Catch exRow As Exception
                    err = err & exRow.Message & vbCrLf
                Finally
                    cmd.Dispose()
                End Try

            Next

        Catch ex As Exception
            ' An error outside the per-row handling replaces all messages collected so far.
            err = "Importergebnis: " & ex.ToString
        End Try
        Me.RadTextBox2.Text = "Datensätze bearbeitet: " & recside & vbCrLf & "Importergebnis: " & err & vbCrLf & "*** Import beendet ***"
        Me.RadTextBox2.Refresh()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Names parameters by the current count, so names are unique within one command: the third
    ''' value added to a row's command is named p2 and ":p2" is placed in the VALUES text.
    ''' </summary>
    Private Function AddValueParameter(ByVal cmd As MySqlCommand, ByVal value As Object) As String
        Dim name As String = "p" & cmd.Parameters.Count
        cmd.Parameters.AddWithValue(name, value)
        Return ":" & name
    End Function

    ''' <summary>
    ''' True when another first-column entry of dt is longer than prefix, starts with it and is
    ''' itself a start of name, all case-insensitive. With entries "K1" and "K12", the file
    ''' "K12_a.txt" matches the pattern for "K1", but this returns True, so only "K12" gets it.
    ''' </summary>
    Private Function GehoertLaengeremPraefix(ByVal name As String, ByVal prefix As String) As Boolean
        For Each r As DataRow In dt.Rows
            Dim p As String = LTrim(RTrim(r(0).ToString()))
            If Len(p) > Len(prefix) AndAlso p.StartsWith(prefix, StringComparison.OrdinalIgnoreCase) AndAlso name.StartsWith(p, StringComparison.OrdinalIgnoreCase) Then
                Return True
            End If
        Next
        Return False
    End Function

    ' Import der Notizen
    Private Sub Notizen()
        Me.Cursor = Cursors.WaitCursor
        Dim err As String

        Dim sourcedir As String
        ' Base folder read from the Konfiguration row named Kontaktlink8; it is joined directly
        ' with "files", so it has to end with a path separator.
        sourcedir = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "docpath")

        ' Without the source folder nothing can be copied, so the routine stops before touching
        ' any rows.
        If Not System.IO.Directory.Exists(sourcedir & "files") Then
            Telerik.WinControls.RadMessageBox.Show(Me, "Quellverzeichnis " & sourcedir & "files mit den Notizdateien aus NAV nicht vorhanden! Bitte mit den Dateien anlegen und den Vorgang wiederholen.", "Fehler")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim i, recside As Integer
        Try

            err = ""
            recside = 0

            For i = 0 To dt.Rows.Count - 1

                recside += 1
                Me.RadTextBox1.Text = "Verarbeite Datensatz-Nr. " & recside
                Me.RadTextBox1.Refresh()

                Dim orignote As String
                Dim targetfolder As String
                ' The key is trimmed, backslashes and single quotes are doubled, and it is wrapped
                ' in quotes, because it is handed over as a quoted SQL value.
                targetfolder = oDBClasses.feldreadMySQL("Kontaktliste", "CuraPatNr", "'" & Replace(Replace(LTrim(RTrim(dt.Rows(i)(1).ToString())), "\", "\\"), "'", "''") & "'", "id")

                orignote = LTrim(RTrim(dt.Rows(i)(0).ToString()))

                ' An empty id means no contact matched; the row is reported and skipped.
                If targetfolder = "" Then
                    err = err & "Kontakt " & LTrim(RTrim(dt.Rows(i)(1).ToString())) & " nicht gefunden" & vbCrLf
                    Continue For
                End If

                ' Target folders are created on demand, one per contact id.
                If Not System.IO.Directory.Exists(sourcedir & targetfolder) Then
                    System.IO.Directory.CreateDirectory(sourcedir & targetfolder)
                End If
                Dim treffer As String
                ' Top-level search for every .txt file whose name starts with the prefix, which
                ' can also catch files of longer prefixes; GehoertLaengeremPraefix filters those
                ' out.
                For Each treffer In My.Computer.FileSystem.GetFiles(sourcedir & "files\", FileIO.SearchOption.SearchTopLevelOnly, orignote & "*.txt")
                    If Not GehoertLaengeremPraefix(My.Computer.FileSystem.GetName(treffer), orignote) Then
                        ' The prefix is replaced by "Notiz" and existing files are overwritten,
                        ' e.g. prefix "N100" and file "N100_2.txt" give "Notiz_2.txt".
                        My.Computer.FileSystem.CopyFile(treffer, sourcedir & "\" & targetfolder & "\" & "Notiz" & Mid(My.Computer.FileSystem.GetName(treffer), Len(orignote) + 1), True)
                    End If
                Next

            Next

        Catch ex As Exception
            ' Any failure stops the whole run and replaces the collected messages with the
            ' exception text.
            err = "Importergebnis: " & ex.ToString
        End Try
        Me.RadTextBox2.Text = "Datensätze bearbeitet: " & recside & vbCrLf & "Importergebnis: " & err & vbCrLf & "*** Import der Notizen aus NAV beendet ***"
        Me.RadTextBox2.Refresh()

        Me.Cursor = Cursors.Default
    End Sub

    ' Daten einlesen, die Spalten bestimmen und grid befüllen
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        Me.Cursor = Cursors.WaitCursor

        ' A new table discards the previous preview and its columns before the next file is read.
        dt = New DataTable

        Me.RadGridView1.DataSource = Nothing
        Me.RadGridView1.Refresh()

        Me.RadLabel3.Text = "- keine -"
        Me.RadLabel3.Refresh()

        Me.RadTextBox1.Text = "Verarbeite Datensatz-Nr. "
        Me.RadTextBox1.Refresh()

        Me.RadTextBox2.Text = "Importergebnis: - "
        Me.RadTextBox2.Refresh()

        Dim reader As StreamReader
        Dim fileLine As String
        Dim columns As String()

        Dim OpenFileDialog1 As New OpenFileDialog()
        Dim _Encoding As System.Text.Encoding
        Dim result As DialogResult

        OpenFileDialog1.Filter =
                "Alle Dateien(*.csv)|*.CSV"
        ' The dialog starts in the folder given by the Importpfad app setting.
        OpenFileDialog1.InitialDirectory = System.Configuration.ConfigurationManager.AppSettings.Item("Importpfad")

        result = OpenFileDialog1.ShowDialog()
        If (result = DialogResult.OK) Then
            fileName = OpenFileDialog1.FileName
            Me.RadLabel3.Text = fileName
        Else
            fileName = Nothing
            Me.RadLabel3.Text = "- keine -"
        End If

        ' Comparing a String with Nothing is True for Nothing and for "", so a cancelled dialog
        ' ends here.
        If fileName = Nothing Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Reads with the system default encoding, not with a byte-order-mark guess.
        _Encoding = System.Text.Encoding.Default
        reader = New StreamReader(fileName, _Encoding)
        Try

        ' reading the first line
        fileLine = reader.ReadLine()
        ' An empty file leaves dt with no columns; the Finally block still closes the reader.
        If fileLine Is Nothing Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' splitting line by delimiter
        columns = fileLine.Split(";")

        ' Quotes are stripped from header names; every name becomes a DataTable column, but ID is
        ' left out of the INSERT list and backticks inside names are doubled. A duplicate header
        ' name makes Columns.Add throw. Example: "ID;Name;Ort" gives "INSERT INTO T (`Name`,`Ort`)
        ' ".
        strsql = "INSERT INTO " & RadDropDownList3.SelectedItem.Text & " ("
        For Each column As String In columns
            column = Replace(column, """", "")
            dt.Columns.Add(New DataColumn(column))

            If UCase(column) = "ID" Then Continue For
            strsql = strsql & "`" & Replace(column, "`", "``") & "`,"

        Next

        strsql = Microsoft.VisualBasic.Left(strsql, Len(strsql) - 1)
        strsql = strsql & ") "

        While Not reader.EndOfStream
            fileLine = reader.ReadLine()
            ' The sequence quote, semicolon, two quotes, space is turned into " Zoll " before all
            ' remaining quotes are removed; splitting then ignores quoting, so a semicolon inside
            ' a value shifts the fields.
            fileLine = Replace(fileLine, """;"""" ", " Zoll ")
            fileLine = Replace(fileLine, """", "")
            columns = fileLine.Split(";")

            ' only add row if the column count matches column count
            If columns.Length = dt.Columns.Count Then
                row = dt.NewRow()
                row.ItemArray = columns
                dt.Rows.Add(row)
            End If
        End While

        Finally
            reader.Close()
        End Try
        ' The grid title shows how many rows survived the field-count check; adding and deleting
        ' rows is turned off so the grid stays a read-only preview of dt.
        Me.RadGridView1.DataSource = dt
        Me.RadGridView1.TitleText = "Vorschau (" & Me.RadGridView1.RowCount.ToString & ")"
        Me.RadGridView1.AllowAddNewRow = False
        Me.RadGridView1.AllowDeleteRow = False

        Me.RadGridView1.Refresh()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Csvimport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        oleConn1 = Nothing
        ' The placeholders XXX, YYY, ZZZ and PPP in the stored connection string are filled from
        ' LoginForm1 before the single connection is opened; if opening fails, Load throws.
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()
    End Sub

    ''' <summary>
    ''' Runs a LIKE query with keyvalue inserted verbatim, so callers pass it already quoted;
    ''' returns the trimmed value of column feld from the first row, or "" when no table or no row
    ''' comes back. For Kontaktsuche, non-breaking spaces in keyvalue become normal spaces first.
    ''' </summary>
    Public Function feldread(ByVal tab As String, ByVal keyfield As String, ByVal keyvalue As String, ByVal feld As String) As String
        Dim strField As String
        Dim strSQL As String
        Dim rst As System.Data.DataTable
        Dim ds As DataSet
        rst = New DataTable

        strField = ""
        strSQL = "SELECT * FROM  " & tab & " WHERE " & keyfield & " Like " & keyvalue & ""

        If tab = "Kontaktsuche" Then
            keyvalue = Replace(keyvalue, Chr(160), " ")
            strSQL = "SELECT * FROM  " & tab & " WHERE " & keyfield & " like " & keyvalue & " "
        End If

        ds = New DataSet

        oDBClasses.Load_DatasetMySQL(strSQL, ds)
        ' The empty branches leave strField at "", which callers receive as "not found".
        If ds.Tables.Count = 0 Then
        Else
            rst = ds.Tables(0)

            Dim recsatz As Integer
            recsatz = rst.Rows.Count

            If rst.Rows.Count = 0 Then
            Else
                strField = LTrim(RTrim(rst.Rows(0)(feld).ToString))
            End If
        End If

        feldread = strField

    End Function

End Class
