Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports System.Text
Imports System.IO
Imports System.Configuration
Imports Telerik.WinControls
Imports Devart.Data
Imports Devart.Data.MySql

''' <summary>
''' Data-access helper for the forms. It builds SQL text from form controls and grid tables, runs it
''' over a fresh MySQL connection per call, and loads result sets into DataSets, grids, dropdowns
''' and binding navigators. It also reads and writes the per-user ini file and moves document blobs
''' in and out of a temporary folder. The fields strSQL, AppIniFile and LastDocid carry state
''' between calls on one instance.
''' </summary>
Public Class DBClasses

    ''' <summary>
    ''' Holds the statement under construction for Update_DatensatzMySQL,
    ''' Update_EditformDatensatzMySQL and the two grid write-back functions. Each of them reassigns
    ''' it at the start of every statement, so after a call it holds the last statement sent.
    ''' Several other methods declare a local strSQL that hides this field.
    ''' </summary>
    Dim strSQL As String
    ''' <summary>
    ''' Cached ini path. IniPath computes it on the first call of an instance while it is empty and
    ''' returns the stored value afterwards, so a changed Clientpfad setting takes effect only in a
    ''' new instance.
    ''' </summary>
    Dim AppIniFile As String
    Public LastDocid As String ' id des zuletzt mit DocExecSQLSQLMySql gespeicherten Dokuments
    ''' <summary>
    ''' Being Shared, the flag is common to all instances. It is set before the delete loop, so a
    ''' delete that fails is not retried on later calls.
    ''' </summary>
    Shared TmpGeleert As Boolean ' alte Temp-Dateien nur beim ersten Ini-Zugriff des Programmlaufs löschen

    ' The ini file is read and written in the format of the Windows profile functions
    ' ([Section] lines, Key=Value lines, names without regard to case), so the same file serves
    ' on every system.
    Private Function GetPrivateProfileStringW(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String,
        ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Int32, ByVal lpFileName As String) As Int32
        ' Reads one key the way the profile API does. The value starts as the default and the file
        ' is scanned top to bottom. A header switches inSection on only when its trimmed name
        ' matches lpAppName ignoring case, and the first Key= line inside a matching section wins.
        ' Lines before any header are not matched because inSection starts False. A missing file
        ' yields the default.
        Dim value As String = lpDefault
        If File.Exists(lpFileName) Then
            Dim inSection As Boolean = False
            For Each line As String In File.ReadAllLines(lpFileName, Encoding.Default)
                Dim t As String = line.Trim()
                If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                    ' Recomputed on every header, so leaving the wanted section stops matching. A
                    ' section that appears twice is searched in both places.
                    inSection = String.Equals(t.Substring(1, t.Length - 2).Trim(), lpAppName, StringComparison.OrdinalIgnoreCase)
                ElseIf inSection AndAlso t.Contains("=") AndAlso String.Equals(t.Substring(0, t.IndexOf("=")).Trim(), lpKeyName, StringComparison.OrdinalIgnoreCase) Then
                    ' Everything after the first "=" is the value, trimmed, so "Pfad = a=b" gives
                    ' "a=b". Surrounding quotes are not removed.
                    value = t.Substring(t.IndexOf("=") + 1).Trim()
                    Exit For
                End If
            Next
        End If
        ' A default passed as Nothing is turned into an empty string before its length is read.
        If value Is Nothing Then value = ""
        ' Truncates to nSize - 1 characters, mirroring a buffer that reserves room for a
        ' terminator. IniRead passes 500, so at most 499 characters come back.
        If value.Length > nSize - 1 Then value = value.Substring(0, nSize - 1)
        lpReturnedString.Clear().Append(value)
        ' Returns the copied length. IniRead treats 0 as not found, so an empty value and a
        ' missing key give the same result.
        Return value.Length
    End Function

    ''' <summary>
    ''' Writes one key in place. The whole file is read into a list, and the key line is replaced if
    ''' it is found inside the section. Otherwise a new line is inserted at the end of that section,
    ''' or a new section with the key is appended at the end of the file. The file is rewritten
    ''' completely in the system default encoding, the same one used for reading.
    ''' </summary>
    Private Function WritePrivateProfileStringA(ByVal lpSection As String, ByVal lpSetting As String,
    ByVal lpValue As String, ByVal lpFileName As String) As Long
        Dim lines As New List(Of String)
        If File.Exists(lpFileName) Then lines.AddRange(File.ReadAllLines(lpFileName, Encoding.Default))
        ' sectionAt stays -1 until the wanted header is seen. endAt marks where a new key goes and
        ' defaults to the end of the file, which serves a section that is last.
        Dim sectionAt As Integer = -1, endAt As Integer = lines.Count
        For i As Integer = 0 To lines.Count - 1
            Dim t As String = lines(i).Trim()
            If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                ' The first header after the wanted section ends it. endAt then points at that
                ' header, so an insert lands just before it.
                If sectionAt >= 0 Then endAt = i : Exit For
                ' Only the first matching header counts: a repeated section of the same name ends
                ' the scan at its own header.
                If String.Equals(t.Substring(1, t.Length - 2).Trim(), lpSection, StringComparison.OrdinalIgnoreCase) Then sectionAt = i
            ElseIf sectionAt >= 0 AndAlso t.Contains("=") AndAlso String.Equals(t.Substring(0, t.IndexOf("=")).Trim(), lpSetting, StringComparison.OrdinalIgnoreCase) Then
                ' The line is rewritten as Key=Value with the caller's spelling of the key; any
                ' spacing around "=" in the old line is dropped.
                lines(i) = lpSetting & "=" & lpValue
                File.WriteAllLines(lpFileName, lines, Encoding.Default)
                Return 1
            End If
        Next
        ' When the section is absent, its header is appended at the end and endAt moves past it,
        ' so the key follows directly.
        If sectionAt < 0 Then
            lines.Add("[" & lpSection & "]")
            endAt = lines.Count
        End If
        ' Example: lines "[A]", "x=1", "[B]" and a write of A/y=2 give endAt 2, so the file
        ' becomes "[A]", "x=1", "y=2", "[B]". Blank lines at the end of a section stay above the
        ' new key.
        lines.Insert(endAt, lpSetting & "=" & lpValue)
        File.WriteAllLines(lpFileName, lines, Encoding.Default)
        ' Always returns 1. Any I/O problem surfaces as an exception, which IniWrite catches.
        Return 1
    End Function



    ''' <summary>
    ''' Turns one value into SQL literal text, chosen by the .NET type name in DType, or by
    ''' DC.DataType when DType is empty. With bReturnDelimitOnly it returns only the delimiter ("'"
    ''' or empty) instead. The grid write-back functions pass a fresh DataColumn, whose DataType is
    ''' String and whose AllowDBNull is True, so an empty DType there means string handling and
    ''' empty values become Null.
    ''' </summary>
    Function BuildSQLValue(ByVal DC As DataColumn, strValue As String, bReturnDelimitOnly As Boolean, DType As String) As String
        'nur DBNull darf leer oder null übergeben werden
        Dim strReturnValue As String, DTypeCheck As String = ""
        ' Working copy: every branch reads and overwrites StrN, and the Catch leaves it at the
        ' last value it reached.
        Dim StrN As String = strValue ' kann sehr wichtig sein
        Dim strDelim As String = ""


        If DType = "" Then DType = DC.DataType.ToString
        Try
            ' String, Char and DateTime values come back already wrapped in quotes by CheckString
            ' or CheckDate; strDelim only reports that quote to callers using bReturnDelimitOnly.
            ' The numeric branches leave the value unquoted.
            Select Case DType
                Case "System.Decimal"
                    ' Decimal, Single and Double go through CheckZahl, so German "1.234,50"
                    ' becomes 1234.50 and an empty input becomes 0.00 rather than Null.
                    StrN = CheckZahl(StrN)
                    strDelim = ""
                Case "System.Single"
                    StrN = CheckZahl(StrN)
                    strDelim = ""
                Case "System.Double"
                    StrN = CheckZahl(StrN)
                    strDelim = ""
                Case "System.Int32"
                    ' Integer text is passed on unchanged. An empty input stays empty and is
                    ' turned into Null below when DC allows it.
                    StrN = CStr(StrN)
                    strDelim = ""
                Case "System.Int16"
                    StrN = CStr(StrN)
                    strDelim = ""
                Case "System.String"
                    StrN = CheckString(StrN)
                    strDelim = "'"
                Case "System.DateTime"
                    StrN = CheckDate(StrN)
                    strDelim = "'"
                Case "System.Char"
                    StrN = CheckString(StrN)
                    strDelim = "'"
                Case "System.Boolean"
                    ' Only "FALSE" in any case or "0" gives 0; everything else, an empty string
                    ' included, gives 1.
                    StrN = IIf(UCase(StrN) = "FALSE" Or StrN = "0", "0", "1")
            End Select

            'Zusatzbehandlung f.d. DBNull
            If StrN = "" And DC.AllowDBNull Then
                StrN = "Null"
                strDelim = ""
            End If
        Catch ex As Exception
        Finally

        End Try
        ' An empty result carries no delimiter in either mode.
        If StrN = "" Then strDelim = ""
        strReturnValue = StrN
        If bReturnDelimitOnly Then
            strReturnValue = strDelim
        End If
        BuildSQLValue = strReturnValue
    End Function

    ''' <summary>
    ''' Returns a quoted date literal or Null. Quotes are doubled first. A value whose sixth
    ''' character is a dot (DD.MM.YYYY) is then rewritten year first by Datum_english. Anything
    ''' IsDate does not accept, and the empty string, becomes Null.
    ''' </summary>
    Public Function CheckDate(strIN As String) As String
        'DBNull oder Wert lt. DB-Format
        Dim zz As Integer
        Dim strOUT As String, StrX As String
        StrX = strIN : strOUT = "Null"
        zz = InStr(StrX, "'")
        ' Each quote found gets a second one inserted. The search resumes two positions later, so
        ' the pair just created is not found again.
        While zz > 0        'evtl. Delimiter im String verdoppeln
            StrX = Mid(StrX, 1, zz) & "'" & Mid(StrX, zz + 1)
            zz = InStr(zz + 2, StrX, "'")
        End While
        StrX = Trim(StrX)
        'englisch oder deutsch?
        If Mid(StrX, 6, 1) = "." Then StrX = Datum_english(StrX)
        If IsDate(Trim(StrX)) Then strOUT = "'" & StrX & "'"
        If StrX = "" Then strOUT = "Null"


        CheckDate = strOUT
    End Function


    ''' <summary>
    ''' Normalises a German number for SQL. Every dot is dropped as a thousands separator and every
    ''' comma becomes the decimal point, so "1.234,56" gives "1234.56" and "1.5" gives "15". Other
    ''' characters pass through, and an input with nothing left gives "0.00".
    ''' </summary>
    Public Function CheckZahl(strIN As String) As String
        'DBNull oder Wert lt. DB-Format
        Dim strOUT As String, StrX As String
        Dim intPos As Integer

        StrX = Trim(strIN) : strOUT = ""
        'Verwende nur . wenn beides da.
        Dim n As Integer = Len(StrX)
        For intPos = 1 To n
            If Mid(StrX, intPos, 1) <> "." And Mid(StrX, intPos, 1) <> "," Then strOUT = strOUT & Mid(StrX, intPos, 1)
            If Mid(StrX, intPos, 1) = "," Then strOUT = strOUT & "."
        Next intPos
        CheckZahl = Trim(strOUT)
        If strOUT = "" Then CheckZahl = "0.00"

    End Function

    ''' <summary>
    ''' Returns a quoted MySQL string literal or Null. Backslashes are doubled before the quote loop
    ''' so the escape character cannot pair with a quote. The value is trimmed after escaping, and a
    ''' value that is empty or only blanks becomes Null. Example: O'Neil gives 'O''Neil'.
    ''' </summary>
    Public Function CheckString(strIN As String) As String
        'DBNull oder Wert lt. DB-Format
        Dim zz As Integer
        Dim strOUT As String, StrX As String
        strOUT = "Null"
        StrX = strIN
        StrX = Replace(StrX, "\", "\\")
        zz = InStr(StrX, "'")
        While zz > 0 'Hochkommata-Handling
            StrX = Mid(StrX, 1, zz) & "'" & Mid(StrX, zz + 1)
            zz = InStr(zz + 2, StrX, "'")
        End While
        StrX = Trim(StrX)
        strOUT = "'" & StrX & "'"
        If StrX = "" Then strOUT = "Null"
        CheckString = strOUT

    End Function

    ''' <summary>
    ''' Same escaping as CheckString but without trimming and without the Null rule, so an empty
    ''' value gives ''. Used wherever a value is compared or assigned and must stay a string.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        'Wert als MySQL-Zeichenkettenliteral
        Return "'" & Replace(Replace(value, "\", "\\"), "'", "''") & "'"
    End Function


    ''' <summary>
    ''' Reads a key from the appSettings section as a string. AppSettingsReader raises an exception
    ''' when the key is absent instead of returning Nothing.
    ''' </summary>
    Function app_value(ByVal name As String) As String
        ' creates an instance of the app settings reader and returns value from name
        Dim myreader As New AppSettingsReader
        app_value = CType(myreader.GetValue(name, GetType(System.String)), String)
    End Function

    ''' <summary>
    ''' Builds and runs one UPDATE from the controls of a form. Fieldn maps control names to
    ''' columns: (0,0) holds the row count, (j,0) a control name, (j,1) its column, and (0,1) the
    ''' key column. TabFieldn describes lookup dropdowns: (0,0) is the count, (0,1) another key
    ''' name, (0,2) a mode marker, and each row gives the column (i,0), the lookup table (i,1), its
    ''' key column (i,2) and the result column (i,3). Returns "" on success or the error text from
    ''' ExecSQLSQLMySql.
    ''' </summary>
    Function Update_DatensatzMySQL(ByVal myControls As Control.ControlCollection, ByVal Tabname As String, ByVal Fieldn(,) As String,
                            DSNr_Update As String, DSNr_Updatefeld As String, DSNr_Typ As Boolean, ByVal TabFieldn(,) As String) As String
        '...in Tab "Tabname" als String übergeben wird    
        Dim i, j As Integer
        Dim strVal, StrUpdf, StrUpd1 As String
        Dim strValue As String = ""
        Dim strValue1 As String = ""
        Dim Name As String = ""
        Dim zz As Integer

        Update_DatensatzMySQL = ""

        ' Every control appends "column = value," to the shared strSQL; the trailing comma is cut
        ' after the loop.
        strSQL = "UPDATE " & Tabname & " SET "
        For Each ctl As Control In myControls

            Name = ctl.Name
            ' These controls hold form-only data and are not written to the named tables.
            If Name = "TextBox6" And (Tabname = "neu_Kunden" Or Tabname = "neu_Artikel") Then 'wird nur benötigt, um zwischenzuspeichern
                Continue For
            End If
            If Name = "RadDropDownList1" And Tabname = "Kontaktliste" Then
                Continue For
            End If
            If Name = "Auswahl1" And Tabname = "Kontaktliste" Then
                Continue For
            End If

            ' When TabFieldn is filled and its mode marker is not "DropDownList", it acts as a
            ' whitelist. A control is written only if its mapped name is listed in TabFieldn and
            ' that row's table is Tabname; any other control is skipped.
            If Not TabFieldn(0, 0) = "" Then
                If TabFieldn(0, 2) <> "DropDownList" Then 'riskant
                    'Wie weit geht der DropDownlistbereich
                    Dim bTabfeld As Boolean = False
                    For i = 1 To Val(TabFieldn(0, 0)) 'checken, ob es in der Combo-Tab-Liste vorkommt und den entsprechenden Feldnamen (->Base) ziehen wenn der DropDownlistbereich angefangen hat
                        For j = 1 To Int(Fieldn(0, 0))
                            If Name = Fieldn(j, 0) Then
                                ' Name is remapped here so the whitelist compares column names.
                                ' The mapping loop further down runs again on the already mapped
                                ' name.
                                Name = Fieldn(j, 1) ' erst rufen, Name muss noch bleiben, da log. Vergleich auf Namensenthaltung
                            End If
                        Next
                        If Name = TabFieldn(i, 0) Then 'hier greift abhängiger und unabhängiger Combo-Inhalt
                            bTabfeld = (TabFieldn(i, 1) = Tabname) ' bei einer einzigen Abhängigkeit präzisieren, damit die eine bestehen bleibt
                            Exit For
                        End If
                    Next
                    If Not bTabfeld Then Continue For
                End If
            End If

            ' The key column is left out of SET so the form value cannot overwrite the row's
            ' identity; it is used in WHERE instead.
            If Name = DSNr_Updatefeld Then Continue For 'IDENT muss immer raus aus dem UPDATE

            ' Weekday controls and DS_Anzeige are skipped by their control name, before mapping.
            If Name = "Mo" Then Continue For
            If Name = "Di" Then Continue For
            If Name = "Mi" Then Continue For
            If Name = "Don" Then Continue For
            If Name = "Do" Then Continue For
            If Name = "Fr" Then Continue For
            If Name = "Sa" Then Continue For
            If Name = "So" Then Continue For
            If Name = "DS_Anzeige" Then Continue For

            'feldnamen konvertieren
            For j = 1 To Int(Fieldn(0, 0))
                If Name = Fieldn(j, 0) Then
                    Name = Fieldn(j, 1) ' erst rufen, Name muss noch bleiben, da log. Vergleich auf Namensenthaltung
                End If
            Next
            'Text wird abgerufen in Integer und Decimal umgewandelt 
            If TypeOf ctl Is Windows.Forms.TextBox Or TypeOf ctl Is RadTextBox Or TypeOf ctl Is RadTextBoxControl Or TypeOf ctl Is RadDropDownList Then
                strVal = ctl.Text
                ' A dropdown shows text, but the column needs the related value. feldreadMySQL
                ' looks up the row in table TabFieldn(j,1) whose column TabFieldn(j,2) equals the
                ' shown text and returns column TabFieldn(j,3), or "" when none matches.
                If (TypeOf ctl Is RadDropDownList) Then 'Werte aus abhängiger DropDownList  holen
                    For j = 1 To Val(TabFieldn(0, 0))
                        If Name = TabFieldn(j, 0) Then
                            strVal = feldreadMySQL(TabFieldn(j, 1), TabFieldn(j, 2), SqlText(ctl.Text), TabFieldn(j, 3))
                        End If
                    Next
                End If

                ' The key control is remembered for the WHERE clause. With no DSNr_Update it stays
                ' out of SET. With one, SET assigns DSNr_Update to the key column while WHERE
                ' still matches the value shown in the control, which moves the key from the old
                ' value to the new one.
                If Name = Fieldn(0, 1) Or Name = TabFieldn(0, 1) Then 'Kontaktnr combo für update sichern, da keine alternative Rückfragemöglichkeit
                    If DSNr_Update = "" Then
                        strValue = strVal
                        strValue1 = Name
                        Continue For
                    Else
                        strValue = strVal
                        strValue1 = Name
                        strVal = DSNr_Update
                    End If
                End If
                ' Empty text becomes the Null keyword, which is written unquoted at the end of
                ' this step.
                If strVal = "" Then strVal = "Null"

                ' Kundennummer is never written from the form.
                If Name = "Kundennummer" Then Continue For  'wird vom Import gezogen
                If Name = DSNr_Updatefeld Then Continue For  'Filterfeld

                strSQL = strSQL & Namtest(Name) & " = "
                '' strVal auf SQL-Tauglichkeit prüfen
                If Name = "Bezugsfaktor" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".")
                If Name = "Mengeinheit" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".")
                If Name = "Gewicht" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".")
                If Name = "Betrag" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".")
                ' checknam1 rewrites DD.MM.YYYY values of known date columns to YYYY-MM-DD before
                ' quoting.
                checknam1(Name, strVal)
                If strVal <> "Null" Then strSQL = strSQL & SqlText(strVal) & ","
                If strVal = "Null" Then strSQL = strSQL & strVal & ","
            End If
            ' Check boxes of either library write 1 or 0 unquoted. Checked is read late-bound
            ' through Object so both types share the code. The name is used without Namtest.
            If TypeOf ctl Is Windows.Forms.CheckBox Or TypeOf ctl Is RadCheckBox Then
                Dim chk As Object = ctl
                If chk.Checked = True Then strVal = "1" Else strVal = "0"
                strSQL = strSQL & Name & " = "
                '' strVal auf SQL-Tauglichkeit prüfen
                strSQL = strSQL & strVal & ","
            End If
        Next ctl

        ' Removes the final comma left by the last control.
        strSQL = Mid(strSQL, 1, Len(strSQL) - 1)
        ' Datensatz für Update
        If DSNr_Typ = True Then 'falls TextBox oder  Anderes
            If strValue = "" Or strValue1 = "" Then ' sollte nicht vorkommen
                strValue = DSNr_Update
                strValue1 = DSNr_Updatefeld
            End If
            strSQL = strSQL & " WHERE " & strValue1 & " = " & SqlText(strValue)
        Else ' Kontaktnummer 
            If strValue = "" Or strValue1 = "" Then ' sollte nicht vorkommen
                strValue = DSNr_Update
                strValue1 = DSNr_Updatefeld
            End If
            strSQL = strSQL & " WHERE " & strValue1 & " = " & SqlText(strValue)
        End If

        Update_DatensatzMySQL = ExecSQLSQLMySql(strSQL)


    End Function

    ''' <summary>
    ''' Rewrites a date value in place for the listed column names, compared ignoring case. When the
    ''' sixth character is a dot, the first ten characters DD.MM.YYYY become YYYY-MM-DD and any time
    ''' part is dropped. Null, empty and year-first values are left untouched.
    ''' </summary>
    Public Sub checknam1(ByVal name As String, ByRef strValue As String)
        If UCase(strValue) = "NULL" Or strValue = "" Then Exit Sub
        If Not Mid(strValue, 6, 1) = "." Then Exit Sub

        If UCase(name) = "TAG_DER_ZUWENDUNG" Or UCase(name) = "SPENDENBESCH_AM" Or UCase(name) = "ANMELDEDATUM" Or UCase(name) = "TEILNAHMEBESCH_AM" Or
           UCase(name) = "GEBURTSDATUM" Or UCase(name) = "EINTRITTSDATUM" Or UCase(name) = "EINTRITTBEST" Or UCase(name) = "EINTRITTSBEST" Or UCase(name) = "AUSTRITTSDATUM" Or
           UCase(name) = "LETZTE_ZAHLUNG" Or UCase(name) = "NAECHSTE_ZAHLUNG" Or UCase(name) = "BEGINN" Or UCase(name) = "LAST_IMPORT" Or UCase(name) = "MANDAT_VOM" Or
           UCase(name) = "LIZENZ_C_AM" Or UCase(name) = "LIZENZ_C_GUELTIG_BIS" Or UCase(name) = "TL_ZERTIFIKAT_AM" Or UCase(name) = "TL_ZERTIFIKAT_GUELTIG_BIS" Or
           UCase(name) = "TIS_ZERTIFIKAT_AM" Or UCase(name) = "TIS_ZERTIFIKAT_GUELTIG_BIS" Or UCase(name) = "LETZTE_AENDERUNG" Or UCase(name) = "DATUM" Or
           UCase(name) = "ORDNERDATUM" Or UCase(name) = "ENDE" Then

            ' Datum aufbereiten
            Dim strValue1 As String = Left(strValue, 10)
            ' From "DD.MM.YYYY": Right gives YYYY, Mid at position 4 gives MM, and Left gives DD.
            strValue = Right(strValue1, 4) & "-" & Mid(strValue1, 4, 2) & "-" & Left(strValue1, 2)

        End If

    End Sub

    ''' <summary>
    ''' Totals one grid column into TextBoxName. Each row adds either its value or, when
    ''' Menge_Feldname is given, quantity times value. Rows whose value is DBNull and rows whose
    ''' Feldname_Minus cell equals Feldname_Minuswert are left out. A missing quantity is written
    ''' back into the grid as "0" before use.
    ''' </summary>
    Public Sub Summe_DataGridViewCell(ByRef DataGridView1 As RadGridView, ByVal Menge_Feldname As String, ByVal Feldname As String, ByRef TextBoxName As RadTextBox, ByRef TextBoxName2 As RadTextBox, ByVal Feldname_Minus As String, ByVal Feldname_Minuswert As String)
        Dim n As Integer
        Dim Summe As Double
        Summe = 0

        If Not DataGridView1.Rows.Count < 1 Then
            For n = 0 To DataGridView1.Rows.Count - 1
                If Not IsDBNull(DataGridView1.Rows(n).Cells(Feldname).Value) Then
                    If DataGridView1.Rows(n).Cells(Feldname_Minus).Value <> Feldname_Minuswert Then 'Korrekturrechnungen rausfiltern

                        If Not Menge_Feldname = "" AndAlso IsDBNull(DataGridView1.Rows(n).Cells(Menge_Feldname).Value) Then DataGridView1.Rows(n).Cells(Menge_Feldname).Value = "0"
                        ' Example: quantities 2 and 3 with prices 1,50 and 4,00 give 2 * 1.5 + 3 *
                        ' 4 = 15.
                        If Menge_Feldname = "" Then Summe = Summe + CDbl(DataGridView1.Rows(n).Cells(Feldname).Value)
                        If Not Menge_Feldname = "" Then Summe = Summe + CDbl(DataGridView1.Rows(n).Cells(Menge_Feldname).Value) * CDbl(DataGridView1.Rows(n).Cells(Feldname).Value)
                    End If
                End If
            Next
        End If
        TextBoxName2.Text = ""
        ' A negative total is flagged in the second box; the sum is still shown in the first.
        If Summe < 0 Then TextBoxName2.Text = "(Korrekturrechnung)"
        ' Uses the current culture's currency format with two decimals. The next two lines only
        ' add decimals when the result has no comma, or only one digit after it.
        TextBoxName.Text = Format(Summe, "c2")
        If InStr(TextBoxName.Text, ",") = 0 Then TextBoxName.Text = TextBoxName.Text & ",00"
        If InStr(TextBoxName.Text, ",") > 0 And InStr(TextBoxName.Text, ",") = Len(TextBoxName.Text) - 1 Then TextBoxName.Text = TextBoxName.Text & "0"
        TextBoxName.Refresh()
    End Sub
    ''' <summary>
    ''' Same totalling as Summe_DataGridViewCell, for RadTextBoxControl targets; a change to one
    ''' copy is not picked up by the other.
    ''' </summary>
    Public Sub Summe_DataGridViewCell1(ByRef DataGridView1 As RadGridView, ByVal Menge_Feldname As String, ByVal Feldname As String, ByRef TextBoxName As RadTextBoxControl, ByRef TextBoxName2 As RadTextBoxControl, ByVal Feldname_Minus As String, ByVal Feldname_Minuswert As String)
        Dim n As Integer
        Dim Summe As Double
        Summe = 0

        If Not DataGridView1.Rows.Count < 1 Then
            For n = 0 To DataGridView1.Rows.Count - 1
                If Not IsDBNull(DataGridView1.Rows(n).Cells(Feldname).Value) Then
                    If DataGridView1.Rows(n).Cells(Feldname_Minus).Value <> Feldname_Minuswert Then 'Korrekturrechnungen rausfiltern

                        If Not Menge_Feldname = "" AndAlso IsDBNull(DataGridView1.Rows(n).Cells(Menge_Feldname).Value) Then DataGridView1.Rows(n).Cells(Menge_Feldname).Value = "0"
                        If Menge_Feldname = "" Then Summe = Summe + CDbl(DataGridView1.Rows(n).Cells(Feldname).Value)
                        If Not Menge_Feldname = "" Then Summe = Summe + CDbl(DataGridView1.Rows(n).Cells(Menge_Feldname).Value) * CDbl(DataGridView1.Rows(n).Cells(Feldname).Value)
                    End If
                End If
            Next
        End If
        TextBoxName2.Text = ""
        If Summe < 0 Then TextBoxName2.Text = "(Korrekturrechnung)"
        TextBoxName.Text = Format(Summe, "c2")
        If InStr(TextBoxName.Text, ",") = 0 Then TextBoxName.Text = TextBoxName.Text & ",00"
        If InStr(TextBoxName.Text, ",") > 0 And InStr(TextBoxName.Text, ",") = Len(TextBoxName.Text) - 1 Then TextBoxName.Text = TextBoxName.Text & "0"
        TextBoxName.Refresh()
    End Sub
    ''' <summary>
    ''' Writes the pending changes of a grid's DataTable back to Tablename2 in the order inserts,
    ''' updates, deletes, and stops at the first failing statement. Column names come from the table
    ''' schema, not from the DataTable. Returns "" on success or one text naming the failed parts.
    ''' DS_Counttext2 is passed ByVal, so the count set below does not reach the caller.
    ''' </summary>
    Function UID_DataGridView1MySQL(Tablename2 As String, Abfrage_Nr As RadTextBoxControl, Abfrage_Datafield As String, ByVal dataTable2 As DataTable, ByVal defaultdata(,) As String, ByVal DS_Counttext2 As String,
                                      Abfrage_Nr_Feldtyp As String, Autowert_Feld As String, Del_Feld As String) As String
        UID_DataGridView1MySQL = ""
        Dim dtSchema As New DataTable ' DataTable für die Bildung der INSERT-Felder
        Dim dC As New DataColumn '<- für Datenaufbereitung
        Dim strIns As String, strUix As String, strDix As String
        Dim strVal As String, strDeli As String
        strIns = "" ' Sammelvariable für ExecSQL-Rückgabe --> 2 Stck -->2-teilung?
        strUix = ""
        strDix = ""
        strDeli = ""
        strVal = ""

        Dim i, k As Integer
        If Abfrage_Nr_Feldtyp = "" Then
            ' Only the schema of this SELECT is used: each schema row describes one result column
            ' and carries its name in ColumnName. Both branches send the same statement.
            dtSchema = GetTableSchemaMySQL("SELECT * FROM " & Tablename2 & " WHERE " & Abfrage_Datafield & "=" & SqlText(Abfrage_Nr.Text))
        Else
            dtSchema = GetTableSchemaMySQL("SELECT * FROM " & Tablename2 & " WHERE " & Abfrage_Datafield & "=" & SqlText(Abfrage_Nr.Text))
        End If
        DS_Counttext2 = CType(dataTable2.Rows.Count, String)
        Dim dtRows As DataRow()
        Dim dtSchemaRow As DataRow
        ' Nur Neue Rows
        dtRows = dataTable2.Select("", "", DataViewRowState.Added)
        If dtRows.Length > 0 Then
            ' Ermittlung f.d. neuen Datensätze
            For i = 0 To dtRows.Length - 1  'HIER ist dtRows(i) With-Kontext
                strSQL = "INSERT INTO " & Tablename2 & " ("
                For Each dtSchemaRow In dtSchema.Rows 'Spalten
                    ' The auto-increment column is left out of the column list so the server
                    ' assigns it. The VALUES loop skips it the same way, which keeps both lists
                    ' aligned.
                    If dtSchemaRow("ColumnName") <> Autowert_Feld Then
                        strSQL = strSQL & Namtest(CStr(dtSchemaRow("ColumnName"))) & ","
                    End If
                Next
                strSQL = Trim(strSQL)
                strSQL = Mid(strSQL, 1, Len(strSQL) - 1)
                strSQL = strSQL & ") VALUES("
                ' Ermittlung d
                Dim strValue As String = ""
                Dim strValue1 As String = ""
                Dim j As Integer
                For Each dtSchemaRow In dtSchema.Rows ' die Spalten
                    strVal = "" : strDeli = ""
                    ' The DataTable must contain every schema column: Item raises an exception
                    ' otherwise, and nothing in this insert loop catches it.
                    If Not IsDBNull(dtRows(i).Item(dtSchemaRow("ColumnName"))) Then ' neu
                        strVal = dtRows(i).Item(dtSchemaRow("ColumnName")) ' neu

                    Else
                        ' A null cell falls back to defaultdata rows of (column, value, type
                        ' name). The scan stops at the first row with an empty column name, and
                        ' the type name steers BuildSQLValue. A column without a default keeps ""
                        ' and an empty type, which BuildSQLValue treats as a string and turns into
                        ' Null.
                        For j = 0 To defaultdata.Length / 2 - 1
                            If dtSchemaRow("ColumnName") = defaultdata(j, 0) Then
                                strVal = defaultdata(j, 1)
                                strDeli = defaultdata(j, 2)
                            End If
                            If defaultdata(j, 0) = "" Then Exit For
                        Next j


                    End If

                    ' Warenr bei save schon vorhanden
                    If dtSchemaRow("ColumnName") = Autowert_Feld Then   '<--(derzeit 22.08.2017 nichtmehr)sonst wird durch eine Datenänderung ohne Speicherung das
                        ' werte
                    Else

                        ' Haltbarkeit is converted through CDate and cut to its first ten
                        ' characters, the date part of the culture's text form, before
                        ' BuildSQLValue sees it.
                        If (dtSchemaRow("ColumnName") = "Haltbarkeit" And strVal <> "") Then
                            strVal = CDate(strVal).ToString
                            strVal = Left(strVal, 10) ' nhallow auch 2 tage diff. (Summerntime)
                        End If
                        If Not IsDBNull(dtRows(i).Item(dtSchemaRow("ColumnName"))) Then ' neu
                            ' The runtime type name of the cell picks the literal form. A Decimal
                            ' cell is turned into text in the current culture first, so under a
                            ' German culture 12.5 becomes "12,5" and CheckZahl then yields 12.5.
                            strVal = BuildSQLValue(dC, strVal, False, dtRows(i).Item(dtSchemaRow("ColumnName")).GetType.ToString)
                        Else
                            strVal = BuildSQLValue(dC, strVal, False, strDeli)
                        End If
                        ' Removes the euro sign a formatted price may carry.
                        If dtSchemaRow("ColumnName") = "Einzelpreis" Then strVal = Replace(strVal, " €", "")

                        strSQL = strSQL & strVal & ","
                    End If
                Next 'Spalten
                strSQL = Left(strSQL, Len(strSQL) - 1)
                strSQL = strSQL & ")"
                ' An error text ends the whole write-back; later rows, and all updates and
                ' deletes, are not sent.
                strIns = ExecSQLSQLMySql(strSQL)
                If strIns <> "" Then GoTo checkende
            Next
        End If
        ' veränderte Rows
        dtRows = dataTable2.Select("", "", DataViewRowState.ModifiedCurrent)
        If dtRows.Length > 0 Then
            For i = 0 To dtRows.Length - 1
                strSQL = "UPDATE " & Tablename2 & " SET "
                Dim newIdentnr As String = ""
                Dim dbColName As String = ""
                For Each dtSchemaRow In dtSchema.Rows 'Spalten
                    strVal = ""
                    ' A schema column missing from the DataTable makes Item raise, and the Catch
                    ' skips that column for this row.
                    Try

                        If Not IsDBNull(dtRows(i).Item(dtSchemaRow("ColumnName"))) Then ' neu
                            strVal = dtRows(i).Item(dtSchemaRow("ColumnName"))
                        Else

                        End If
                        'Warenr eintragen
                        If dtSchemaRow("ColumnName") <> Autowert_Feld Then
                            strSQL = strSQL & Namtest(CStr(dtSchemaRow("ColumnName"))) & "="
                        End If
                    Catch
                        Continue For 'selten aber kommt vor!
                    End Try
                    ' The auto-increment column is not set. Its value, built as a literal, becomes
                    ' the WHERE condition for the row; for example, id 17 of type Int32 gives
                    ' "WHERE id=17".
                    If dtSchemaRow("ColumnName") = Autowert_Feld Then
                        strVal = BuildSQLValue(dC, strVal, False, dtRows(i).Item(dtSchemaRow("ColumnName")).GetType.ToString)
                        newIdentnr = strVal
                        dbColName = dtSchemaRow("ColumnName")
                    Else
                        If (dtSchemaRow("ColumnName") = "Haltbarkeit" And strVal <> "") Then
                            strVal = CDate(strVal).ToString
                            strVal = Left(strVal, 10) ' nhallow auch 2 tage diff. (Summerntime)
                        End If
                        ' A DBNull cell keeps strVal "" and the type name System.DBNull, so
                        ' BuildSQLValue returns Null and the column is set to NULL.
                        strVal = BuildSQLValue(dC, strVal, False, dtRows(i).Item(dtSchemaRow("ColumnName")).GetType.ToString)

                        strSQL = strSQL & strVal & ","
                    End If

                Next 'Spalten
                strSQL = Left(strSQL, Len(strSQL) - 1)
                strSQL = strSQL & " WHERE " & dbColName & "=" & newIdentnr
                strUix = ExecSQLSQLMySql(strSQL)
                If strUix <> "" Then GoTo checkende
            Next
        End If
        'deleted rows
        dtRows = dataTable2.Select("", "", DataViewRowState.Deleted)
        ' Deleted rows no longer expose current values. The deletions are therefore copied with
        ' GetChanges, and RejectChanges on the copy restores them, so their original values,
        ' Del_Feld included, can be read.
        If dtRows.Length > 0 Then
            Dim dtDel As New DataTable
            dtDel = dataTable2.GetChanges(DataRowState.Deleted)
            dtDel.RejectChanges()
            For Each dtSchemaRow In dtDel.Rows 'Spalten
                ' The key value is inserted as plain text without quotes, so Del_Feld must be a
                ' numeric column. When Del_Feld is not the filter column, the filter value is
                ' added as a second condition so only rows of the current parent are removed.
                strSQL = "DELETE FROM " & Tablename2 & " WHERE " & Del_Feld & " = " & dtSchemaRow(Del_Feld).ToString
                If Del_Feld <> Abfrage_Datafield Then
                    If Abfrage_Nr_Feldtyp = "" Then ' String
                        strSQL = strSQL & " AND " & Abfrage_Datafield & "=" & SqlText(Abfrage_Nr.Text)
                    Else
                        strSQL = strSQL & " AND " & Abfrage_Datafield & "=" & SqlText(Abfrage_Nr.Text)
                    End If
                End If
                strDix = ExecSQLSQLMySql(strSQL)
                If strDix <> "" Then GoTo checkende
            Next
        End If
checkende:
        ' The message names all three parts, although at most one of them holds text, since the
        ' first failure jumps here.
        If strIns <> "" Or strUix <> "" Or strDix <> "" Then UID_DataGridView1MySQL = "INSERT-Fehler: " & strIns & "; UPDATE-Fehler:" & strUix & "; DELETE_Fehler:" & strDix
    End Function
    ''' <summary>
    ''' Writes 1, 2, 3 ... into the row headers of a WinForms DataGridView, leaving the last row
    ''' out; that row is the new-row placeholder when adding rows is allowed. Example: with three
    ''' rows, rows 0 and 1 get "1" and "2", and the third keeps its header.
    ''' </summary>
    Public Sub AutoNumberRowsForGridView(ByRef dataGridView As DataGridView)
        If (Not (dataGridView) Is Nothing) Then
            Dim i As Integer = 0
            While (Not (i > (dataGridView.Rows.Count - 2)))
                'This line just shows the header text for each row. You could modify this line to put values into the row header cell.
                dataGridView.Rows(i).HeaderCell.Value = String.Format(((i + 1).ToString()), "0")
                i = (i + 1)
            End While
        End If
    End Sub
    ''' <summary>
    ''' Splits at dots and rejoins the first three parts. The input needs at least two dots,
    ''' otherwise DDT(1) or DDT(2) does not exist and an exception is raised. Parts after the third
    ''' are dropped.
    ''' </summary>
    Public Function Datum_deutsch(ByRef Datum As String) As String
        Dim DDT As Object
        DDT = Split(Datum, ".") ' wenn nix kommt gleiches zurück
        Datum_deutsch = DDT(0) & "." & DDT(1) & "." & DDT(2)
    End Function

    ''' <summary>
    ''' Reorders D.M.Y into Y-M-D without padding or validation, so "3.3.34" becomes "34-3-3" and
    ''' "DD.MM.YYYY hh:mm" becomes "YYYY hh:mm-MM-DD". The input needs at least two dots.
    ''' </summary>
    Public Function Datum_english(ByRef Datum As String) As String
        ' 3.3.34
        Dim DDT As Object
        DDT = Split(Datum, ".") ' wenn nix kommt gleiches zurück
        Datum_english = DDT(2) & "-" & DDT(1) & "-" & DDT(0)
    End Function

    ''' <summary>
    ''' Returns the sum of feld over the rows where keyfield equals keyvalue, formatted with two
    ''' decimals in the current culture. It returns "0,00" when nothing was loaded or no row
    ''' matched. keyvalue is inserted as is, so callers quote string keys themselves, for example
    ''' with SqlText.
    ''' </summary>
    Function Summe_feldMySQL(ByVal tab As String, keyfield As String, keyvalue As String, ByVal feld As String) As String
        Dim dc As DataColumn
        Dim myTable As DataTable
        Dim dataTable2 As DataTable = New DataTable
        Dim ds2 As DataRow
        Dim strSQL, erg_inhalt As String
        Dim Counter As Integer
        Dim dtCmd_1 As DataSet

        Counter = 0
        dc = New DataColumn
        Summe_feldMySQL = "0,00"
        ' GROUP BY on the filter column yields at most one row, since all selected rows share the
        ' same key value.
        strSQL = "SELECT Sum(" & feld & ") as Summe FROM  " & tab & " WHERE " & keyfield & "=" & keyvalue & " GROUP BY " & keyfield & " "
        dtCmd_1 = New DataSet
        Call Load_DatasetMySQL(strSQL, dtCmd_1)
        If dtCmd_1.Tables.Count = 0 Then Exit Function
        myTable = New DataTable
        myTable = dtCmd_1.Tables(0)

        Counter = myTable.Rows.Count
        If myTable.Rows.Count = 0 Then Exit Function
        Summe_feldMySQL = Format(myTable.Rows(0).Item("Summe"), "n2")
    End Function
    ''' <summary>
    ''' Shows only configured columns in a grid and renames their headers. Settings come from the
    ''' Tabellenmanager row "tabname|USER", with "tabname|Alle" as the fallback; each row holds a
    ''' comma list Spalten and a parallel comma list Alias. Without either row the grid stays
    ''' unchanged.
    ''' </summary>
    Public Sub TabmgrMySQL(ByRef RadGridView1 As Telerik.WinControls.UI.RadGridView,
          ByRef tabname As String, user As String) ' Tabmanagerfunktion 
        Dim irow, irows, i, j As Integer
        Dim namen, spal, name_exp, name_exp_inh As String
        ' Tabellenspaltennamen einlesen mit: Alias_Inhalt von Tabellenmanager festlegen
        spal = ""
        name_exp = ""
        name_exp_inh = ""
        Dim tab As String = SqlText(tabname & "|" & UCase(user))
        ' The extra condition LKZ='N' rides in the keyfield argument, since feldreadMySQL joins
        ' keyfield, "=" and keyvalue into the WHERE text.
        spal = feldreadMySQL("Tabellenmanager", "LKZ='N' AND Tabelle", tab, "Spalten")
        name_exp_inh = feldreadMySQL("Tabellenmanager", "LKZ='N' AND Tabelle", tab, "Alias")
        If spal = "" Then 'schauen ob es für Alle Konfiguriert ist
            tab = SqlText(tabname & "|Alle")
            spal = feldreadMySQL("Tabellenmanager", "LKZ='N' AND Tabelle", tab, "Spalten")
            name_exp_inh = feldreadMySQL("Tabellenmanager", "LKZ='N' AND Tabelle", tab, "Alias")
            If spal = "" Then Exit Sub 'wenn gar keine für Alle oder User dann keine Ausgabe
        End If
        ' The added comma gives an extra empty element after Split, so the loop below stops at
        ' Length - 2 and still reaches the last real name.
        spal = spal & ","
        name_exp_inh = name_exp_inh & ","
        Dim words As Object = spal.Split(New Char() {","c})
        Dim aliasnamen As Object = name_exp_inh.Split(New Char() {","c})
        Dim column As GridViewColumn

        For Each column In RadGridView1.Columns
            If TypeOf column Is GridViewDataColumn Then
                Dim Col As GridViewDataColumn = TryCast(column, GridViewDataColumn)
                ' Every data column is hidden first and shown again only when listed. The two
                ' identifier columns named in the test stay visible in every configuration.
                Col.IsVisible = False
                For irows = 0 To words.length - 2
                    If UCase(Col.Name) = UCase(words(irows)) Or UCase(Col.Name) = "KONTAKT-NR" Or UCase(Col.Name) = "IDENT-NR." Then
                        Col.IsVisible = True
                        ' Aliases are applied only when both lists have the same number of
                        ' entries, so the header at position irows matches the column name at that
                        ' position.
                        If aliasnamen.length = words.length Then Col.HeaderText = aliasnamen(irows) 'sicherstellen, das auch alias dastehen
                        Exit For

                    End If
                Next
                irows = irows + 1
            End If
        Next column
    End Sub
    ''' <summary>
    ''' Hides grid rows whose contact id is not among the active or blocked contacts linked to the
    ''' user's Bereich as Landesverband or Arbeitskreis, and puts the count of remaining rows into
    ''' the grid title. It acts only for one licence name and only when Bereich is not ALLGEMEIN.
    ''' The splist passed in is ignored and rebuilt.
    ''' </summary>
    Public Sub RemoveKontakteMySQL(ByRef RadGridView1 As Telerik.WinControls.UI.RadGridView, ByRef tabname As String, ByVal splist As String, ByVal feld As String, ByVal auswertung As String)
        Dim irow, irows, i, s, j As Integer
        Dim namen, Name_exp, name_exp_inh As String
        Dim eintrag As Boolean
        Dim falseRowCount As Integer = 0

        Dim strSQL As String
        Dim dtCmd_1 As DataSet
        Dim myTable As New DataTable

        If PeldaTec.MainForm1.Lizname = "TORSATEC" Then
            If Not UCase(PeldaTec.MainForm1.Bereich) = "ALLGEMEIN" Then ' gilt nur für einge Lizenzen
                ' Layout is suspended while row visibility changes and resumed at the end of this
                ' branch.
                RadGridView1.SuspendLayout()
                ' 1. Filtertyp ID des Landesverbands oder Arbeitskreises laden
                ' 2. Kontakte in temp. Datensatz schreiben, die zum ID des Landesverbands oder Arbeitskreises gehören
                Dim cn As Devart.Data.MySql.MySqlConnection = New MySqlConnection(My.Settings.PELDATECConnectionString1.Replace("XXX", LoginForm1.Servername).Replace("YYY", LoginForm1.DBPeldaTecName).Replace("ZZZ", LoginForm1.Port).Replace("PPP", LoginForm1.PWRenverelMgtuser))
                cn.Open()
                Dim cb As MySqlCommandBuilder
                ' Bereich is matched ignoring case against both columns of sonstigedaten; the
                ' returned ids form the list of rows to keep.
                strSQL = "Select id From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') And id IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER(" & SqlText(Trim(UCase(PeldaTec.MainForm1.Bereich))) & ") OR Upper(sonstigedaten.Arbeitskreis)=UPPER(" & SqlText(Trim(UCase(PeldaTec.MainForm1.Bereich))) & "))) ORDER BY id,Name,Vorname,Firma" ' Lizenz Bereich wird mitgegeben und der Benutzer hat genau diesen Bereich auch
                splist = ""
                Dim dtCmd_2 As New DataSet
                'Daten nachladen die als Adressen zu dem Bundle gehören 
                Call Load_DatasetMySQL(strSQL, dtCmd_2)
                If Not dtCmd_2.Tables.Count = 0 Then
                    myTable = dtCmd_2.Tables(0)

                    Dim Counter As Integer = myTable.Rows.Count
                    If Not myTable.Rows.Count = 0 Then
                        For j = 0 To Counter - 1
                            ' Ids are joined with a trailing comma, so the split list ends with an
                            ' empty entry that the inner loop skips by stopping at Length - 2.
                            splist = splist & myTable.Rows(j).Item("id").ToString & ","
                        Next
                        ' spal verarbeiten
                        Dim Contactlist As Object = splist.Split(New Char() {","c})
                        Dim Found As Integer
                        falseRowCount = 0
                        For irows = 0 To RadGridView1.RowCount - 1
                            Found = 0
                            For j = 0 To Contactlist.length - 2
                                ' The cell is converted with CInt before the comparison, so the
                                ' feld column must hold whole numbers. RowCount counts hidden rows
                                ' as well, which is why the title subtracts falseRowCount.
                                If CInt(RadGridView1.Rows(irows).Cells(feld).Value) = Contactlist(j) Then
                                    Found = 1
                                End If
                            Next
                            If Found = 0 Then
                                falseRowCount = falseRowCount + 1 'für Ausgabe titelzeile
                                RadGridView1.Rows(irows).IsVisible = False
                            End If
                        Next
                        If Not splist = "" Then
                            ' The title text is the Alias_Inhalt of the Konfiguration row named
                            ' auswertung, followed by the visible count in brackets.
                            RadGridView1.TitleText = feldreadMySQL("Konfiguration", "Name", SqlText(auswertung), "Alias_Inhalt") & " (" & (RadGridView1.RowCount - falseRowCount).ToString & ")"
                        End If
                    End If
                End If
                RadGridView1.ResumeLayout()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills dtSet with the result sets of strSQL over a connection opened for this call. dtSet is
    ''' replaced by a new DataSet before Fill. A database error shows a message box and leaves no
    ''' result, so callers test Tables.Count = 0 to detect a failed load. Only MySqlException is
    ''' caught.
    ''' </summary>
    Public Sub Load_DatasetMySQL(ByVal strSQL As String, ByRef dtSet As DataSet)
        ' The stored connection string contains the placeholders XXX, YYY, ZZZ and PPP, replaced
        ' here by LoginForm1.Servername, DBPeldaTecName, Port and PWRenverelMgtuser. The other
        ' methods build their connections the same way.
        Dim cn As MySqlConnection = New MySqlConnection(My.Settings.PELDATECConnectionString1.Replace("XXX", LoginForm1.Servername).Replace("YYY", LoginForm1.DBPeldaTecName).Replace("ZZZ", LoginForm1.Port).Replace("PPP", LoginForm1.PWRenverelMgtuser))
        Try
            cn.Open()

            Dim dtCmd As MySqlDataAdapter
            dtCmd = New MySqlDataAdapter(strSQL, cn)
            dtSet = New DataSet
            Dim myTable As New DataTable
            dtCmd.Fill(dtSet)
            myTable = dtSet.Tables(0)
            cn.Close()


        Catch ex As MySqlException
            RadMessageBox.Show("DB-Fehler: " & ex.ErrorCode.ToString & ": " & ex.Message.ToString, "Information")
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns column feld of the first row where keyfield = keyvalue, trimmed, or "" when the load
    ''' failed or no row matched. Both keyfield and keyvalue are pasted into the WHERE text
    ''' unchanged: callers pass quoted values from SqlText and may widen keyfield with extra
    ''' conditions.
    ''' </summary>
    Function feldreadMySQL(ByVal tab As String, keyfield As String, keyvalue As String, ByVal feld As String) As String
        Dim dc As DataColumn
        Dim myTable As DataTable
        Dim dataTable2 As DataTable = New DataTable
        Dim ds2 As DataRow
        Dim strSQL, erg_inhalt As String
        Dim Counter As Integer
        Dim dtCmd_1 As DataSet

        Counter = 0
        dc = New DataColumn
        feldreadMySQL = ""
        strSQL = "SELECT * FROM  " & tab & " WHERE " & keyfield & "=" & keyvalue & ""
        dtCmd_1 = New DataSet
        Call Load_DatasetMySQL(strSQL, dtCmd_1)
        If dtCmd_1.Tables.Count = 0 Then Exit Function
        myTable = New DataTable
        myTable = dtCmd_1.Tables(0)

        Counter = myTable.Rows.Count
        If myTable.Rows.Count = 0 Then Exit Function
        feldreadMySQL = Trim(myTable.Rows(0).Item(feld).ToString)

    End Function

    ''' <summary>
    ''' Loads the first result table into dataTable1 and sets DS_Counttext to a German count text:
    ''' "keine Datensätze", "1 Datensatz" or "n Datensätze". oleConn1 is replaced by a new
    ''' connection that is opened and closed again; the adapter uses only its connection string and
    ''' opens its own.
    ''' </summary>
    Public Sub Load_TabledataMySql(ByVal strSQL As String, ByRef dataTable1 As DataTable, ByRef oleConn1 As MySqlConnection, ByRef DS_Counttext As String)

        Dim dtCmd As MySqlDataAdapter
        Dim dtSet As DataSet
        Dim myTable As DataTable
        Try

            oleConn1 = New MySqlConnection(My.Settings.PELDATECConnectionString1.Replace("XXX", LoginForm1.Servername).Replace("YYY", LoginForm1.DBPeldaTecName).Replace("ZZZ", LoginForm1.Port).Replace("PPP", LoginForm1.PWRenverelMgtuser))

            oleConn1.Open()
            dtCmd = New MySqlDataAdapter(strSQL, oleConn1.ConnectionString)

            dtSet = New DataSet
            dataTable1 = New DataTable
            dtCmd.Fill(dtSet)
            dataTable1 = dtSet.Tables(0)
            Dim Counter As Integer = dataTable1.Rows.Count
            DS_Counttext = Counter.ToString & " Datensätze"
            If dataTable1.Rows.Count = 0 Then
                DS_Counttext = "keine Datensätze"
            End If
            If dataTable1.Rows.Count = 1 Then
                DS_Counttext = "1 Datensatz"
            End If

            oleConn1.Close()
        Catch ex As MySqlException
            ' Only MySqlException is caught; the message includes the SQL text so the failing
            ' statement can be seen.
            RadMessageBox.Show("DB-Fehler: " & ex.ErrorCode.ToString & ": " & ex.Message.ToString & " SQL= " & strSQL, "Information")
            oleConn1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads strSQL into a new dataTable1, binds it through bSource to the grid and hands back the
    ''' adapter in dtCmd. A command builder is created on that adapter so a later Update call on
    ''' dtCmd can generate INSERT, UPDATE and DELETE commands. cbldr is ByVal, so the new builder is
    ''' not returned to the caller. There is no error handling: exceptions reach the caller.
    ''' </summary>
    Public Sub Load_RadDatagridMySql(ByVal strSQL As String, ByRef DataGridView1 As RadGridView, ByRef dataTable1 As DataTable, ByRef dtSet As DataSet,
                                   ByRef oleConn1 As MySqlConnection, ByRef dtCmd As MySqlDataAdapter, ByRef DS_Counttext As String, ByVal cbldr As Devart.Data.MySql.MySqlCommandBuilder, ByRef bSource As BindingSource)

        oleConn1 = New MySqlConnection(My.Settings.PELDATECConnectionString1.Replace("XXX", LoginForm1.Servername).Replace("YYY", LoginForm1.DBPeldaTecName).Replace("ZZZ", LoginForm1.Port).Replace("PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()
        dtCmd = New MySqlDataAdapter(strSQL, oleConn1.ConnectionString) ': allows to Access Data to Fill into DataGridView Columns

        cbldr = New MySqlCommandBuilder(dtCmd)
        ' RefreshSchema makes the builder derive its commands from this adapter's select rather
        ' than keep earlier ones.
        cbldr.RefreshSchema()
        dataTable1 = New DataTable
        dtCmd.Fill(dataTable1)
        Dim Counter As Integer = dataTable1.Rows.Count
        DS_Counttext = Counter.ToString & " Datensätze"
        If dataTable1.Rows.Count = 0 Then DS_Counttext = "keine Datensätze"
        If dataTable1.Rows.Count = 1 Then DS_Counttext = "1 Datensatz"
        ' Load Rad
        bSource.DataSource = dataTable1
        DataGridView1.DataSource = bSource
        oleConn1.Close()
    End Sub
    ''' <summary>
    ''' Returns the ini file path: the file-name part of the Clientpfad setting, placed in the
    ''' PeldaTec folder under the local application data folder. The first call in the process also
    ''' creates that folder and its tmp subfolder and empties tmp. Errors show a message and return
    ''' "".
    ''' </summary>
    Public Function IniPath() As String
        Dim AppPath As String
        AppPath = ConfigurationManager.AppSettings("Clientpfad") 'wie weit geht der relative Pfad
        ' Keeps only what follows "\DATA\", in any case. Example: "C:\App\Data\cfg.ini" has the
        ' marker at position 7 and length 19, so Right takes 19 - 7 - 5 = 7 characters, "cfg.ini".
        ' Without the marker the whole setting is used.
        If InStr(UCase(AppPath), "\DATA\") > 0 Then AppPath = Right(AppPath, Len(AppPath) - InStr(UCase(AppPath), "\DATA\") - 5)
        Dim Appname As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PeldaTec"
        Try
            If Not Directory.Exists(Appname) Then Directory.CreateDirectory(Appname)
            If Not Directory.Exists(Appname & "\tmp") Then Directory.CreateDirectory(Appname & "\tmp")
            ' tmp receives the files written by ShowfilefromDb, ShowPdfDb and LoadDocFromDb. A
            ' file that cannot be deleted ends this pass through the Catch and is not retried,
            ' because the flag is already set.
            If Directory.Exists(Appname & "\tmp") And Not TmpGeleert Then 'alte Dateien des letzten Laufs löschen, nicht die gerade geöffneten
                TmpGeleert = True
                Dim strFile As String
                For Each strFile In Directory.GetFiles(Appname & "\tmp", "*.*", SearchOption.TopDirectoryOnly)
                    File.Delete(strFile)
                Next
            End If
        Catch ex As Exception
            RadMessageBox.Show(ex.ToString, "Fehler")
            Return ""
        End Try
        ' The path is built only once per instance. Appname ends in "\PeldaTec", so the separator
        ' is added before the file name.
        If Len(AppIniFile) = 0 Then
            If Right(Appname, 1) = "\" Then
                AppIniFile = Appname & AppPath
            Else
                AppIniFile = Appname & "\" & AppPath
            End If
        End If
        IniPath = AppIniFile
    End Function
    ''' <summary>
    ''' Reads a key from the ini file at IniPath into a 500-character buffer. It returns "" both for
    ''' a missing key and for an empty value. The first call in a process triggers the tmp cleanup
    ''' in IniPath.
    ''' </summary>
    Public Function IniRead(ByRef Section As String, ByRef Key As String) As String
        Dim n As Int32
        IniRead = ""
        Dim sb As New System.Text.StringBuilder(500)
        n = GetPrivateProfileStringW(Section, Key, "", sb, sb.Capacity, IniPath)
        If n > 0 Then
            IniRead = sb.ToString
        Else
        End If
    End Function
    ''' <summary>
    ''' Writes a key through WritePrivateProfileStringA at IniPath. Any error, including an empty
    ''' path after a failed IniPath, is shown in a message box and not passed on.
    ''' </summary>
    Public Sub IniWrite(ByRef Section As String, ByRef Key As String, ByRef Value As String)
        Dim myPath As String
        Dim lRtn As Long
        Try
            myPath = IniPath()
            lRtn = WritePrivateProfileStringA(Section, Key, Value, myPath)
        Catch ex As Exception
            RadMessageBox.Show(ex.ToString, "Fehler")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the schema table of the statement's result, read from the reader without fetching
    ''' rows: one row per result column, with ColumnName and type details. Square brackets are
    ''' removed first so bracket-style identifiers reach MySQL plain; brackets inside string values
    ''' are removed as well.
    ''' </summary>
    Public Function GetTableSchemaMySQL(ByVal strSQL As String) As DataTable
        strSQL = Replace(Replace(strSQL, "[", ""), "]", "")
        Dim myReader As MySqlDataReader
        Dim myTable As DataTable
        myReader = CreateOLEDRMySQL(strSQL)
        myTable = myReader.GetSchemaTable
        ' Closing the reader also closes its connection, because CreateOLEDRMySQL opened it with
        ' CommandBehavior.CloseConnection.
        myReader.Close()
        myReader = Nothing 'to get rid of the memory allocated to it
        GetTableSchemaMySQL = myTable
    End Function
    ''' <summary>
    ''' Opens a new connection and returns an open reader on it. The caller must close the reader,
    ''' which also closes the connection through CommandBehavior.CloseConnection. Exceptions from
    ''' Open or ExecuteReader reach the caller.
    ''' </summary>
    Public Function CreateOLEDRMySQL(ByVal strSQL As String) As MySqlDataReader
        Dim CNn As New MySqlConnection
        CNn = New MySqlConnection(My.Settings.PELDATECConnectionString1.Replace("XXX", LoginForm1.Servername).Replace("YYY", LoginForm1.DBPeldaTecName).Replace("ZZZ", LoginForm1.Port).Replace("PPP", LoginForm1.PWRenverelMgtuser))
        CNn.Open()

        strSQL = Replace(Replace(strSQL, "[", ""), "]", "")
        Dim myCMD As MySqlCommand
        myCMD = New MySqlCommand(strSQL, CNn)
        Dim myOLEDR As MySqlDataReader
        myOLEDR = myCMD.ExecuteReader(CommandBehavior.CloseConnection)

        CreateOLEDRMySQL = myOLEDR
    End Function
    ''' <summary>
    ''' Runs one statement on its own connection. Returns "" on success, or "Fehler &lt;code&gt;:
    ''' &lt;message&gt; SQL: &lt;statement&gt;" on a MySqlException. Square brackets anywhere in the
    ''' text, values included, are removed before execution. Most writes in the class report
    ''' failures through this return text rather than exceptions.
    ''' </summary>
    Public Function ExecSQLSQLMySql(ByVal strSQL As String) As String
        Dim CNn As New MySqlConnection
        CNn = New MySqlConnection(My.Settings.PELDATECConnectionString1.Replace("XXX", LoginForm1.Servername).Replace("YYY", LoginForm1.DBPeldaTecName).Replace("ZZZ", LoginForm1.Port).Replace("PPP", LoginForm1.PWRenverelMgtuser))
        Dim myCMD As MySqlCommand
        strSQL = Replace(Replace(strSQL, "[", ""), "]", "")
        Try
            CNn.Open()
            myCMD = New MySqlCommand(strSQL, CNn)
            ExecSQLSQLMySql = ""
            myCMD.ExecuteNonQuery()
        Catch ex As MySqlException
            ExecSQLSQLMySql = "Fehler " & CStr(ex.ErrorCode) & ": " & ex.Message & " SQL: " & strSQL
        End Try
        myCMD = Nothing
        CNn.Close()
        CNn = Nothing
    End Function
    ''' <summary>
    ''' Runs a statement with bound parameters named p0, p1 ... in argument order. The values are
    ''' not pasted into the SQL text and brackets are not stripped. Uses the same return convention
    ''' as ExecSQLSQLMySql.
    ''' </summary>
    Public Function ExecSQLSQLMySqlParams(ByVal strSQL As String, ByVal ParamArray values() As Object) As String
        ' The values go in as the parameters :p0, :p1, ... in their order.
        Dim CNn As New MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        Dim myCMD As New MySqlCommand(strSQL, CNn)
        For k As Integer = 0 To values.Length - 1
            myCMD.Parameters.AddWithValue("p" & k, values(k))
        Next
        ExecSQLSQLMySqlParams = ""
        Try
            CNn.Open()
            myCMD.ExecuteNonQuery()
        Catch ex As MySqlException
            ExecSQLSQLMySqlParams = "Fehler " & CStr(ex.ErrorCode) & ": " & ex.Message & " SQL: " & strSQL
        End Try
        CNn.Close()
    End Function
    ''' <summary>
    ''' Stores a byte array as a new Dokumente row and keeps its id in LastDocid for the Archiv
    ''' insert that follows. Returns "" on success or the error text. On failure LastDocid keeps the
    ''' earlier id, so callers must check the return before reading it.
    ''' </summary>
    Public Function DocExecSQLSQLMySql(ByRef ba2 As Byte()) As String
        Dim CNn As New MySqlConnection
        CNn = New MySqlConnection(My.Settings.PELDATECConnectionString1.Replace("XXX", LoginForm1.Servername).Replace("YYY", LoginForm1.DBPeldaTecName).Replace("ZZZ", LoginForm1.Port).Replace("PPP", LoginForm1.PWRenverelMgtuser))
        Dim myCMD As MySqlCommand
        Try
            CNn.Open()
            myCMD = New MySqlCommand("INSERT INTO Dokumente (Docbinary) VALUES (@Docbinary)", CNn)
            Dim p As Devart.Data.MySql.MySqlParameter = myCMD.Parameters.Add("@Docbinary", MySqlType.Blob)
            p.Value = ba2
            DocExecSQLSQLMySql = ""
            myCMD.ExecuteNonQuery()
            LastDocid = CStr(New MySqlCommand("SELECT LAST_INSERT_ID()", CNn).ExecuteScalar()) ' id dieser Verbindung, nicht die höchste aller Benutzer
        Catch ex As MySqlException
            DocExecSQLSQLMySql = "Fehler " & CStr(ex.ErrorCode) & ": " & ex.Message
        End Try
        myCMD = Nothing
        CNn.Close()
        CNn = Nothing
    End Function
    ''' <summary>
    ''' Replaces the name and content of the Vorlagen row with the given id and writes the current
    ''' time as text into Beschreibung. The binary goes in as a Blob parameter and the id is
    ''' trimmed.
    ''' </summary>
    Public Function UpdateDocExecSQLSQLMySql(ByVal id As String, ByVal docname As String, ByRef ba2 As Byte()) As String
        Dim CNn As New MySqlConnection
        CNn = New MySqlConnection(My.Settings.PELDATECConnectionString1.Replace("XXX", LoginForm1.Servername).Replace("YYY", LoginForm1.DBPeldaTecName).Replace("ZZZ", LoginForm1.Port).Replace("PPP", LoginForm1.PWRenverelMgtuser))
        Dim myCMD As MySqlCommand
        Try
            CNn.Open()
            ' Now() is turned into text in the current culture and pasted into the statement; the
            ' name, content and id are bound as parameters.
            myCMD = New MySqlCommand("Update Vorlagen Set Dokumentname=@Dokumentname,Beschreibung='" & Now() & "',Docbinary=@Docbinary where id=@id", CNn)
            myCMD.Parameters.AddWithValue("@Dokumentname", docname)
            Dim p As Devart.Data.MySql.MySqlParameter = myCMD.Parameters.Add("@Docbinary", MySqlType.Blob)
            p.Value = ba2
            myCMD.Parameters.AddWithValue("@id", Trim(id))
            UpdateDocExecSQLSQLMySql = ""
            myCMD.ExecuteNonQuery()
        Catch ex As MySqlException
            UpdateDocExecSQLSQLMySql = "Fehler " & CStr(ex.ErrorCode) & ": " & ex.Message
        End Try
        myCMD = Nothing
        CNn.Close()
        CNn = Nothing
    End Function
    ''' <summary>
    ''' Loads strSQL into dataTable1 and binds it to the navigator through a new BindingSource
    ''' returned in myBindingSource. DS_Counttext gets the same German count text as in
    ''' Load_TabledataMySql. There is no error handling.
    ''' </summary>
    Public Sub Load_RadDatanavigatorMySQL(ByVal strSQL As String, ByRef BindingNavigator1 As Telerik.WinControls.UI.RadBindingNavigator, ByRef myBindingSource As System.Windows.Forms.BindingSource,
                                     ByRef dataTable1 As DataTable, ByRef dtSet As DataSet, ByRef oleConn1 As MySqlConnection, ByRef dtCmd As MySqlDataAdapter, ByRef DS_Counttext As String)



        oleConn1 = New MySqlConnection(My.Settings.PELDATECConnectionString1.Replace("XXX", LoginForm1.Servername).Replace("YYY", LoginForm1.DBPeldaTecName).Replace("ZZZ", LoginForm1.Port).Replace("PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()
        dtCmd = New MySqlDataAdapter(strSQL, oleConn1.ConnectionString)
        dtSet = New DataSet
        dtCmd.Fill(dtSet)
        dataTable1 = New DataTable
        dataTable1 = dtSet.Tables(0)
        Dim Counter As Integer = dataTable1.Rows.Count
        DS_Counttext = Counter.ToString & " Datensätze"
        If dataTable1.Rows.Count = 0 Then
            DS_Counttext = "keine Datensätze"
        End If
        If dataTable1.Rows.Count = 1 Then
            DS_Counttext = "1 Datensatz"
        End If
        ' The navigator is detached before the new source is created and attached again once the
        ' source has its data.
        BindingNavigator1.BindingSource = Nothing
        myBindingSource = New BindingSource
        myBindingSource.DataSource = dataTable1
        oleConn1.Close()
        BindingNavigator1.BindingSource = myBindingSource
        BindingNavigator1.Refresh()
        oleConn1.Close()
    End Sub
    ''' <summary>
    ''' Fills a dropdown from strSQL. The old DataSource is cleared first, then the first result
    ''' table is bound. DisplayMember and ValueMember name columns of that result, so both must
    ''' exist in it. The font is set on every load.
    ''' </summary>
    Public Sub Load_ComboboxMySQL(ByVal strSQL As String, ByRef Combobox1 As Telerik.WinControls.UI.RadDropDownList, ByRef oleConn1 As MySqlConnection,
                                 DisplayMember As String, ValueMember As String)  ' Listen& Comboboxenfüllen


        Dim Schriftart1 As New System.Drawing.Font("Segoe UI Semibold", 11.25)
        oleConn1 = New MySqlConnection(My.Settings.PELDATECConnectionString1.Replace("XXX", LoginForm1.Servername).Replace("YYY", LoginForm1.DBPeldaTecName).Replace("ZZZ", LoginForm1.Port).Replace("PPP", LoginForm1.PWRenverelMgtuser))

        oleConn1.Open()
        Dim dtCmd As MySqlDataAdapter = New MySqlDataAdapter(strSQL, oleConn1.ConnectionString)
        Dim dtSet As DataSet = New DataSet
        dtCmd.Fill(dtSet)
        Dim myTable As New DataTable
        myTable = dtSet.Tables(0)
        Combobox1.DataSource = Nothing
        Combobox1.Refresh()
        Combobox1.DataSource = dtSet.Tables(0)
        Combobox1.DisplayMember = DisplayMember '"Beschreibung"
        Combobox1.ValueMember = ValueMember
        Combobox1.Font = Schriftart1
        Combobox1.Refresh()
        oleConn1.Close()
    End Sub
    ''' <summary>
    ''' Builds and runs one UPDATE from the controls of an edit form. Unlike Update_DatensatzMySQL,
    ''' it also reads date pickers and masked edit boxes and maps no names, so control names must
    ''' equal column names. It has no whitelist and no list of skipped names beyond the checks
    ''' below. Only Fieldn(0,1) names the key control, and TabFieldn drives the dropdown lookups as
    ''' there.
    ''' </summary>
    Public Function Update_EditformDatensatzMySQL(ByVal myControls As Control.ControlCollection, ByVal Tabname As String, ByVal Fieldn(,) As String,
                               DSNr_Update As String, DSNr_Updatefeld As String, DSNr_Typ As Boolean, ByVal TabFieldn(,) As String) As String
        ' myControls.ClearDelegates Collection...controls Control.ControlCollection, Tabname As String, Fieldn (,)base-5werte(Name, feld, Label,ID,Radio) As String
        ' Tabname wird eingelesen
        Dim i, j, k As Integer                        ' Labels As String ' Felder in Tab.

        Dim strVal, StrUpdf, StrUpd1 As String

        Dim strValue As String = ""
        Dim strValue1 As String = ""
        Dim Name As String = ""
        Dim zz As Integer
        Update_EditformDatensatzMySQL = ""

        strSQL = "UPDATE " & Tabname & " SET "
        For Each ctl As Control In myControls

            Name = ctl.Name
            'Text wird abgerufen in Integer und Decimal umgewandelt 
            If TypeOf ctl Is Windows.Forms.TextBox Or TypeOf ctl Is RadTextBox Or TypeOf ctl Is RadTextBoxControl Or TypeOf ctl Is RadDropDownList Or TypeOf ctl Is RadDateTimePicker Or TypeOf ctl Is RadMaskedEditBox Then
                strVal = ctl.Text
                If (TypeOf ctl Is RadDropDownList) Then 'Werte aus abhängiger DropDownList  holen
                    For j = 1 To Val(TabFieldn(0, 0))
                        If Name = TabFieldn(j, 0) Then
                            strVal = feldreadMySQL(TabFieldn(j, 1), TabFieldn(j, 2), SqlText(ctl.Text), TabFieldn(j, 3))
                        End If
                    Next
                End If
                ' The key control supplies the WHERE value, with the same DSNr_Update rule as in
                ' Update_DatensatzMySQL.
                If Name = Fieldn(0, 1) Then 'Kontaktnummer Feld/Combo für update sichern, da keine alternative Rückfragemöglichkeit
                    If DSNr_Update = "" Then
                        strValue = strVal
                        strValue1 = Name
                        Continue For
                    Else
                        strValue = strVal
                        strValue1 = Name
                        strVal = DSNr_Update
                    End If
                End If
                ' Empty text is written as unquoted NULL; the date defaults below test for this
                ' keyword.
                If strVal = "" Then strVal = "Null"
                'stimmen die Daten Textbox u. DB-Feld überein?
                If Name = DSNr_Updatefeld Then Continue For 'Filterfeld muss immer raus (da muss der DB_Wert bleiben)
                ' A KontaktID box showing "number - name" display text is left out so that text is
                ' not written into the id column.
                If Name = "KontaktID" And InStr(ctl.Text, " - ") > 0 Then Continue For 'displaynamen nicht in ID gelangen lassen
                ' Namtest quotes names with hyphens or blanks, such as VK-Preis; the extra spaces
                ' are harmless in the statement.
                strSQL = strSQL & " " & Namtest(Name) & "  = "

                'strVal auf SQL-Tauglichkeit prüfen
                If Name = "Bezugsfaktor" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".")
                If Name = "Mengeinheit" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".")
                If Name = "Gewicht" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".")
                If Name = "Betrag" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".")
                If Name = "MWST" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".")
                If Name = "VK-Preis" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".")
                If Name = "VK-Preis_MGL" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".")
                If Name = "EK-Preis" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".")
                If Name = "Lager" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".")

                If Name = "Spendenziel" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".")
                If Name = "Beitrag" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".")
                If Name = "Nettobetrag" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".")
                If Name = "Bruttobetrag" Then strVal = Replace(Replace(strVal, ".", ""), ",", ".") '+++
                ' Empty date columns get a fixed placeholder date instead of NULL. It is already
                ' year first, so checknam1 leaves it unchanged.
                If Name = "Geburtsdatum" And (strVal = "Null" Or strVal = "") Then strVal = "1900-01-01"
                If Name = "Eintrittsdatum" And (strVal = "Null" Or strVal = "") Then strVal = "1900-01-01"
                If Name = "Austrittsdatum" And (strVal = "Null" Or strVal = "") Then strVal = "1900-01-01"
                If Name = "Eintrittbest" And (strVal = "Null" Or strVal = "") Then strVal = "1900-01-01"
                If Name = "Eintrittsbest" And (strVal = "Null" Or strVal = "") Then strVal = "1900-01-01"
                checknam1(Name, strVal)
                If strVal <> "Null" Then strSQL = strSQL & SqlText(strVal) & ","
                If strVal = "Null" Then strSQL = strSQL & strVal & ","
            End If
            If TypeOf ctl Is Windows.Forms.CheckBox Or TypeOf ctl Is RadCheckBox Then
                Dim chk As Object = ctl
                If chk.Checked = True Then strVal = "1" Else strVal = "0"
                strSQL = strSQL & Name & " = "
                '' strVal auf SQL-Tauglichkeit prüfen
                strSQL = strSQL & strVal & ","
            End If
        Next ctl

        ' Drops the trailing comma.
        strSQL = Mid(strSQL, 1, Len(strSQL) - 1)
        ' Datensatz für Update
        If DSNr_Typ = True Then 'falls TextBox oder  Anderes
            strSQL = strSQL & " WHERE " & strValue1 & " = " & SqlText(strValue)
        Else ' Kontaktnummer 
            strSQL = strSQL & " WHERE " & strValue1 & " = " & SqlText(strValue)
        End If

        Update_EditformDatensatzMySQL = ExecSQLSQLMySql(strSQL)


    End Function

    ''' <summary>
    ''' Same write-back as UID_DataGridView1MySQL (inserts, then updates, then deletes, stopping at
    ''' the first failure), for Tablename3 and dataTable3. It lacks the special handling of
    ''' Haltbarkeit and Einzelpreis, and a change in one copy is not picked up by the other.
    ''' </summary>
    Function UID_DataGridView2MySQL(Tablename3 As String, Abfrage_Nr As RadTextBoxControl, Abfrage_Datafield As String, ByVal dataTable3 As DataTable, ByVal defaultdata(,) As String, ByVal DS_Counttext2 As String,
                                      Abfrage_Nr_Feldtyp As String, Autowert_Feld As String, Del_Feld As String) As String
        UID_DataGridView2MySQL = ""
        Dim dtSchema As New DataTable ' DataTable für die Bildung der INSERT-Felder
        Dim dC As New DataColumn
        Dim strIns, strUix, strDix As String
        Dim strVal, strDeli As String
        strIns = "" ' Sammelvariable für ExecSQL-Rückgabe --> 2 Stck -->2-teilung?
        strUix = ""
        strDix = ""
        strDeli = "" ' defaultValue
        strVal = ""

        Dim i, k As Integer
        If Abfrage_Nr_Feldtyp = "" Then
            ' Only the schema of this SELECT is used; it needs no matching rows.
            dtSchema = GetTableSchemaMySQL("SELECT * FROM " & Tablename3 & " WHERE " & Abfrage_Datafield & " = " & SqlText(Abfrage_Nr.Text))
        Else
            dtSchema = GetTableSchemaMySQL("SELECT * FROM " & Tablename3 & " WHERE " & Abfrage_Datafield & " = " & SqlText(Abfrage_Nr.Text))
        End If
        DS_Counttext2 = CType(dataTable3.Rows.Count, String)
        Dim dtRows As DataRow()
        Dim dtSchemaRow As DataRow
        ' Nur Neue Rows
        dtRows = dataTable3.Select("", "", DataViewRowState.Added)
        If dtRows.Length > 0 Then
            ' Ermittlung f.d. neuen Datensätze
            For i = 0 To dtRows.Length - 1  'With-Kontext
                strSQL = "INSERT INTO " & Tablename3 & " ("
                For Each dtSchemaRow In dtSchema.Rows 'Spalten
                    If dtSchemaRow("ColumnName") <> Autowert_Feld Then
                        ' Names are padded with spaces, which MySQL ignores. Namtest quotes names
                        ' that contain hyphens or blanks.
                        strSQL = strSQL & "  " & Namtest(CStr(dtSchemaRow("ColumnName"))) & " ,"
                    End If
                Next
                strSQL = Trim(strSQL)
                strSQL = Mid(strSQL, 1, Len(strSQL) - 1)
                strSQL = strSQL & ") VALUES("
                ' Ermittlung d
                Dim strValue As String = ""
                Dim strValue1 As String = ""
                Dim j As Integer
                For Each dtSchemaRow In dtSchema.Rows ' die Spalten
                    strVal = "" : strDeli = ""
                    If Not IsDBNull(dtRows(i).Item(dtSchemaRow("ColumnName"))) Then ' neu
                        strVal = dtRows(i).Item(dtSchemaRow("ColumnName")) ' neu

                    Else
                        ' Default rows (column, value, type name) are scanned up to the first
                        ' empty column name; the type name goes to BuildSQLValue.
                        For j = 0 To defaultdata.Length / 2 - 1
                            If dtSchemaRow("ColumnName") = defaultdata(j, 0) Then
                                strVal = defaultdata(j, 1)
                                strDeli = defaultdata(j, 2)
                            End If
                            If defaultdata(j, 0) = "" Then Exit For
                        Next j


                    End If

                    ' The auto column is neither listed nor valued in the INSERT, so the server
                    ' assigns it.
                    If dtSchemaRow("ColumnName") = Autowert_Feld Then 'bei einer Eingabe darf nicht das Archivefeld verändert werden wenn schon voreingestellt.
                    Else
                        If Not IsDBNull(dtRows(i).Item(dtSchemaRow("ColumnName"))) Then ' neu
                            strVal = BuildSQLValue(dC, strVal, False, dtRows(i).Item(dtSchemaRow("ColumnName")).GetType.ToString)
                        Else
                            strVal = BuildSQLValue(dC, strVal, False, strDeli)
                        End If

                        strSQL = strSQL & strVal & ","
                    End If
                Next 'Spalten
                strSQL = Left(strSQL, Len(strSQL) - 1)
                strSQL = strSQL & ")"
                ' The first failing insert ends the run; later rows, updates and deletes are not
                ' sent.
                strIns = ExecSQLSQLMySql(strSQL)
                If strIns <> "" Then GoTo checkende
            Next
        End If
        ' veränderte Rows
        dtRows = dataTable3.Select("", "", DataViewRowState.ModifiedCurrent)
        If dtRows.Length > 0 Then
            For i = 0 To dtRows.Length - 1
                strSQL = "UPDATE " & Tablename3 & " SET "
                Dim newIdentnr As String = ""
                Dim dbColName As String = ""
                For Each dtSchemaRow In dtSchema.Rows 'Spalten
                    strVal = ""
                    ' A schema column the DataTable lacks makes Item raise, and the Catch skips
                    ' that column.
                    Try
                        ' Festigen des oldvalues
                        If Not IsDBNull(dtRows(i).Item(dtSchemaRow("ColumnName"))) Then ' neu
                            strVal = dtRows(i).Item(dtSchemaRow("ColumnName"))
                        Else

                        End If
                        'Warenr eintragen
                        If dtSchemaRow("ColumnName") <> Autowert_Feld Then
                            strSQL = strSQL & " " & Namtest(CStr(dtSchemaRow("ColumnName"))) & "  = "
                        End If
                    Catch
                        Continue For 'selten aber kommt vor!
                    End Try
                    ' Its literal becomes the WHERE value, for example "WHERE id = 17"; the column
                    ' is not part of SET.
                    If dtSchemaRow("ColumnName") = Autowert_Feld Then
                        strVal = BuildSQLValue(dC, strVal, False, dtRows(i).Item(dtSchemaRow("ColumnName")).GetType.ToString)
                        newIdentnr = strVal
                        dbColName = dtSchemaRow("ColumnName")
                    Else
                        strVal = BuildSQLValue(dC, strVal, False, dtRows(i).Item(dtSchemaRow("ColumnName")).GetType.ToString)
                        strSQL = strSQL & strVal & ","
                    End If

                Next 'Spalten
                strSQL = Left(strSQL, Len(strSQL) - 1)
                strSQL = strSQL & " WHERE " & dbColName & " = " & newIdentnr
                strUix = ExecSQLSQLMySql(strSQL)
                If strUix <> "" Then GoTo checkende
            Next
        End If
        'deleted rows
        dtRows = dataTable3.Select("", "", DataViewRowState.Deleted)
        If dtRows.Length > 0 Then
            Dim dtDel As New DataTable
            ' GetChanges copies the deleted rows and RejectChanges on the copy restores them, so
            ' Del_Feld can be read from rows that are deleted in dataTable3.
            dtDel = dataTable3.GetChanges(DataRowState.Deleted)
            dtDel.RejectChanges()
            For Each dtSchemaRow In dtDel.Rows 'Spalten
                ' The key value goes into the statement unquoted, so Del_Feld must be numeric. The
                ' extra filter condition limits the delete to the current parent.
                strSQL = "DELETE FROM " & Tablename3 & " WHERE " & Del_Feld & " = " & dtSchemaRow(Del_Feld).ToString
                If Del_Feld <> Abfrage_Datafield Then
                    If Abfrage_Nr_Feldtyp = "" Then
                        strSQL = strSQL & " AND " & Abfrage_Datafield & " = " & SqlText(Abfrage_Nr.Text) 'eigene Zuordnungsfeld wird noch auf Übereinstimmung bedingt
                    Else
                        strSQL = strSQL & " AND " & Abfrage_Datafield & " = " & SqlText(Abfrage_Nr.Text)
                    End If
                End If
                strDix = ExecSQLSQLMySql(strSQL)
                If strDix <> "" Then GoTo checkende
            Next
        End If
checkende:

        ' All three parts are listed; only the one that failed holds text.
        If strIns <> "" Or strUix <> "" Or strDix <> "" Then UID_DataGridView2MySQL = "INSERT-Fehler: " & strIns & "; UPDATE-Fehler:" & strUix & "; DELETE_Fehler:" & strDix

    End Function
    ''' <summary>
    ''' Wraps a column name in backticks when it contains a hyphen or a blank, so "VK-Preis" becomes
    ''' `VK-Preis`. Other names are returned as they are, and the ByRef argument is not changed.
    ''' </summary>
    Public Function Namtest(ByRef Name As String) As String
        'Bei "-" oder " " wird der Feldname um zwei hochkommata erweitert
        If InStr(Name, "-") > 0 Or InStr(Name, " ") > 0 Then
            Namtest = "`" & Name & "`"
        Else
            Namtest = Name
        End If

    End Function
    ''' <summary>
    ''' Returns the maximum length configured for a column name, compared ignoring case, or "" when
    ''' the name is unknown. Names in column 0 and lengths in column 1 share the row indexes 1 to
    ''' 83, and row 0 is unused. The first match wins, so of the two Filtername rows only row 28 is
    ''' read.
    ''' </summary>
    Function MaxLength(Feldname As String) As String
        Dim MaxArr(83, 1) As String
        Dim i As Integer
        MaxLength = "" 'kein max. angegeben

        MaxArr(1, 0) = "Adresse"
        MaxArr(2, 0) = "Adresse_Zusatz"
        MaxArr(3, 0) = "Alias_Inhalt"
        MaxArr(4, 0) = "Angeh_Name"
        MaxArr(5, 0) = "Anr_Titel"
        MaxArr(6, 0) = "Arbeitskreis"
        MaxArr(7, 0) = "ARTBEZ"
        MaxArr(8, 0) = "Artikelname"
        MaxArr(9, 0) = "Artikelname_2"
        MaxArr(10, 0) = "Artikel-Nr"
        MaxArr(11, 0) = "Artikeltext"
        MaxArr(12, 0) = "Artikeltext2"
        MaxArr(13, 0) = "ARTNR"
        MaxArr(14, 0) = "Beitrag_in_Worten"
        MaxArr(15, 0) = "Bemerkungen"
        MaxArr(16, 0) = "Benutzername"
        MaxArr(17, 0) = "Bereich"
        MaxArr(18, 0) = "Beschreibung"
        MaxArr(19, 0) = "Bezeichnung"
        MaxArr(20, 0) = "BLZ"
        MaxArr(21, 0) = "CuraPatNr"
        MaxArr(22, 0) = "Dateiname"
        MaxArr(23, 0) = "Docgruppe"
        MaxArr(24, 0) = "docpath"
        MaxArr(25, 0) = "Einheit"
        MaxArr(26, 0) = "Email"
        MaxArr(27, 0) = "Fax"
        MaxArr(28, 0) = "Filtername"
        MaxArr(29, 0) = "Firma"
        MaxArr(30, 0) = "Firma_Zusatz"
        MaxArr(31, 0) = "GRUPPE"
        MaxArr(32, 0) = "GRUPPE2"
        MaxArr(33, 0) = "GRUPPE3"
        MaxArr(34, 0) = "Hersteller"
        MaxArr(35, 0) = "IBAN"
        MaxArr(36, 0) = "Inhalt"
        MaxArr(37, 0) = "KontaktNr_NAV"
        MaxArr(38, 0) = "Konto"
        MaxArr(39, 0) = "Kontoinhaber"
        MaxArr(40, 0) = "Kontonummer"
        MaxArr(41, 0) = "KursNr"
        MaxArr(42, 0) = "Land"
        MaxArr(43, 0) = "Landesverband"
        MaxArr(44, 0) = "LKZ"
        MaxArr(45, 0) = "Mandat"
        MaxArr(46, 0) = "Mitgliedsart"
        MaxArr(47, 0) = "Mobil"
        MaxArr(48, 0) = "Name"
        MaxArr(49, 0) = "Name_Zusatz"
        MaxArr(50, 0) = "Ort"
        MaxArr(51, 0) = "Passwort"
        MaxArr(52, 0) = "PLZ"
        MaxArr(53, 0) = "Preisgruppe"
        MaxArr(54, 0) = "Produktgruppe"
        MaxArr(55, 0) = "Projekt"
        MaxArr(56, 0) = "Projektleiter"
        MaxArr(57, 0) = "Sonstige_Merkmale"
        MaxArr(58, 0) = "Spalten"
        MaxArr(59, 0) = "Spendenart"
        MaxArr(60, 0) = "Spendenkonto"
        MaxArr(61, 0) = "Status"
        MaxArr(62, 0) = "SWIFT"
        MaxArr(63, 0) = "Tabelle"
        MaxArr(64, 0) = "Tech_Daten"
        MaxArr(65, 0) = "Teilnehmer_max"
        MaxArr(66, 0) = "Tel_gesch"
        MaxArr(67, 0) = "Tel_priv"
        MaxArr(68, 0) = "unterschrift"
        MaxArr(69, 0) = "Vat_id"
        MaxArr(70, 0) = "Veranstaltung"
        MaxArr(71, 0) = "Vorname"
        MaxArr(72, 0) = "WARENGR"
        MaxArr(73, 0) = "Webseite"
        MaxArr(74, 0) = "Weitere_Termine"
        MaxArr(75, 0) = "Zahlung_Zeitraum"
        MaxArr(76, 0) = "Zahlungsmethode"
        MaxArr(77, 0) = "Zahlungsweise"
        MaxArr(78, 0) = "Zweck"
        MaxArr(79, 0) = "Adresse Zusatz2"
        MaxArr(80, 0) = "BundleNr"
        MaxArr(81, 0) = "BundleArtikel"
        MaxArr(82, 0) = "Filter"
        MaxArr(83, 0) = "Filtername"

        MaxArr(1, 1) = "75"
        MaxArr(2, 1) = "75"
        MaxArr(3, 1) = "50"
        MaxArr(4, 1) = "30"
        MaxArr(5, 1) = "30"
        MaxArr(6, 1) = "50"
        MaxArr(7, 1) = "200"
        MaxArr(8, 1) = "100"
        MaxArr(9, 1) = "100"
        MaxArr(10, 1) = "20"
        MaxArr(11, 1) = "255"
        MaxArr(12, 1) = "255"
        MaxArr(13, 1) = "15"
        MaxArr(14, 1) = "75"
        MaxArr(15, 1) = "2048"
        MaxArr(16, 1) = "50"
        MaxArr(17, 1) = "50"
        MaxArr(18, 1) = "255"
        MaxArr(19, 1) = "75"
        MaxArr(20, 1) = "20"
        MaxArr(21, 1) = "30"
        MaxArr(22, 1) = "255"
        MaxArr(23, 1) = "50"
        MaxArr(24, 1) = "100"
        MaxArr(25, 1) = "20"
        MaxArr(26, 1) = "75"
        MaxArr(27, 1) = "30"
        MaxArr(28, 1) = "50"
        MaxArr(29, 1) = "75"
        MaxArr(30, 1) = "75"
        MaxArr(31, 1) = "80"
        MaxArr(32, 1) = "80"
        MaxArr(33, 1) = "80"
        MaxArr(34, 1) = "50"
        MaxArr(35, 1) = "30"
        MaxArr(36, 1) = "4000"
        MaxArr(37, 1) = "20"
        MaxArr(38, 1) = "30"
        MaxArr(39, 1) = "75"
        MaxArr(40, 1) = "20"
        MaxArr(41, 1) = "20"
        MaxArr(42, 1) = "30"
        MaxArr(43, 1) = "50"
        MaxArr(44, 1) = "1"
        MaxArr(45, 1) = "20"
        MaxArr(46, 1) = "30"
        MaxArr(47, 1) = "30"
        MaxArr(48, 1) = "50"
        MaxArr(49, 1) = "100"
        MaxArr(50, 1) = "50"
        MaxArr(51, 1) = "50"
        MaxArr(52, 1) = "20"
        MaxArr(53, 1) = "20"
        MaxArr(54, 1) = "30"
        MaxArr(55, 1) = "100"
        MaxArr(56, 1) = "50"
        MaxArr(57, 1) = "4000"
        MaxArr(58, 1) = "1024"
        MaxArr(59, 1) = "50"
        MaxArr(60, 1) = "20"
        MaxArr(61, 1) = "20"
        MaxArr(62, 1) = "20"
        MaxArr(63, 1) = "50"
        MaxArr(64, 1) = "8000"
        MaxArr(65, 1) = "50"
        MaxArr(66, 1) = "30"
        MaxArr(67, 1) = "30"
        MaxArr(68, 1) = "30"
        MaxArr(69, 1) = "20"
        MaxArr(70, 1) = "50"
        MaxArr(71, 1) = "50"
        MaxArr(72, 1) = "5"
        MaxArr(73, 1) = "100"
        MaxArr(74, 1) = "100"
        MaxArr(75, 1) = "20"
        MaxArr(76, 1) = "50"
        MaxArr(77, 1) = "30"
        MaxArr(78, 1) = "50"
        MaxArr(79, 1) = "75"
        MaxArr(80, 1) = "20"
        MaxArr(81, 1) = "20"
        MaxArr(82, 1) = "1024"
        MaxArr(83, 1) = "50"

        ' Linear search over the 83 entries; the function returns at the first match.
        For i = 1 To 83
            If UCase(Feldname) = UCase(MaxArr(i, 0)) Then
                MaxLength = MaxArr(i, 1)
                Exit Function
            End If
        Next

    End Function
    ''' <summary>
    ''' Returns the highest id in tab, found by ordering descending and taking one row, or "" for an
    ''' empty table or a failed load. This is the highest id of all users, unlike LastDocid, which
    ''' is the id of this connection's own insert.
    ''' </summary>
    Public Function GetlastrowMySQL(ByVal tab As String) As String
        Dim dc As DataColumn
        Dim myTable As DataTable
        Dim dataTable2 As DataTable = New DataTable
        Dim ds2 As DataRow
        Dim strSQL, erg_inhalt As String
        Dim Counter As Integer
        Dim dtCmd_1 As DataSet

        Counter = 0
        dc = New DataColumn
        GetlastrowMySQL = ""
        strSQL = "SELECT id FROM  " & tab & " order by id DESC LIMIT 1"
        dtCmd_1 = New DataSet
        Call Load_DatasetMySQL(strSQL, dtCmd_1)
        If dtCmd_1.Tables.Count = 0 Then Exit Function
        myTable = New DataTable
        myTable = dtCmd_1.Tables(0)

        Counter = myTable.Rows.Count
        If myTable.Rows.Count = 0 Then Exit Function
        GetlastrowMySQL = Trim(myTable.Rows(0).Item("id"))


    End Function
    ''' <summary>
    ''' Returns the whole content of a file as bytes. FileMode.Open without an access argument opens
    ''' the file for reading and writing, so it must exist and be writable. The length is cast with
    ''' CInt, which limits files to sizes that fit in an Integer.
    ''' </summary>
    Public Function getFileBytes(ByVal currentFilePath As String) As Byte()
        Dim fstr As FileStream = New FileStream(currentFilePath, FileMode.Open)
        Dim num As Integer = CInt(fstr.Length)
        Dim br As BinaryReader = New BinaryReader(fstr)
        Dim output As Byte() = br.ReadBytes(num)
        br.Close()
        fstr.Close()
        Return output
    End Function
    ''' <summary>
    ''' Returns the Dateiname of the newest Archiv row whose upper-case name starts with the given
    ''' file name minus its extension, and whose Ordnerdatum and KontaktID match. Returns "" when
    ''' there is none. The archiving methods use it to warn before storing a similar name again.
    ''' </summary>
    Public Function LookFilesMySQL(ByVal lookfilename As String, ByVal odat As String, KontaktID As String) As String
        Dim dc As DataColumn
        Dim myTable As DataTable
        Dim dataTable2 As DataTable = New DataTable
        Dim ds2 As DataRow
        Dim strSQL, erg_inhalt As String
        Dim Counter As Integer
        Dim dtCmd_1 As DataSet

        Counter = 0
        dc = New DataColumn
        LookFilesMySQL = ""

        lookfilename = UCase(lookfilename)
        ' Extensions are removed wherever they occur in the name, not only at the end. .DOCX comes
        ' before .DOC and .HTML before .HTM; in the other order, "X.DOCX" would keep a trailing X.
        ' Example: "C:\Scans\Rechnung.PDF" ends as "RECHNUNG" below.
        lookfilename = Replace(UCase(lookfilename), ".PDF", "")
        lookfilename = Replace(UCase(lookfilename), ".DOCX", "")
        lookfilename = Replace(UCase(lookfilename), ".DOC", "")
        lookfilename = Replace(UCase(lookfilename), ".HTML", "")
        lookfilename = Replace(UCase(lookfilename), ".HTM", "")
        lookfilename = Replace(UCase(lookfilename), ".RTF", "")
        lookfilename = Replace(UCase(lookfilename), ".TXT", "")
        lookfilename = Replace(UCase(lookfilename), ".XML", "")

        ' Forward slashes count as separators too; only the last segment, the file name, is
        ' searched.
        Dim words As String() = Split(Replace(lookfilename, "/", "\"), "\")
        ' LIKE 'NAME%' matches any archived name that begins with the given name. Quotes are
        ' doubled, while % and _ in the name act as wildcards. odat and KontaktID go in unchanged,
        ' KontaktID without quotes.
        strSQL = "SELECT id,Dateiname FROM Archiv WHERE Upper(Dateiname) like '" & Replace(UCase(Trim(words(words.length - 1))), "'", "''") & "%' and Ordnerdatum='" & odat & "' and KontaktID=" & KontaktID & " order by id DESC LIMIT 1 "
        dtCmd_1 = New DataSet
        Call Load_DatasetMySQL(strSQL, dtCmd_1)
        If dtCmd_1.Tables.Count = 0 Then Exit Function
        myTable = New DataTable
        myTable = dtCmd_1.Tables(0)

        Counter = myTable.Rows.Count
        If myTable.Rows.Count = 0 Then Exit Function
        LookFilesMySQL = Trim(myTable.Rows(0).Item("Dateiname"))
    End Function
    ''' <summary>
    ''' Writes the Docbinary of Dokumente row docid to tmp\Filename under the local application data
    ''' folder and opens it. XML files open in the viewer named in LoginForm1.XRechnung when one is
    ''' configured; on Unix files open through xdg-open, elsewhere with the shell association. An
    ''' existing file of that name is overwritten, and nothing happens when no row is found.
    ''' </summary>
    Public Sub ShowfilefromDb(ByVal docid As String, Filename As String)
        Dim strSQL As String = "SELECT * FROM Dokumente WHERE ID = " & docid
        Dim dtCmd_1 As New DataSet
        Dim myTable As New DataTable
        Call Load_DatasetMySQL(strSQL, dtCmd_1)
        If dtCmd_1.Tables.Count = 0 Then
        Else
            myTable = dtCmd_1.Tables(0)

            Dim Counter As Integer = myTable.Rows.Count
            If myTable.Rows.Count > 0 Then
                Dim ba1 As Byte() = myTable.Rows(0).Item("Docbinary")
                Dim filepath As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PeldaTec\tmp", Filename)
                File.WriteAllBytes(filepath, ba1)
                ' .XML is looked for anywhere in the upper-cased path, not only at its end.
                If InStr(UCase(filepath), ".XML") > 0 And Not LoginForm1.XRechnung = "" Then
                    Process.Start(LoginForm1.XRechnung, filepath)

                ElseIf Environment.OSVersion.Platform = PlatformID.Unix Then
                    ' The path gets forward slashes and double quotes so xdg-open receives it as
                    ' one argument even when it contains blanks.
                    Process.Start("xdg-open", Chr(34) & Replace(filepath, "\", "/") & Chr(34))
                Else

                    System.Diagnostics.Process.Start(filepath)

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the image stored for an archived file. The subquery finds docid in archiv by
    ''' upper-case Dateiname, and the outer query loads the bytes from Dokumente. The subquery may
    ''' return at most one row, so a Dateiname archived twice makes MySQL reject the query.
    ''' </summary>
    Public Sub ShowImageFromDb(ByRef RadPic As Telerik.WinControls.UI.RadPictureBox, ByVal Filename As String)

        Dim strSQL As String = "SELECT * FROM Dokumente WHERE ID = (SELECT docid FROM archiv WHERE Upper(Dateiname)='" & Replace(Replace(UCase(Filename), "\", "\\"), "'", "''") & "')"
        Dim dtCmd_1 As New DataSet
        Dim myTable As New DataTable
        Call Load_DatasetMySQL(strSQL, dtCmd_1)
        If dtCmd_1.Tables.Count = 0 Then
        Else
            myTable = dtCmd_1.Tables(0)

            Dim Counter As Integer = myTable.Rows.Count
            If myTable.Rows.Count > 0 Then
                Dim ba1 As Byte() = myTable.Rows(0).Item("Docbinary")
                ' The stream stays open because Image.FromStream needs it for as long as the image
                ' is used.
                Dim ms As New System.IO.MemoryStream(ba1)
                RadPic.Image = System.Drawing.Image.FromStream(ms)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Copies the Vorlagen row named Filename into tmp and returns the written path in
    ''' docpathdigital. The path is "" when the load failed or no template has that name. Filename
    ''' serves both for the lookup and as the file name.
    ''' </summary>
    Public Sub LoadDocFromDb(ByRef docpathdigital As String, ByVal Filename As String)
        Dim strSQL As String = "SELECT * FROM Vorlagen WHERE Dokumentname = '" & Replace(Replace(Filename, "\", "\\"), "'", "''") & "'"
        Dim dtCmd_1 As New DataSet
        ' Hole die passende Vorlage aus der Datentabelle Vorlagen
        Dim myTable As New DataTable
        Dim papierfolgenummer As Integer
        Dim docx As New Telerik.Windows.Documents.Flow.FormatProviders.Docx.DocxFormatProvider
        docpathdigital = ""
        Call Load_DatasetMySQL(strSQL, dtCmd_1)
        If dtCmd_1.Tables.Count = 0 Then

            Exit Sub
        End If
        myTable = dtCmd_1.Tables(0)

        Dim Counter As Integer = myTable.Rows.Count
        If myTable.Rows.Count > 0 Then
            Dim ba1 As Byte() = myTable.Rows(0).Item("Docbinary")
            Dim filepath As String
            filepath = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PeldaTec\tmp", Filename)
            File.WriteAllBytes(filepath, ba1)
            docpathdigital = filepath
        End If
    End Sub
    ''' <summary>
    ''' Writes document docid to tmp\Filename and returns the path in filepath1 without opening the
    ''' file. filepath1 keeps its old value when no row is found.
    ''' </summary>
    Public Sub ShowPdfDb(ByVal docid As String, Filename As String, ByRef filepath1 As String)
        ' digitale Post ausdruck
        Dim strSQL As String = "SELECT * FROM Dokumente WHERE ID = " & docid
        Dim dtCmd_1 As New DataSet
        Dim myTable As New DataTable
        Call Load_DatasetMySQL(strSQL, dtCmd_1)
        If dtCmd_1.Tables.Count = 0 Then
        Else
            myTable = dtCmd_1.Tables(0)

            Dim Counter As Integer = myTable.Rows.Count
            If myTable.Rows.Count > 0 Then
                Dim ba1 As Byte() = myTable.Rows(0).Item("Docbinary")
                filepath1 = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PeldaTec\tmp", Filename)
                File.WriteAllBytes(filepath1, ba1) 'Pdf erstellen in Temp

            End If
        End If
    End Sub
    ''' <summary>
    ''' Archives a file for a contact. The file at filepath1 is read, its text is extracted by file
    ''' type for the Inhalt column, and its bytes are stored in Dokumente. A row with date, folder
    ''' date, group, name, document id and contact id is then inserted into Archiv, and the
    ''' contact's archive list is reloaded into RadGridView2. Errors show a message and end the
    ''' method.
    ''' </summary>
    Public Sub AddDoc2Archiv(ByRef RadGridView2 As Telerik.WinControls.UI.RadGridView, KontaktID As String, Filename As String, ByRef filepath1 As String)
        Dim filepath, Endung, zielpath, Name, Pfad As String
        Dim newFilename As String
        Dim logstr As String = ""
        Dim lastid As String
        Dim content As FileStream
        Dim docaenderung As Boolean = False ';Documentänderung mit Update und save
        Dim docx As New Telerik.Windows.Documents.Flow.FormatProviders.Docx.DocxFormatProvider
        Dim rtf As New Telerik.Windows.Documents.Flow.FormatProviders.Rtf.RtfFormatProvider
        Dim html As New Telerik.Windows.Documents.Flow.FormatProviders.Html.HtmlFormatProvider
        Dim txt As New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
        Dim pdf As New Telerik.Windows.Documents.Fixed.FormatProviders.Pdf.PdfFormatProvider
        Dim filecontent As String
        Dim words() As String, pathlen As Object
        Dim ba2 As Byte()
        Dim ExecRtrn As String
        Dim ddat, [cstr], irows, xcell As String
        Dim irow, icell, fileexists As Integer
        Dim dataTable2 As DataTable = New DataTable
        Dim dtSet As DataSet
        Dim myTable As DataTable
        Dim cn As MySqlConnection
        Dim ds2 As DataRow
        Dim strSQL, erg_inhalt, tabkey As String
        Dim LFrow As Integer
        Dim dtCmd As Devart.Data.MySql.MySqlDataAdapter = New Devart.Data.MySql.MySqlDataAdapter
        Dim dtSet2 As DataSet = New DataSet
        Dim cbldra As MySqlCommandBuilder = New MySqlCommandBuilder
        Dim bSource As New BindingSource

        Dim msg As String = ""
        Dim MonateZahl As Integer
        Dim Monate As String
        Dim monatMin As Integer = 0
        Dim Jahre As Integer
        Dim Startdatum As String
        MonateZahl = 0
        Monate = Month(Now)
        If Len(Monate) = 1 Then Monate = "0" & Monate
        ' Ordnerdatum is the 15th of the current month at midnight; for month 3 it is "YYYY-03-15
        ' 00:00:00", with the month padded to two digits above.
        Startdatum = Year(Now) & "-" & Monate & "-15 00:00:00" 'wenn kein mtl. Datum angegeben

        Dim resulttext As String = ""
        Dim responsetext As String

        ddat = ""
        Dim vglpath As String
        'Schauen, ob Ordner doppelt benutzt wird, Result >1.Ordner <> ""
        Dim existpath As String
        For LFrow = 0 To MonateZahl - 1
            existpath = LookFilesMySQL(Filename, Startdatum, KontaktID) 'Monatsdurchlauf
            If Not existpath = "" Then
                resulttext = ""
                responsetext = "Für '" & Filename & "' gibt es bereits eine Archivierung mit ähnlichem Namen '" & existpath & "'. Fortfahren?"
                JNInputBox.ShowDialog("Trotzdem fortfahren?", responsetext, "", resulttext, True)
                If Not resulttext = "J" Then Exit Sub
            End If
        Next

        ' Name und Pfad aufteilen
        Pfad = ""
        Dim paths As Integer
        Dim cntpaths As String
        paths = 0
        Endung = ""
        [cstr] = ""
        Name = "" : Endung = ""

        filepath = filepath1
        'Now Datetostring umwandeln
        vglpath = "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        ' Rewrites the extension in lower case by replacing the last four or five characters, so
        ' the extension must end the path; "SCAN.PDF" becomes "SCAN.pdf". .DOCX is tested before
        ' .DOC and .HTML before .HTM because the shorter ones are contained in the longer. XML and
        ' other types keep their case.
        If InStr(UCase(filepath), ".JPG") > 0 Then
            filepath = Left(filepath, Len(filepath) - 4) & ".jpg"
        Else
            If InStr(UCase(filepath), ".PDF") > 0 Then
                filepath = Left(filepath, Len(filepath) - 4) & ".pdf"
            Else
                If InStr(UCase(filepath), ".DOCX") > 0 Then
                    filepath = Left(filepath, Len(filepath) - 5) & ".docx"
                Else
                    If InStr(UCase(filepath), ".DOC") > 0 Then
                        filepath = Left(filepath, Len(filepath) - 4) & ".doc"
                    Else
                        If InStr(UCase(filepath), ".HTML") > 0 Then
                            filepath = Left(filepath, Len(filepath) - 5) & ".html"
                        Else
                            If InStr(UCase(filepath), ".HTM") > 0 Then
                                filepath = Left(filepath, Len(filepath) - 4) & ".htm"
                            Else
                                If InStr(UCase(filepath), ".RTF") > 0 Then
                                    filepath = Left(filepath, Len(filepath) - 4) & ".rtf"
                                Else
                                    If InStr(UCase(filepath), ".TXT") > 0 Then
                                        filepath = Left(filepath, Len(filepath) - 4) & ".txt"
                                    Else
                                    End If '.txt
                                End If ' .rtf
                            End If ' .htm
                        End If ' .html
                    End If ' .doc
                End If ' .docx
            End If 'pdf
        End If 'jpg

        'Temp wird verwendet
        Pfad = filepath
        [cstr] = ""
        Name = "" : Endung = ""
        ' A trailing separator is added before splitting, so the second-to-last element is the
        ' file name. Example: "C:\tmp\a.pdf" splits into "C:", "tmp", "a.pdf" and "", giving Name
        ' "a.pdf".
        If Not Pfad = "" Then
            Pfad = Pfad & "\"
            pathlen = Pfad.Split(New Char() {"\"c})
            Name = pathlen(pathlen.length - 2)
        End If
        cntpaths = Pfad
        Dim Dateiname As String = Name
        ' Removing "a.pdf\" leaves the folder "C:\tmp\", and Path.Combine joins it back to the
        ' full path.
        cntpaths = Replace(cntpaths, Name & "\", "")
        Dim path As String = System.IO.Path.Combine(cntpaths, Dateiname)
        'Daten werden eingetragen

        Dim Inhalt As String = ""
        Pfad = path
        'Inhalt rausholen
        If InStr(Name, ".jpg") > 0 Or InStr(Name, ".JPG") > 0 Then
            Inhalt = Replace(Replace(Replace(Filename, "/", " "), "\", " "), ":", " ")
        End If
        ' PDF text is extracted by importing the file and exporting it as plain text, each step
        ' limited to 60 seconds. A PDF without text falls back to the file name.
        If InStr(Name, ".pdf") > 0 Or InStr(Name, ".PDF") > 0 Then
            Dim vdocument As Telerik.Windows.Documents.Fixed.Model.RadFixedDocument
            Using sr As FileStream = IO.File.OpenRead(Pfad)
                Dim p As New Telerik.Windows.Documents.Fixed.FormatProviders.Pdf.PdfFormatProvider
                vdocument = p.Import(sr, TimeSpan.FromSeconds(60))
            End Using
            Dim pdftxt As New Telerik.Windows.Documents.Fixed.FormatProviders.Text.TextFormatProvider
            Inhalt = pdftxt.Export(vdocument, TimeSpan.FromSeconds(60))
            If Inhalt = "" Then Inhalt = Replace(Replace(Replace(Filename, "/", " "), "\", " "), ":", " ")
        End If
        ' .docx is tested before .doc because ".doc" is also found inside ".docx". The Word, RTF,
        ' HTML and text branches all import into a flow document and export it as plain text.
        If InStr(Pfad, ".docx") > 0 Or InStr(Pfad, ".DOCX") > 0 Then
            Dim docx1 As New Telerik.Windows.Documents.Flow.FormatProviders.Docx.DocxFormatProvider
            Dim document As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
            Dim txtow As Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
            Using stream As IO.Stream = IO.File.OpenRead(Pfad)
                document = docx1.Import(stream, TimeSpan.FromSeconds(60))
            End Using
            txtow = New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
            Inhalt = txtow.Export(document, TimeSpan.FromSeconds(60))
        Else
            If InStr(Pfad, ".doc") > 0 Or InStr(Pfad, ".DOC") > 0 Then
                Dim doc As New Telerik.Windows.Documents.Flow.FormatProviders.Doc.DocFormatProvider
                Dim document As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
                Dim txtow As Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                Using stream As IO.Stream = IO.File.OpenRead(Pfad)
                    document = doc.Import(stream, TimeSpan.FromSeconds(60))
                End Using
                txtow = New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                Inhalt = txtow.Export(document, TimeSpan.FromSeconds(60))
            Else
                If InStr(Pfad, ".rtf") > 0 Or InStr(Pfad, ".RTF") > 0 Then
                    Dim rtf1 As New Telerik.Windows.Documents.Flow.FormatProviders.Rtf.RtfFormatProvider
                    Dim document As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
                    Dim txtow As Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                    Using stream As IO.Stream = IO.File.OpenRead(Pfad)
                        document = rtf1.Import(stream, TimeSpan.FromSeconds(60))
                    End Using
                    txtow = New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                    Inhalt = txtow.Export(document, TimeSpan.FromSeconds(60))
                Else
                    If InStr(Pfad, ".html") > 0 Or InStr(Pfad, ".HTML") > 0 Or InStr(Pfad, ".htm") > 0 Or InStr(Pfad, ".HTM") > 0 Then
                        Dim htmlt As New Telerik.Windows.Documents.Flow.FormatProviders.Html.HtmlFormatProvider
                        Dim document As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
                        Dim txtow As Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                        Using stream As IO.Stream = IO.File.OpenRead(Pfad)
                            document = htmlt.Import(stream, TimeSpan.FromSeconds(60))
                        End Using
                        txtow = New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                        Inhalt = txtow.Export(document, TimeSpan.FromSeconds(60))
                    Else
                        ' XML is read node by node, with XmlResolver set to Nothing so no external
                        ' resources are fetched. Every non-blank node value is appended after a
                        ' blank.
                        If InStr(Pfad, ".xml") > 0 Or InStr(Pfad, ".XML") > 0 Then 'Boxnr genau an der stelle wie bei XRechnung genommen
                            Dim xmlt As New System.Xml.XmlTextReader(Pfad)
                            xmlt.XmlResolver = Nothing
                            xmlt.WhitespaceHandling = System.Xml.WhitespaceHandling.None
                            While xmlt.Read
                                If Not Trim(xmlt.Value) = "" Then Inhalt = Inhalt & " " & Trim(xmlt.Value)
                            End While
                            xmlt.Close()
                        Else
                            If InStr(Pfad, ".txt") > 0 Or InStr(Pfad, ".TXT") > 0 Then
                                Dim txtt As New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                                Dim document As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
                                Dim txtow As Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                                Using stream As IO.Stream = IO.File.OpenRead(Pfad)
                                    document = txtt.Import(stream, TimeSpan.FromSeconds(60))
                                End Using
                                txtow = New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                                Inhalt = txtow.Export(document, TimeSpan.FromSeconds(60))
                            Else
                            End If
                        End If
                    End If
                End If
            End If
        End If
        'Text raushohlen 
        ba2 = getFileBytes(Pfad)
        ' The bytes are stored before the Archiv row because that row needs the new document id;
        ' if this step fails, nothing is written to Archiv.
        ExecRtrn = DocExecSQLSQLMySql(ba2)
        If Not ExecRtrn = "" Then RadMessageBox.Show(ExecRtrn, "Fehler") : GoTo checkende
        lastid = LastDocid
        ' Tabs, line feeds and form feeds become blanks and the text is upper-cased; carriage
        ' returns stay.
        Inhalt = UCase(Replace(Replace(Replace(Inhalt, vbTab, " "), Chr(10), " "), Chr(12), " "))
        ' Insert
        Dim Docgruppe, Dateipfad As String
        Docgruppe = "Allgemein"
        Dateipfad = "\" & Pfad
        ' The last element after splitting is the stored file name, and the leading separator
        ' gives the split at least two elements. For images with a given Filename, the name
        ' becomes Filename plus ".jpg".
        Dim datei As Object = Dateipfad.Split(New Char() {"\"c}) 'Dateiname muss im Stream raus
        If Not Filename = "" And (InStr(Name, ".jpg") > 0 Or InStr(Name, ".JPG") > 0) Then datei(datei.length - 1) = Trim(Filename) & ".jpg"
        ' Now is converted in the current culture. With the German form "DD.MM.YYYY hh:mm:ss", the
        ' first ten characters become "YYYY-MM-DD" and the last nine add " hh:mm:ss", the form
        ' MySQL expects. Other cultures produce other text.
        ddat = Left(Now, 10)
        ddat = Datum_english(ddat) & Right(Now, 9)
        ' In the content, quotes are replaced by blanks rather than doubled, while the file name
        ' has its quotes doubled. lastid and KontaktID go in unquoted as numbers.
        strSQL = "INSERT Archiv (Datum, Ordnerdatum, Docgruppe, Dateiname, docid, KontaktID, Inhalt) VALUES('" & ddat & "','" & Startdatum & "','" & Docgruppe & "','" & Replace(Trim(datei(datei.length - 1)), "'", "''") & "'," & lastid & "," & KontaktID & ",'" & UCase(Replace(Inhalt, "'", " ")) & "')"
        ' Backslashes are doubled over the whole statement after it is built, so file names and
        ' content keep them literally inside MySQL strings.
        strSQL = Replace(strSQL, "\", "\\")
        ExecRtrn = ExecSQLSQLMySql(strSQL)

        ' If this insert fails, the Dokumente row stored above remains without an Archiv entry.
        If Not ExecRtrn = "" Then RadMessageBox.Show(ExecRtrn, "Fehler") : GoTo checkende

        If Not fileexists = 0 Then RadMessageBox.Show(CInt(irow - fileexists) & " Datei(en) verarbeitet/archiviert (Fehler: " & fileexists & ")", "Information")
        irows = ""
        cn = Nothing
        ' Reloads the contact's archive newest first; cn is passed as Nothing and receives the new
        ' connection.
        strSQL = "Select id, Docid, Datum, Dateiname from Archiv WHERE KontaktID=" & KontaktID & " order by Datum Desc"
        Call Load_RadDatagridMySql(strSQL, RadGridView2, dataTable2, dtSet2, cn, dtCmd, irows, cbldra, bSource)
        RadGridView2.Refresh()
        Exit Sub
checkende:
    End Sub
    ''' <summary>
    ''' Same archiving as AddDoc2Archiv, without the grid reload, but with a prompt for the stored
    ''' name and a duplicate check. The contact picture "&lt;KontaktID&gt;.JPG" skips the prompt,
    ''' and noabfrage suppresses it for other files. An existing picture blocks a new one.
    ''' </summary>
    Public Sub AddDoc2ArchivSave(KontaktID As String, Filename1 As String, ByRef filepath1 As String, noabfrage As Boolean)

        Dim filepath, Endung, zielpath, Name, Pfad As String
        Dim newFilename As String
        Dim logstr As String = ""
        Dim lastid As String
        Dim content As FileStream
        Dim docaenderung As Boolean = False ';Documentänderung mit Update und save
        Dim docx As New Telerik.Windows.Documents.Flow.FormatProviders.Docx.DocxFormatProvider
        Dim rtf As New Telerik.Windows.Documents.Flow.FormatProviders.Rtf.RtfFormatProvider
        Dim html As New Telerik.Windows.Documents.Flow.FormatProviders.Html.HtmlFormatProvider
        Dim txt As New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
        Dim pdf As New Telerik.Windows.Documents.Fixed.FormatProviders.Pdf.PdfFormatProvider
        Dim filecontent As String
        Dim words() As String, pathlen As Object
        Dim ba2 As Byte()
        Dim ExecRtrn As String
        Dim ddat, [cstr], irows, xcell As String
        Dim irow, icell, fileexists As Integer
        Dim dtSet As DataSet
        Dim myTable As DataTable
        Dim ds2 As DataRow
        Dim strSQL, erg_inhalt, tabkey As String
        Dim LFrow As Integer

        Dim msg As String = ""
        Dim MonateZahl As Integer
        Dim Monate As String
        Dim monatMin As Integer = 0
        Dim Jahre As Integer
        Dim Startdatum As String
        MonateZahl = 0
        Monate = Month(Now)
        If Len(Monate) = 1 Then Monate = "0" & Monate
        Startdatum = Year(Now) & "-" & Monate & "-15 00:00:00" 'wenn kein mtl. Datum angegeben

        Dim resulttext As String = ""
        Dim responsetext As String

        Dim paths As Integer
        Dim cntpaths As String

        Dim txtboxid As String = "" ' immer abfragen wenn es 5xxxx.JPG ist
        ' The file name is upper-cased but KontaktID is not, so the match relies on ids without
        ' letters.
        If UCase(Filename1) = KontaktID & ".JPG" Then txtboxid = "1"
        Dim returnWert As String = ""
        If txtboxid = "" Then
            If Not noabfrage Then
                resulttext = ""
                responsetext = "Bitte einen Dateinamen oder keinen für den Standardnamen '" & Filename1 & "' eingeben:"
                InputBox.ShowDialog("Dateiname", responsetext, "", resulttext, True)
                returnWert = resulttext
            End If
        End If
        ' An empty answer keeps the default Filename1. From here on returnWert is the name used
        ' for the duplicate check, the image text and the stored name.
        If Not returnWert = "" Then Filename1 = returnWert Else returnWert = Filename1
        'Schauen, ob Ordner doppelt benutzt wird, Result >1.Ordner <> ""
        Dim existpath As String = LookFilesMySQL(returnWert, Startdatum, KontaktID) 'Monatsdurchlauf
        If Not existpath = "" Then
            If txtboxid = "1" Then
                RadMessageBox.Show("Bitte erst das Bild löschen und dann ein Neues hinzufügen!", "Abbruch")
                Exit Sub
            End If
            resulttext = ""
            responsetext = "Für '" & returnWert & "' gibt es bereits eine Archivierung mit ähnlichem Namen '" & existpath & "'. Fortfahren?"
            ' Only the answer "J" continues; anything else ends the method without storing.
            JNInputBox.ShowDialog("Trotzdem fortfahren?", responsetext, "", resulttext, True)
            If Not resulttext = "J" Then Exit Sub
        End If

        ddat = ""
        Dim vglpath As String
        '-----Hier wichtig!
        fileexists = 0
        irow = 0
        icell = 0
        [cstr] = ""
        Pfad = "" 'pfad zum überpfad und docpath
        irows = ""
        'Name = zum letzten Ordner
        irows = ""
        [cstr] = ""
        Name = "" : Endung = ""

        'Temp wird verwendet
        filepath = filepath1
        'Now Datetostring umwandeln
        vglpath = "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        ' Same lower-case extension rewrite as in AddDoc2Archiv.
        If InStr(UCase(filepath), ".JPG") > 0 Then
            filepath = Left(filepath, Len(filepath) - 4) & ".jpg"
        Else
            If InStr(UCase(filepath), ".PDF") > 0 Then
                filepath = Left(filepath, Len(filepath) - 4) & ".pdf"
            Else
                If InStr(UCase(filepath), ".DOCX") > 0 Then
                    filepath = Left(filepath, Len(filepath) - 5) & ".docx"
                Else
                    If InStr(UCase(filepath), ".DOC") > 0 Then
                        filepath = Left(filepath, Len(filepath) - 4) & ".doc"
                    Else
                        If InStr(UCase(filepath), ".HTML") > 0 Then
                            filepath = Left(filepath, Len(filepath) - 5) & ".html"
                        Else
                            If InStr(UCase(filepath), ".HTM") > 0 Then
                                filepath = Left(filepath, Len(filepath) - 4) & ".htm"
                            Else
                                If InStr(UCase(filepath), ".RTF") > 0 Then
                                    filepath = Left(filepath, Len(filepath) - 4) & ".rtf"
                                Else
                                    If InStr(UCase(filepath), ".TXT") > 0 Then
                                        filepath = Left(filepath, Len(filepath) - 4) & ".txt"
                                    Else
                                    End If '.txt
                                End If ' .rtf
                            End If ' .htm
                        End If ' .html
                    End If ' .doc
                End If ' .docx
            End If 'pdf
        End If 'jpg

        Pfad = filepath
        [cstr] = ""
        Name = "" : Endung = ""
        ' Same split into folder and file name as in AddDoc2Archiv.
        If Not Pfad = "" Then
            Pfad = Pfad & "\"
            pathlen = Pfad.Split(New Char() {"\"c})
            Name = pathlen(pathlen.length - 2)
        End If
        cntpaths = Pfad
        Dim Dateiname As String = Name
        cntpaths = Replace(cntpaths, Name & "\", "")
        Dim path As String = System.IO.Path.Combine(cntpaths, Dateiname)
        'Daten werden eingetragen

        Dim Inhalt As String = ""
        Pfad = path
        'Inhalt rausholen
        If InStr(Name, ".jpg") > 0 Or InStr(Name, ".JPG") > 0 Then
            Inhalt = Replace(Replace(Replace(returnWert, "/", " "), "\", " "), ":", " ")
        End If
        If InStr(Name, ".pdf") > 0 Or InStr(Name, ".PDF") > 0 Then
            Dim vdocument As Telerik.Windows.Documents.Fixed.Model.RadFixedDocument
            Using sr As FileStream = IO.File.OpenRead(Pfad)
                Dim p As New Telerik.Windows.Documents.Fixed.FormatProviders.Pdf.PdfFormatProvider
                vdocument = p.Import(sr, TimeSpan.FromSeconds(60))
            End Using
            Dim pdftxt As New Telerik.Windows.Documents.Fixed.FormatProviders.Text.TextFormatProvider
            Inhalt = pdftxt.Export(vdocument, TimeSpan.FromSeconds(60))
            If Inhalt = "" Then Inhalt = Replace(Replace(Replace(returnWert, "/", " "), "\", " "), ":", " ")
        End If
        If InStr(Pfad, ".docx") > 0 Or InStr(Pfad, ".DOCX") > 0 Then
            Dim docx1 As New Telerik.Windows.Documents.Flow.FormatProviders.Docx.DocxFormatProvider
            Dim document As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
            Dim txtow As Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
            Using stream As IO.Stream = IO.File.OpenRead(Pfad)
                document = docx1.Import(stream, TimeSpan.FromSeconds(60))
            End Using
            txtow = New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
            Inhalt = txtow.Export(document, TimeSpan.FromSeconds(60))
        Else
            If InStr(Pfad, ".doc") > 0 Or InStr(Pfad, ".DOC") > 0 Then
                Dim doc As New Telerik.Windows.Documents.Flow.FormatProviders.Doc.DocFormatProvider
                Dim document As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
                Dim txtow As Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                Using stream As IO.Stream = IO.File.OpenRead(Pfad)
                    document = doc.Import(stream, TimeSpan.FromSeconds(60))
                End Using
                txtow = New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                Inhalt = txtow.Export(document, TimeSpan.FromSeconds(60))
            Else
                If InStr(Pfad, ".rtf") > 0 Or InStr(Pfad, ".RTF") > 0 Then
                    Dim rtf1 As New Telerik.Windows.Documents.Flow.FormatProviders.Rtf.RtfFormatProvider
                    Dim document As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
                    Dim txtow As Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                    Using stream As IO.Stream = IO.File.OpenRead(Pfad)
                        document = rtf1.Import(stream, TimeSpan.FromSeconds(60))
                    End Using
                    txtow = New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                    Inhalt = txtow.Export(document, TimeSpan.FromSeconds(60))
                Else
                    If InStr(Pfad, ".html") > 0 Or InStr(Pfad, ".HTML") > 0 Or InStr(Pfad, ".htm") > 0 Or InStr(Pfad, ".HTM") > 0 Then
                        Dim htmlt As New Telerik.Windows.Documents.Flow.FormatProviders.Html.HtmlFormatProvider
                        Dim document As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
                        Dim txtow As Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                        Using stream As IO.Stream = IO.File.OpenRead(Pfad)
                            document = htmlt.Import(stream, TimeSpan.FromSeconds(60))
                        End Using
                        txtow = New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                        Inhalt = txtow.Export(document, TimeSpan.FromSeconds(60))
                    Else
                        If InStr(Pfad, ".xml") > 0 Or InStr(Pfad, ".XML") > 0 Then 'Boxnr genau an der stelle wie bei XRechnung genommen
                            Dim xmlt As New System.Xml.XmlTextReader(Pfad)
                            xmlt.XmlResolver = Nothing
                            xmlt.WhitespaceHandling = System.Xml.WhitespaceHandling.None
                            While xmlt.Read
                                If Not Trim(xmlt.Value) = "" Then Inhalt = Inhalt & " " & Trim(xmlt.Value)
                            End While
                            xmlt.Close()
                        Else
                            If InStr(Pfad, ".txt") > 0 Or InStr(Pfad, ".TXT") > 0 Then
                                Dim txtt As New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                                Dim document As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
                                Dim txtow As Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                                Using stream As IO.Stream = IO.File.OpenRead(Pfad)
                                    document = txtt.Import(stream, TimeSpan.FromSeconds(60))
                                End Using
                                txtow = New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                                Inhalt = txtow.Export(document, TimeSpan.FromSeconds(60))
                            Else
                            End If
                        End If
                    End If
                End If
            End If
        End If
        'Text raushohlen 
        ba2 = getFileBytes(Pfad)
        ' The blob is stored first and its id then goes into the Archiv row; a failure ends the
        ' method before Archiv is touched.
        ExecRtrn = DocExecSQLSQLMySql(ba2)
        If Not ExecRtrn = "" Then RadMessageBox.Show(ExecRtrn, "Fehler") : GoTo checkende
        lastid = LastDocid
        Inhalt = UCase(Replace(Replace(Replace(Inhalt, vbTab, " "), Chr(10), " "), Chr(12), " "))
        ' Insert
        Dim Docgruppe, Dateipfad As String
        Docgruppe = "Allgemein"
        Dateipfad = "\" & Pfad
        Dim datei As Object = Dateipfad.Split(New Char() {"\"c}) 'Dateiname muss im Stream raus
        ' The stored name is the chosen name plus the file's own extension. Only a lower-case
        ' extension typed in the name is removed first, so "Brief.PDF" for a PDF file is stored as
        ' "Brief.PDF.pdf". The Else nesting keeps a .docx file from also matching .doc, and an
        ' .html file from matching .htm.
        If Not returnWert = "" And (InStr(Name, ".jpg") > 0 Or InStr(Name, ".JPG") > 0) Then datei(datei.length - 1) = Replace(Trim(returnWert), ".jpg", "") & ".jpg"
        If Not returnWert = "" And (InStr(Name, ".pdf") > 0 Or InStr(Name, ".PDF") > 0) Then datei(datei.length - 1) = Replace(Trim(returnWert), ".pdf", "") & ".pdf"
        If Not returnWert = "" And (InStr(Name, ".docx") > 0 Or InStr(Name, ".DOCX") > 0) Then
            datei(datei.length - 1) = Replace(Trim(returnWert), ".docx", "") & ".docx"
        Else
            If Not returnWert = "" And (InStr(Name, ".doc") > 0 Or InStr(Name, ".DOC") > 0) Then datei(datei.length - 1) = Replace(Trim(returnWert), ".doc", "") & ".doc"
            If Not returnWert = "" And (InStr(Name, ".rtf") > 0 Or InStr(Name, ".RTF") > 0) Then datei(datei.length - 1) = Replace(Trim(returnWert), ".rtf", "") & ".rtf"
            If Not returnWert = "" And (InStr(Name, ".html") > 0 Or InStr(Name, ".HTML") > 0) Then
                datei(datei.length - 1) = Replace(Trim(returnWert), ".html", "") & ".html"
            Else
                If Not returnWert = "" And (InStr(Name, ".htm") > 0 Or InStr(Name, ".HTM") > 0) Then datei(datei.length - 1) = Replace(Trim(returnWert), ".htm", "") & ".htm"
                If Not returnWert = "" And (InStr(Name, ".txt") > 0 Or InStr(Name, ".TXT") > 0) Then datei(datei.length - 1) = Replace(Trim(returnWert), ".txt", "") & ".txt"
            End If
        End If
        ddat = Left(Now, 10)
        ddat = Datum_english(ddat) & Right(Now, 9)
        Dim Path_Dateiname As String
        ' When MainForm1.Vorlagenname holds a template name, "Leer" in the stored name is replaced
        ' by that name without .docx; "Brief_Leer.docx" with the template "Angebot.docx" gives
        ' "Brief_Angebot.docx".
        Path_Dateiname = Trim(datei(datei.length - 1)) : If MainForm1.Vorlagenname <> "" Then Path_Dateiname = Replace(Path_Dateiname, "Leer", Replace(Replace(MainForm1.Vorlagenname, ".docx", ""), ".DOCX", ""))
        ' Same statement shape as in AddDoc2Archiv: content quotes become blanks, the name has its
        ' quotes doubled, the ids go in unquoted, and the next line doubles backslashes.
        strSQL = "INSERT Archiv (Datum, Ordnerdatum, Docgruppe, Dateiname, docid, KontaktID, Inhalt) VALUES('" & ddat & "','" & Startdatum & "','" & Docgruppe & "','" & Replace(Path_Dateiname, "'", "''") & "'," & lastid & "," & KontaktID & ",'" & UCase(Replace(Inhalt, "'", " ")) & "')"
        strSQL = Replace(strSQL, "\", "\\")
        ExecRtrn = ExecSQLSQLMySql(strSQL)

        If Not ExecRtrn = "" Then RadMessageBox.Show(ExecRtrn, "Fehler") : GoTo checkende

        If Not fileexists = 0 Then RadMessageBox.Show(CInt(irow - fileexists) & " Datei(en) verarbeitet/archiviert (Fehler: " & fileexists & ")", "Information")


        Exit Sub
checkende:
    End Sub

    ''' <summary>
    ''' Wraps a report object in an InstanceReportSource so a report viewer can render that
    ''' instance.
    ''' </summary>
    Public Function CreateReportSource(ByVal report As Telerik.Reporting.Report) As Telerik.Reporting.InstanceReportSource
        Dim instanceReportSource As New Telerik.Reporting.InstanceReportSource()
        instanceReportSource.ReportDocument = report
        Return instanceReportSource
    End Function

End Class
