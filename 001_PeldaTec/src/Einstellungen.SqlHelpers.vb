Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class Einstellungen
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' Art picks what gets reloaded: "0" fills both drop-down lists and the grid, "1" fills only
    ''' the user list in RadDropDownList1 and "2" fills only the area list in RadDropDownList2. Any
    ''' other value just shows and then resets the wait cursor. Each list is rebuilt from scratch,
    ''' starting with a "--- Auswahl ---" entry whose id is 0.
    ''' </summary>
    Private Sub RadPageViewPage4_load(Art As String)
        Dim DS_Counttext As String
        Dim MyDataSet2 As New DataSet
        Dim MyDataAdapter2 As New MySqlConnector.MySqlDataAdapter
        Dim MyDataTable2 As New DataTable
        Dim oleConn12 As New MySqlConnector.MySqlConnection
        Dim MyDataAdapter3 As New MySqlConnector.MySqlDataAdapter
        Dim oleConn11 As New MySqlConnector.MySqlConnection

        Cursor = Cursors.WaitCursor

        If Art = "0" Or Art = "1" Then
            MyDataSet2 = New DataSet
            MyDataAdapter2 = New MySqlConnector.MySqlDataAdapter
            MyDataTable2 = New DataTable
            oleConn11 = New MySqlConnector.MySqlConnection

            ' The connection string is the "MySQLDB" app setting with its placeholders XXX, YYY,
            ' ZZZ and PPP replaced by the server, database name, port and PWRenverelMgtuser from
            ' LoginForm1. The other methods here, except ExecSQLSQLMySql_NewDB, build it the same
            ' way.
            oleConn11 = New MySqlConnector.MySqlConnection(Replace(Replace(Replace(Replace(System.Configuration.ConfigurationManager.AppSettings("MySQLDB"), "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
            oleConn11.Open()
            Try

            ' The adapter is given the connection string, not oleConn11 itself, so Fill opens and
            ' closes a separate connection of its own. Only users whose LKZ is 'N' are listed,
            ' ordered by name.
            MyDataAdapter3 = New MySqlConnector.MySqlDataAdapter("SELECT * FROM Benutzerverwaltung WHERE LKZ='N' ORDER BY Benutzername", oleConn11.ConnectionString)
            MyDataSet2 = New DataSet
            MyDataAdapter3.Fill(MyDataSet2)

            MyDataTable2 = New DataTable
            MyDataTable2 = MyDataSet2.Tables(0)

            ' The leading entry with id 0 lets a selected value of 0 mean that nothing was chosen.
            ' The database rows follow in query order.
            Dim items As New List(Of Item)
            items.Add(New Item(0, "--- Auswahl ---"))
            For i = 0 To MyDataTable2.Rows.Count - 1
                items.Add(New Item(MyDataTable2.Rows(i)("id"), MyDataTable2.Rows(i)("Benutzername").ToString))
            Next

            RadDropDownList1.DataSource = items
            RadDropDownList1.DisplayMember = "Description"
            RadDropDownList1.ValueMember = "id"

            RadDropDownList1.Refresh()

            Finally
            ' The Finally block closes the connection even if Fill or the binding throws, because
            ' the Try starts only after Open succeeds.
            oleConn11.Close()
            End Try
        End If

        ' Builds the area list the same way as the user list, from Bereiche rows with LKZ 'N',
        ' sorted by Bereich.
        If Art = "0" Or Art = "2" Then
            MyDataSet2 = New DataSet
            MyDataAdapter2 = New MySqlConnector.MySqlDataAdapter
            MyDataTable2 = New DataTable
            oleConn12 = New MySqlConnector.MySqlConnection
            oleConn12 = New MySqlConnector.MySqlConnection(Replace(Replace(Replace(Replace(System.Configuration.ConfigurationManager.AppSettings("MySQLDB"), "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
            oleConn12.Open()
            Try

            MyDataAdapter2 = New MySqlConnector.MySqlDataAdapter("SELECT * FROM Bereiche WHERE LKZ='N' ORDER BY Bereich", oleConn12.ConnectionString)
            MyDataSet2 = New DataSet
            MyDataAdapter2.Fill(MyDataSet2)

            MyDataTable2 = New DataTable
            MyDataTable2 = MyDataSet2.Tables(0)

            Dim items As New List(Of Item)
            items.Add(New Item(0, "--- Auswahl ---"))
            For i = 0 To MyDataTable2.Rows.Count - 1
                items.Add(New Item(MyDataTable2.Rows(i)("id"), MyDataTable2.Rows(i)("Bereich").ToString))
            Next

            RadDropDownList2.DataSource = items
            RadDropDownList2.DisplayMember = "Description"
            RadDropDownList2.ValueMember = "id"

            RadDropDownList2.Refresh()

            Finally
            oleConn12.Close()
            End Try
        End If

        ' Tablename4, strSQL4, dataTable4, dtSet4, oleConn6, dtCmd6 and myBindingSource4 are form
        ' fields. After the call they hold the objects that Load_RadDatagridMySql created for
        ' RadGridView1.
        If Art = "0" Then
        Tablename4 = "Zugriffsbeschraenkungen"
        DS_Counttext = ""
        ' The two subselects turn BenutzerID and BereichID into the user name and area name. A key
        ' with no matching row yields NULL in that column. ORDER BY Bereich sorts by the looked-up
        ' area name.
        strSQL4 = "SELECT ID,(Select Benutzername from Benutzerverwaltung Where " & Tablename4 & ".BenutzerID=Benutzerverwaltung.ID) as Name, (Select Bereich from Bereiche Where " & Tablename4 & ".BereichID=ID) as Bereich,LKZ FROM " & Tablename4 & " WHERE LKZ='N' ORDER BY Bereich "
        Load_RadDatagridMySql(strSQL4, RadGridView1, dataTable4, dtSet4, oleConn6, dtCmd6, DS_Counttext, cbldr6, myBindingSource4)
        SetFormatting_dataGridView4()
        ' The label shows the count text built by Load_RadDatagridMySql, for example "keine
        ' Datensätze", "1 Datensatz" or "12 Datensätze".
        Label3.Text = DS_Counttext
        Label3.Refresh()
        End If

        Cursor = Cursors.Default
        If Art = "0" Then RadGridView1.Focus()
    End Sub

    ''' <summary>
    ''' The list is rebuilt from the database every time it gets focus, so users added since the
    ''' page was loaded appear in it.
    ''' </summary>
    Private Sub RadDropDownList1_GotFocus(sender As Object, e As EventArgs) Handles RadDropDownList1.GotFocus
        RadPageViewPage4_load("1")
        RadDropDownList1.Refresh()
    End Sub

    ''' <summary>
    ''' Same as for the user list, reloading only the areas with Art "2".
    ''' </summary>
    Private Sub RadDropDownList2_GotFocus(sender As Object, e As EventArgs) Handles RadDropDownList2.GotFocus
        RadPageViewPage4_load("2")
        RadDropDownList2.Refresh()
    End Sub

    ''' <summary>
    ''' Loads the query result into a new DataTable and binds it to the grid through bSource. The
    ''' ByRef parameters hand the new connection, adapter, table and count text back to the caller's
    ''' variables. The connection is opened here only to supply its connection string to the
    ''' adapter, and it is closed in Finally.
    ''' </summary>
    Public Sub Load_RadDatagridMySql(strSQL As String, ByRef DataGridView1 As Telerik.WinControls.UI.RadGridView, ByRef dataTable1 As DataTable, ByRef dtSet As DataSet, ByRef oleConn1 As MySqlConnector.MySqlConnection, ByRef dtCmd As MySqlConnector.MySqlDataAdapter, ByRef DS_Counttext As String, cbldr As MySqlConnector.MySqlCommandBuilder, ByRef bSource As BindingSource)

        oleConn1 = New MySqlConnector.MySqlConnection(Replace(Replace(Replace(Replace(System.Configuration.ConfigurationManager.AppSettings("MySQLDB"), "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()
        Try

        dtCmd = New MySqlConnector.MySqlDataAdapter(strSQL, oleConn1.ConnectionString)
        ' The command builder attaches to the adapter and derives insert, update and delete
        ' commands from the SELECT. RefreshSchema makes it regenerate them from the current select
        ' command.
        cbldr = New MySqlConnector.MySqlCommandBuilder(dtCmd)
        cbldr.RefreshSchema()

        dataTable1 = New DataTable
        dtCmd.Fill(dataTable1)

        ' The count text takes three forms: 0 rows gives "keine Datensätze", 1 row gives "1
        ' Datensatz", and 5 rows give "5 Datensätze".
        DS_Counttext = dataTable1.Rows.Count.ToString & " Datensätze"
        If dataTable1.Rows.Count = 0 Then DS_Counttext = "keine Datensätze"
        If dataTable1.Rows.Count = 1 Then DS_Counttext = "1 Datensatz"

        ' The caller's BindingSource instance is kept and only pointed at the new table. The grid
        ' is then bound to that binding source.
        bSource.DataSource = dataTable1
        DataGridView1.DataSource = bSource
        Finally
        oleConn1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs one statement as the given admin user against the given database. The user is swapped
    ''' only if the "MySQLDB" setting contains the exact text "user=BDPMGTUSER"; otherwise the
    ''' configured user stays. Returns "" on success, or "Fehler &lt;code&gt;: &lt;message&gt; SQL:
    ''' &lt;statement&gt;" when a MySqlException occurs. Other exceptions are not caught.
    ''' </summary>
    Public Function ExecSQLSQLMySql_NewDB(strSQL As String, Admin As String, AdminPW As String, DBPeldaTecName As String) As String
        Dim oleConn3 As New MySqlConnector.MySqlConnection
        oleConn3 = New MySqlConnector.MySqlConnection(Replace(Replace(Replace(Replace(Replace(System.Configuration.ConfigurationManager.AppSettings("MySQLDB"), "XXX", LoginForm1.Servername), "ZZZ", LoginForm1.Port), "user=BDPMGTUSER", "user=" & Admin), "PPP", AdminPW), "YYY", DBPeldaTecName))
        Dim command As MySqlConnector.MySqlCommand
        Try
            oleConn3.Open()

            command = New MySqlConnector.MySqlCommand(strSQL, oleConn3)
            ' The result is set to "" before executing, so a successful run returns empty and only
            ' the Catch block fills it.
            ExecSQLSQLMySql_NewDB = ""
            command.ExecuteNonQuery()

        Catch ex As MySqlConnector.MySqlException
            ExecSQLSQLMySql_NewDB = "Fehler " & ex.ErrorCode & ": " & ex.Message & " SQL: " & strSQL
        End Try
        command = Nothing
        oleConn3.Dispose()
        oleConn3.Close()
        oleConn3 = Nothing
    End Function


    ''' <summary>
    ''' Writes the pending changes of dataTable2 back to Tablename2 in three passes: added rows
    ''' become INSERTs, modified rows become UPDATEs and deleted rows become DELETEs. The first
    ''' failing statement ends all passes, and the error text is returned; "" means everything
    ''' succeeded. The row states of dataTable2 are not changed here.
    ''' </summary>
    Public Function UID_DataGridView1MySQL(Tablename2 As String, Abfrage_Nr As Telerik.WinControls.UI.RadTextBoxControl, Abfrage_Datafield As String, dataTable2 As DataTable, defaultdata(,) As String, DS_Counttext2 As String, Abfrage_Nr_Feldtyp As String, Autowert_Feld As String, Del_Feld As String) As String

        Dim oDS_SchemaTable4 As New DataTable
        Dim strSchemaColumn4 As New DataColumn
        Dim strSQL_Insert As String = ""
        Dim strSQL_Update As String = ""
        Dim strSQL_Delete As String = ""
        Dim strHelp As String
        Dim strHelp1 As String
        Dim oDRow As DataRow


        ' Only the schema of this keyed query is used: one row per table column, read through its
        ' ColumnName. This gives the column order for the INSERT and UPDATE statements.
        oDS_SchemaTable4 = GetTableSchemaMySQLParams("SELECT * FROM " & Tablename2 & " WHERE " & Abfrage_Datafield & "=@p0", Abfrage_Nr.Text)
        DS_Counttext2 = dataTable2.Rows.Count
        ' Bei Insert

        Dim foundRows() As DataRow
        ' With DataViewRowState.Added, Select returns only the rows that are new since the last
        ' AcceptChanges.
        foundRows = dataTable2.Select("", "", DataViewRowState.Added)
        Dim i, j As Integer
        If foundRows.Length > 0 Then

            For i = 0 To foundRows.Length - 1
                ' The column list leaves out Autowert_Feld, so the database generates that value.
                strSQL = "INSERT INTO " & Tablename2 & " ("
                For Each oDRow In oDS_SchemaTable4.Rows
                    If oDRow("ColumnName") <> Autowert_Feld Then
                        strSQL = strSQL & oDRow("ColumnName") & ","
                    End If
                Next
                strSQL = Trim(strSQL)
                ' Drops the trailing comma, so "INSERT INTO T (a,b," becomes "INSERT INTO T (a,b".
                strSQL = Mid(strSQL, 1, Len(strSQL) - 1)
                strSQL = strSQL & ") VALUES("
                strHelp = ""
                strHelp1 = ""
                For Each oDRow In oDS_SchemaTable4.Rows
                    ' Vorbesetzung
                    Dim valueDefault As String = ""
                    Dim valueFeldtyp As String = ""

                    ' A non-null cell value is used as it is. For a null cell, defaultdata rows of
                    ' name, default and type name are scanned until the first row with an empty
                    ' name, and the last matching name wins.
                    If Not IsDBNull(foundRows(i)(oDRow("ColumnName"))) Then
                        valueDefault = foundRows(i)(oDRow("ColumnName"))

                    Else
                        For j = 0 To defaultdata.Length / 2 - 1
                            If oDRow("ColumnName") = defaultdata(j, 0) Then
                                valueDefault = defaultdata(j, 1)
                                valueFeldtyp = defaultdata(j, 2)
                            End If
                            If defaultdata(j, 0) = "" Then Exit For
                        Next
                    End If
                    If oDRow("ColumnName") <> Autowert_Feld Then
                        ' CDate(...).ToString follows the current culture. Left 10 keeps only the
                        ' date part, for example the "dd.MM.yyyy" part of a German date with time.
                        If oDRow("ColumnName") = "Haltbarkeit" And valueDefault <> "" Then
                            valueDefault = Strings.Left(CDate(valueDefault).ToString, 10)
                        End If

                        If Not IsDBNull(foundRows(i)(oDRow("ColumnName"))) Then

                            ' The type name passed on is the runtime type of the cell value, for
                            ' example "System.Int32". For a null cell it is the type name taken
                            ' from defaultdata.
                            strHelp = oDBClasses.BuildSQLValue(strSchemaColumn4, valueDefault, False, foundRows(i).Item(oDRow("ColumnName")).GetType.ToString)
                        Else
                            strHelp = oDBClasses.BuildSQLValue(strSchemaColumn4, valueDefault, False, valueFeldtyp)

                        End If
                        If oDRow("ColumnName") = "Einzelpreis" Then
                            ' Removes a " €" suffix from the built value of the Einzelpreis
                            ' column.
                            strHelp = Replace(strHelp, " €", "")
                        End If
                        strSQL = strSQL & strHelp & ","
                    End If

                Next
                strSQL = Trim(strSQL)
                strSQL = Mid(strSQL, 1, Len(strSQL) - 1)
                strSQL = strSQL & ")"
                ' ExecSQLSQLMySql returns "" on success. Any other result jumps to sofort_raus and
                ' skips the remaining rows and passes.
                strSQL_Insert = ExecSQLSQLMySql(strSQL)
                If strSQL_Insert <> "" Then
                    GoTo sofort_raus
                End If

            Next
        End If
        'Bei Update
        foundRows = dataTable2.Select("", "", DataViewRowState.ModifiedCurrent)

        If foundRows.Length > 0 Then
            For i = 0 To foundRows.Length - 1
                ' Each schema column adds "col=value, ", except Autowert_Feld, whose built value
                ' becomes the key in the WHERE clause.
                strSQL = "UPDATE " & Tablename2 & " SET "
                strHelp1 = ""
                strHelp = ""
                For Each oDRow In oDS_SchemaTable4.Rows
                    strHelp = ""
                    Try
                        ' If reading a column from the row throws, for example because the row has
                        ' no such column, that column is skipped entirely.
                        If Not IsDBNull(foundRows(i)(oDRow("ColumnName"))) Then

                            strHelp = foundRows(i)(oDRow("ColumnName"))
                        End If
                        If oDRow("ColumnName") <> Autowert_Feld Then
                            strSQL = strSQL & oDRow("ColumnName") & "="
                        End If

                    Catch
                        Continue For
                    End Try
                    If oDRow("ColumnName") = Autowert_Feld Then
                        strHelp = oDBClasses.BuildSQLValue(strSchemaColumn4, strHelp, False, foundRows(i).Item(oDRow("ColumnName")).GetType.ToString)
                        strHelp1 = strHelp
                        ' strSQL_Update temporarily holds the key column name. The statement
                        ' result later overwrites it.
                        strSQL_Update = oDRow("ColumnName")
                    Else
                        If oDRow("ColumnName") = "Haltbarkeit" And strHelp <> "" Then
                            strHelp = Strings.Left(CDate(strHelp).ToString, 10)
                        End If
                        Dim strHelp2 As String
                        strHelp2 = oDBClasses.BuildSQLValue(strSchemaColumn4, strHelp, False, foundRows(i).Item(oDRow("ColumnName")).GetType.ToString)
                        strSQL = strSQL & strHelp2 & ", "
                    End If
                Next
                strSQL = Trim(strSQL)
                ' Trim removes the trailing space of the last ", " and Mid then drops the comma.
                strSQL = Mid(strSQL, 1, Len(strSQL) - 1)
                ' Without a row value for Autowert_Feld, the key name and value stay empty and the
                ' WHERE clause has nothing after it.
                strSQL = strSQL & " WHERE " & strSQL_Update & "=" & strHelp1
                strSQL_Update = ExecSQLSQLMySql(strSQL)
                If strSQL_Update <> "" Then
                    GoTo sofort_raus
                End If
            Next
        End If

        'Bei Löschung
        foundRows = dataTable2.Select("", "", DataViewRowState.Deleted)
        If foundRows.Length > 0 Then
            oDS_SchemaTable4 = New DataTable
            ' GetChanges copies the deleted rows, and RejectChanges on that copy restores them so
            ' their field values can be read. Values of deleted rows cannot be read directly, and
            ' dataTable2 itself is left untouched.
            oDS_SchemaTable4 = dataTable2.GetChanges(DataRowState.Deleted)
            oDS_SchemaTable4.RejectChanges()
            For Each Zeile As DataRow In oDS_SchemaTable4.Rows
                ' The statement uses parameters: @p0 is the row's Del_Feld value. When Del_Feld
                ' differs from Abfrage_Datafield, the delete is also limited to the current
                ' Abfrage_Nr.Text through @p1.
                strSQL = "DELETE FROM " & Tablename2 & " WHERE " & Del_Feld & " = @p0"
                If Del_Feld <> Abfrage_Datafield Then
                    strSQL = strSQL & " AND " & Abfrage_Datafield & "=@p1"
                    strSQL_Delete = ExecSQLSQLMySqlParams(strSQL, Zeile.Item(Del_Feld), Abfrage_Nr.Text)
                Else
                    strSQL_Delete = ExecSQLSQLMySqlParams(strSQL, Zeile.Item(Del_Feld))
                End If

                If strSQL_Delete <> "" Then
                    GoTo sofort_raus
                End If
            Next
        End If
sofort_raus:
        ' The message always names all three parts. If only an insert failed, for example, it
        ' reads "INSERT-Fehler: Fehler …; UPDATE-Fehler:; DELETE_Fehler:".
        If strSQL_Insert <> "" Or strSQL_Update <> "" Or strSQL_Delete <> "" Then
            UID_DataGridView1MySQL = "INSERT-Fehler: " & strSQL_Insert & "; UPDATE-Fehler:" & strSQL_Update & "; DELETE_Fehler:" & strSQL_Delete
        Else
            UID_DataGridView1MySQL = ""
        End If
    End Function

    Private Function GetTableSchemaMySQLParams(strSQL As String, ParamArray values() As Object) As DataTable
        Using oleConn1 As New MySqlConnector.MySqlConnection(Replace(Replace(Replace(Replace(System.Configuration.ConfigurationManager.AppSettings("MySQLDB"), "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
            oleConn1.Open()
            Using command As New MySqlConnector.MySqlCommand(strSQL, oleConn1)
                For k As Integer = 0 To values.Length - 1
                    command.Parameters.AddWithValue("@p" & k.ToString, values(k))
                Next
                Using reader As MySqlConnector.MySqlDataReader = command.ExecuteReader()
                    Return reader.GetSchemaTable
                End Using
            End Using
        End Using
    End Function

    Private Function ExecSQLSQLMySqlParams(strSQL As String, ParamArray values() As Object) As String
        Dim oleConn1 As New MySqlConnector.MySqlConnection(Replace(Replace(Replace(Replace(System.Configuration.ConfigurationManager.AppSettings("MySQLDB"), "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        Dim result As String = ""
        Try
            oleConn1.Open()
            Using command As New MySqlConnector.MySqlCommand(strSQL, oleConn1)
                For k As Integer = 0 To values.Length - 1
                    command.Parameters.AddWithValue("@p" & k.ToString, values(k))
                Next
                command.ExecuteNonQuery()
            End Using
        Catch ex As MySqlConnector.MySqlException
            result = "Fehler " & ex.ErrorCode & ": " & ex.Message & " SQL: " & strSQL
        End Try
        oleConn1.Close()
        Return result
    End Function

    Public Function GetTableSchemaMySQL(strSQL As String) As DataTable
        Dim cmdMySql As MySqlConnector.MySqlDataReader
        cmdMySql = CreateOLEDRMySQL(strSQL)

        ' Closing the reader also closes its connection, because CreateOLEDRMySQL opened it with
        ' CommandBehavior.CloseConnection.
        GetTableSchemaMySQL = cmdMySql.GetSchemaTable

        cmdMySql.Close()
        cmdMySql = Nothing

    End Function


    ''' <summary>
    ''' The caller owns the returned reader and must close it. Closing it is what releases the
    ''' connection opened here.
    ''' </summary>
    Public Function CreateOLEDRMySQL(strSQL As String) As MySqlConnector.MySqlDataReader
        Dim oleConn1 As New MySqlConnector.MySqlConnection

        oleConn1 = New MySqlConnector.MySqlConnection(Replace(Replace(Replace(Replace(System.Configuration.ConfigurationManager.AppSettings("MySQLDB"), "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()

        Dim command As New MySqlConnector.MySqlCommand(strSQL, oleConn1)
        CreateOLEDRMySQL = command.ExecuteReader(CommandBehavior.CloseConnection)

    End Function


    ''' <summary>
    ''' Executes one statement on a new connection. Returns "" on success, or "Fehler &lt;code&gt;:
    ''' &lt;message&gt; SQL: &lt;statement&gt;" for a MySqlException, the form that
    ''' UID_DataGridView1MySQL checks after each statement.
    ''' </summary>
    Public Function ExecSQLSQLMySql(strSQL As String) As String
        Dim oleConn1 As New MySqlConnector.MySqlConnection
        oleConn1 = New MySqlConnector.MySqlConnection(Replace(Replace(Replace(Replace(System.Configuration.ConfigurationManager.AppSettings("MySQLDB"), "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        Dim command As MySqlConnector.MySqlCommand
        Try
            oleConn1.Open()

            command = New MySqlConnector.MySqlCommand(strSQL, oleConn1)
            ExecSQLSQLMySql = ""
            command.ExecuteNonQuery()

        Catch ex As MySqlConnector.MySqlException
            ExecSQLSQLMySql = "Fehler " & ex.ErrorCode & ": " & ex.Message & " SQL: " & strSQL
        End Try
        command = Nothing
        oleConn1.Close()
        oleConn1 = Nothing
    End Function

    Partial Public Class Item
        ''' <summary>
        ''' Item is an id and display text pair for the drop-down entries. Both values are fixed in
        ''' the constructor and exposed read-only.
        ''' </summary>
        Private m_Description As String
        Private m_Id As Integer

        Public Sub New(id As Integer, description As String)
            m_Id = id
            m_Description = description
        End Sub

        Public ReadOnly Property Id As Integer
            Get
                Return m_Id
            End Get
        End Property

        Public ReadOnly Property Description As String
            Get
                Return m_Description
            End Get
        End Property

    End Class

End Class
