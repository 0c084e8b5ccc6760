Imports Telerik.WinControls
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI
Imports Devart.Data.MySql
Imports System.Data.SqlClient
''' <summary>
''' Copies every row of a SQL Server table, chosen in RadDropDownList3, into the same-named
''' MySQL/MariaDB table. RadButton1 loads the rows into the shared DataTable dt and shows them in
''' the grid. RadButton2 then turns each row of dt into a separate INSERT, so RadButton1 must run
''' first or nothing is copied.
''' </summary>
Public Class Sql2maria
    Private fileName As String
    ''' <summary>
    ''' Builds one INSERT per row from the shared field strsql (the column list) and the field
    ''' values (one row's literals), and converts each value according to which named column group
    ''' it falls in.
    ''' </summary>
    Private Sub RadButton2_Click(sender As Object, e As EventArgs) Handles RadButton2.Click
        Cursor = Cursors.WaitCursor
        strsql = "INSERT INTO " + RadDropDownList3.SelectedItem.Text & " ("

        ' Column names come from the grid while values come from dt. Because the grid is bound to
        ' dt, both give the same order; the ID skip must match in both loops or names and values
        ' shift.
        For Each col As GridViewDataColumn In RadGridView1.MasterTemplate.Columns
            Dim ColName As String = col.Name.ToString
            ' Names containing a hyphen or space are wrapped in backticks. An ID column is skipped
            ' only when it has no hyphen or space. For example, columns ID, Name and VK-PREIS give
            ' "(Name,`VK-PREIS`".
            If InStr(ColName, "-") = 0 And InStr(ColName, " ") = 0 Then
                If UCase(ColName) = "ID" Then
                Else
                    strsql = strsql + ColName + ","
                End If
            Else
                strsql = strsql + "`" + ColName + "`" + ","
            End If
        Next
        ' Drops the trailing comma left by the loop. If every column were skipped, this would cut
        ' the opening parenthesis instead.
        strsql = Strings.Left(strsql, Len(strsql) - 1)
        strsql = strsql + ") "
        'Alle Zeilen nach MariaDB kopieren
        Dim Result As String = ""
        Dim Counter As Integer = 0
        ' A single Try around the whole row loop means the first failing row stops the copy. Rows
        ' inserted before it stay in the target, and Counter identifies the failing row.
        Try
            For RC As Integer = 0 To dt.Rows.Count - 1
                Counter = Counter + 1

                ' The loop runs on the UI thread, so these explicit refreshes are the only way the
                ' progress text gets repainted while rows are processed.
                RadTextBox1.Text = "Verarbeite Datensatz-Nr. " & Counter
                RadTextBox1.Refresh()
                Me.Refresh()
                values = " VALUES ("
                For CC As Integer = 0 To dt.Columns.Count - 1
                    If UCase(dt.Columns(CC).ColumnName) = "ID" Then
                    Else

                        ' An empty Angeh_EinrichtungID is written as 0 rather than as a quoted
                        ' empty string.
                        If UCase(dt.Columns(CC).ColumnName) = UCase("Angeh_EinrichtungID") And dt.Rows(RC).Item(CC).ToString = "" Then
                            values = values + "0" + ","
                        Else
                            ' Date columns: non-blank text is parsed with CDate under the current
                            ' culture, and the time part is dropped. The date is written as
                            ' year-month-day without zero padding, so 05.03.2021 becomes
                            ' '2021-3-5'. Text that CDate cannot parse throws and ends the copy
                            ' through the Catch below.
                            If UCase(dt.Columns(CC).ColumnName) = "LETZTE_AENDERUNG" Or
                               UCase(dt.Columns(CC).ColumnName) = "LIZENZ_C_AM" Or
                               UCase(dt.Columns(CC).ColumnName) = "LIZENZ_C_GUELTIG_BIS" Or
                               UCase(dt.Columns(CC).ColumnName) = "TL_ZERTIFIKAT_AM" Or
                               UCase(dt.Columns(CC).ColumnName) = "TL_ZERTIFIKAT_GUELTIG_BIS" Or
                               UCase(dt.Columns(CC).ColumnName) = "TIS_ZERTIFIKAT_AM" Or
                               UCase(dt.Columns(CC).ColumnName) = "TIS_ZERTIFIKAT_GUELTIG_BIS" Or
                               UCase(dt.Columns(CC).ColumnName) = UCase("Tag_der_Zuwendung") Or
                               UCase(dt.Columns(CC).ColumnName) = UCase("Spendenbesch_am") Or
                               UCase(dt.Columns(CC).ColumnName) = UCase("Zahlungsdatum") Or
                               UCase(dt.Columns(CC).ColumnName) = UCase("Mandat_vom") Or
                               UCase(dt.Columns(CC).ColumnName) = UCase("Mitgl_Beginn") Or
                               UCase(dt.Columns(CC).ColumnName) = UCase("Bezahlt_am") Or
                               UCase(dt.Columns(CC).ColumnName) = UCase("Letzte_Zahlung") Or
                               UCase(dt.Columns(CC).ColumnName) = UCase("Naechste_Zahlung") Or
                               UCase(dt.Columns(CC).ColumnName) = UCase("Mandat_vom") Or
                               UCase(dt.Columns(CC).ColumnName) = UCase("Datum") Or
                               UCase(dt.Columns(CC).ColumnName) = UCase("Geburtsdatum") Or
                               UCase(dt.Columns(CC).ColumnName) = UCase("Eintrittsdatum") Or
                               UCase(dt.Columns(CC).ColumnName) = UCase("Eintrittsbest") Or
                               UCase(dt.Columns(CC).ColumnName) = UCase("Austrittsdatum") Or
                               UCase(dt.Columns(CC).ColumnName) = "LETZTE_AENDERUNG" Then
                                If LTrim(RTrim(dt.Rows(RC).Item(CC).ToString)) <> "" Then
                                    Dim CValue As Date = CDate(LTrim(RTrim(dt.Rows(RC).Item(CC).ToString)))
                                    values = values + "'" + CType(DateAndTime.Year(CValue), String) + "-" + CType(DateAndTime.Month(CValue), String) + "-" + CType(DateAndTime.Day(CValue), String) + "',"
                                Else
                                    values = values + "Null,"
                                End If
                            Else
                                ' Amount and quantity columns: blank or "0" becomes 0.0. Otherwise
                                ' commas become dots before parsing, so "12,50" becomes "12.50"
                                ' and is written unquoted. Text that still fails to parse is
                                ' written as a quoted string.
                                If UCase(dt.Columns(CC).ColumnName) = "VK-PREIS" Or
                                      UCase(dt.Columns(CC).ColumnName) = "MWST" Or
                                      UCase(dt.Columns(CC).ColumnName) = "ANZAHL" Or
                                      UCase(dt.Columns(CC).ColumnName) = UCase("Beitrag") Or
                                      UCase(dt.Columns(CC).ColumnName) = UCase("Einzelpreis") Or
                                      UCase(dt.Columns(CC).ColumnName) = UCase("Nettobetrag") Or
                                      UCase(dt.Columns(CC).ColumnName) = UCase("Bruttobetrag") Or
                                      UCase(dt.Columns(CC).ColumnName) = UCase("Betrag") Or
                                      UCase(dt.Columns(CC).ColumnName) = "VK-PREIS_MGL" Or
                                      UCase(dt.Columns(CC).ColumnName) = "EK-PREIS" Then
                                    If LTrim(RTrim(dt.Rows(RC).Item(CC).ToString)) <> "" And LTrim(RTrim(dt.Rows(RC).Item(CC).ToString)) <> "0" Then
                                        values = values + NumericLiteral(Replace(LTrim(RTrim(dt.Rows(RC).Item(CC).ToString)), ",", ".")) + ","
                                    Else
                                        values = values + "0.0" + ","
                                    End If
                                Else
                                    ' Flag columns: blank becomes 0, and anything else goes
                                    ' through FlagLiteral. So "True" stays True, "1" stays 1, and
                                    ' other text is quoted.
                                    If UCase(dt.Columns(CC).ColumnName) = UCase("Grundlehrgang") Or
                                        UCase(dt.Columns(CC).ColumnName) = UCase("Aufbaulehrgang_i") Or
                                        UCase(dt.Columns(CC).ColumnName) = UCase("Aufbaulehrgang_ii") Or
                                        UCase(dt.Columns(CC).ColumnName) = UCase("Baustein_1") Or
                                        UCase(dt.Columns(CC).ColumnName) = UCase("Baustein_2") Or
                                        UCase(dt.Columns(CC).ColumnName) = UCase("Baustein_3") Or
                                        UCase(dt.Columns(CC).ColumnName) = UCase("Onlinemodul_gl") Or
                                        UCase(dt.Columns(CC).ColumnName) = UCase("Onlinemodule_ai") Or
                                        UCase(dt.Columns(CC).ColumnName) = UCase("TmR_Einsteigermodul") Or
                                        UCase(dt.Columns(CC).ColumnName) = UCase("TmR_TL_Modul") Or
                                        UCase(dt.Columns(CC).ColumnName) = UCase("WB_Flaeche") Or
                                        UCase(dt.Columns(CC).ColumnName) = UCase("Lizenz_C_alt") Or
                                        UCase(dt.Columns(CC).ColumnName) = UCase("Zeitung") Or
                                        UCase(dt.Columns(CC).ColumnName) = UCase("Bezahlt") Or
                                        UCase(dt.Columns(CC).ColumnName) = UCase("WB_TiS") Then
                                        If LTrim(RTrim(dt.Rows(RC).Item(CC).ToString)) <> "" Then
                                            values = values + FlagLiteral(LTrim(RTrim(dt.Rows(RC).Item(CC).ToString))) + ","
                                        Else
                                            values = values + "0" + ","
                                        End If
                                    Else
                                        ' All remaining columns are trimmed and quoted, so an
                                        ' empty or DBNull value becomes '' rather than NULL.
                                        values = values + StringLiteral(LTrim(RTrim(dt.Rows(RC).Item(CC).ToString))) + ","
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
                ' Removes the comma after the last value, matching the trim done on the column
                ' list.
                values = Strings.Left(values, Len(values) - 1)
                values = values + ") "
                Dim myexeclsql As String = strsql + values

                ' Each row is sent as its own statement. Whatever text the call returns is
                ' collected, with a line break after each non-empty result, for the summary box.
                Dim RowResult As String = oDBClasses.ExecSQLSQLMySql(myexeclsql)
                Result = Result + RowResult
                If RowResult <> "" Then
                    Result = Result + vbNewLine
                Else

                End If

            Next
        Catch ex As Exception
            ' ex.ToString includes the exception type and stack trace, not just the message.
            Result = Result + "Fehler bei Datensatz-Nr. " & Counter & ": " + ex.ToString
        End Try

        ' Counter includes the failing row when the copy stopped early, so it is the number of
        ' rows attempted, not the number inserted.
        RadTextBox2.Text = "Datensätze bearbeitet: " & Counter & vbNewLine & "Importergebnis: " & Result & vbNewLine & "*** Import beendet ***"
        RadTextBox2.Refresh()
        Me.Refresh()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Resets the progress and result texts, then reloads dt with all rows of the chosen table
    ''' ordered by ID. This is the data RadButton2 later inserts.
    ''' </summary>
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        Cursor = Cursors.WaitCursor

        dt = New DataTable
        RadGridView1.DataSource = Nothing
        RadGridView1.Refresh()
        RadLabel3.Text = "- keine -"
        RadLabel3.Refresh()
        RadTextBox1.Text = "Verarbeite Datensatz-Nr. "
        RadTextBox1.Refresh()
        RadTextBox2.Text = "Importergebnis: - "
        RadTextBox2.Refresh()
        strsql = "Select * from " + RadDropDownList3.SelectedItem.Text + " order by ID"

        ' dt is passed ByRef, so the new DataTable created inside Load_RadDatagrid replaces the
        ' form's dt.
        Load_RadDatagrid(strsql, RadGridView1, dt, dtSet, oleConnSQL, dtCmd, DS_Counttext, cbldr, bSource)
        ' Rebinding directly to dt replaces the BindingSource binding set inside Load_RadDatagrid.
        RadGridView1.DataSource = dt
        RadGridView1.TitleText = "Vorschau (" & RadGridView1.RowCount.ToString & ")"
        RadGridView1.AllowAddNewRow = False
        RadGridView1.AllowDeleteRow = False
        RadGridView1.Refresh()
        Me.Refresh()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Doubles backslashes and single quotes, then wraps the text in quotes, so O'Neil\x becomes
    ''' 'O''Neil\\x'.
    ''' </summary>
    Private Shared Function StringLiteral(text As String) As String
        Return "'" + Replace(Replace(text, "\", "\\"), "'", "''") + "'"
    End Function
    ''' <summary>
    ''' Parses with the invariant culture, where only a dot is a decimal separator, and writes the
    ''' number back unquoted. Decimal keeps the scale, so "12.50" stays 12.50, and "1e3" becomes
    ''' 1000.
    ''' </summary>
    Private Shared Function NumericLiteral(text As String) As String
        Dim number As Decimal
        If Decimal.TryParse(text, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, number) Then
            Return number.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return StringLiteral(text)
    End Function
    ''' <summary>
    ''' Boolean text such as "false" is written as False, which MySQL reads as the FALSE keyword.
    ''' Whole numbers are written unquoted, and anything else, such as "ja", falls back to a quoted
    ''' string.
    ''' </summary>
    Private Shared Function FlagLiteral(text As String) As String
        Dim flag As Boolean
        If Boolean.TryParse(text, flag) Then
            Return flag.ToString()
        End If
        Dim number As Long
        If Long.TryParse(text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, number) Then
            Return number.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return StringLiteral(text)
    End Function
    ''' <summary>
    ''' These fields are shared by both button handlers. Several of them are passed ByRef to
    ''' Load_RadDatagrid and replaced there.
    ''' </summary>
    Dim oDBClasses As DBClasses = New DBClasses
    Dim oleConn1 As MySqlConnection
    Private dt As New DataTable
    Private row As DataRow
    Private strsql As String
    Private values As String
    Private dtSet As New DataSet
    Private oleConnSQL As New SqlClient.SqlConnection
    Private dtCmd As New SqlClient.SqlDataAdapter
    Private cbldr As New SqlClient.SqlCommandBuilder
    Private bSource As New BindingSource
    Private DS_Counttext As String
    ''' <summary>
    ''' Builds the SQL Server connection string from the settings template by replacing the XXX,
    ''' ZZZ, YYY, PPP and CCC placeholders with the text of the form's text boxes.
    ''' </summary>
    Public Sub Load_RadDatagrid(strSQL As String, ByRef DataGridView1 As RadGridView, ByRef dataTable1 As DataTable, ByRef dtSet As DataSet, ByRef oleConn2 As SqlClient.SqlConnection, ByRef dtCmd As SqlClient.SqlDataAdapter, ByRef DS_Counttext As String,
                            cbldr As SqlClient.SqlCommandBuilder, ByRef bSource As BindingSource)
        oleConn2 = New SqlClient.SqlConnection(Replace(Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionStringSQL, "XXX", MSSQLDBServer.Text), "ZZZ", Port.Text), "YYY", Admin.Text), "PPP", AdminPW.Text), "CCC", DBPeldaTecName.Text))
        ' Open runs before the Try, so a connection failure leaves this method unhandled and
        ' escapes to the button handler.
        oleConn2.Open()
        Try
        ' The adapter receives only the connection string and manages its own connection for Fill.
        ' The opened oleConn2 is closed in the Finally block.
        dtCmd = New SqlClient.SqlDataAdapter(strSQL, oleConn2.ConnectionString)
        ' cbldr is passed ByVal, so the new builder stays local and the caller's field keeps its
        ' old object.
        cbldr = New SqlClient.SqlCommandBuilder(dtCmd)
        cbldr.RefreshSchema()

        dataTable1 = New DataTable
        dtCmd.Fill(dataTable1)
        ' Gives "keine Datensätze" for 0 rows, "1 Datensatz" for one row and "N Datensätze"
        ' otherwise.
        DS_Counttext = dataTable1.Rows.Count.ToString + " Datensätze"
        If dataTable1.Rows.Count = 0 Then
            DS_Counttext = "keine Datensätze"
        End If
        If dataTable1.Rows.Count = 1 Then
            DS_Counttext = "1 Datensatz"
        End If

        bSource.DataSource = dataTable1

        DataGridView1.DataSource = bSource

        Finally
            oleConn2.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens a MySQL connection from the settings template with login details taken from
    ''' LoginForm1. The connection stays open for the life of the form, and a failure escapes the
    ''' Load event.
    ''' </summary>
    Private Sub Sql2maria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        oleConn1 = Nothing
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()

    End Sub

    ''' <summary>
    ''' Returns the trimmed value of column feld from the first MySQL row matching keyfield LIKE
    ''' keyvalue, or "" when no table or no row comes back. keyvalue is inserted as-is, so the
    ''' caller supplies quotes and wildcards, for example "'Mei%'".
    ''' </summary>
    Public Function feldread(tab As String, keyfield As String, keyvalue As String, feld As String) As String
        Dim result As String = ""
        Dim dtRead As New DataTable

        Dim strSQL As String = "SELECT * FROM  " & tab & " WHERE " & keyfield & " Like " & keyvalue & ""
        ' For Kontaktsuche, non-breaking spaces (Chr(160)) in keyvalue become normal spaces, and
        ' the query is rebuilt because the first one used the unchanged value.
        If tab = "Kontaktsuche" Then
            keyvalue = Replace(keyvalue, Chr(160), " ")
            strSQL = "SELECT * FROM  " & tab & " WHERE " & keyfield & " like " & keyvalue & " "
        End If
        Dim ds As New DataSet
        oDBClasses.Load_DatasetMySQL(strSQL, ds)
        If ds.Tables.Count = 0 Then
            Return result
        End If
        dtRead = ds.Tables(0)
        Dim anz = dtRead.Rows.Count
        If dtRead.Rows.Count = 0 Then
            Return result
        End If

        ' A DBNull value yields "". A feld name that is not in the result throws.
        result = LTrim(RTrim(dtRead.Rows(0).Item(feld).ToString))

        Return result
    End Function
End Class
