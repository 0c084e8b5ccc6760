' Lets a user choose, per table and per user, which columns a table view shows and in what order,
' and saves that choice as a row in the Tabellenmanager table. At load, the table names and the
' users are put into two drop-down lists. Choosing a table reads its column names and splits them
' between an "available" list (RadListControl1) and a "chosen" list (RadListControl2), based on
' any saved entry. The buttons move columns between the lists and reorder the chosen list, and the
' save button writes the chosen list back. A user must be picked before a table, because the table
' handler needs the shared user field.
Imports System.Data
Imports System.Configuration
Imports Devart.Data.MySql
Imports Telerik.WinControls



Public Class Tabellenmanager
    Dim Spalten
    Dim oDBClasses As New DBClasses
    Dim oleConn1 As MySqlConnection
    ''' <summary>
    ''' Name of the table last chosen in RadDropDownList1. The save button uses it and does nothing
    ''' while it is empty.
    ''' </summary>
    Dim tabname As String
    ''' <summary>
    ''' Holds the text chosen in RadDropDownList2. It stays "" until a user is picked, which blocks
    ''' both loading and saving.
    ''' </summary>
    Dim user As String


    Private Sub Tabellenmanager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        user = ""
        tabname = ""

        ' The form height comes from the appSettings key "height2".
        Height = ConfigurationManager.AppSettings("height2")
        Location = New Point(0, 0)
        Opacity = 0.00
        Cursor = Cursors.WaitCursor
        MdiParent = MainForm1
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None

        MainForm1.Kontaktbearbeitung = ""
        RadDropDownList1.Items.Add("Firmenspenderabfrage")
        RadDropDownList1.Items.Add("Beitragsrechnungsliste")
        RadDropDownList1.Items.Add("Lagerliste")
        RadDropDownList1.Items.Add("Dauerspendenliste")
        RadDropDownList1.Items.Add("Spendenaufrufe")
        RadDropDownList1.Items.Add("Adressen")
        RadDropDownList1.Items.Add("Spenderabfrage")
        RadDropDownList1.Items.Add("Firmenspenderabfrage")
        RadDropDownList1.Items.Add("Allespenderabfrage")
        RadDropDownList1.Items.Add("Veranstaltungsteilnehmerabfrage")
        RadDropDownList1.Items.Add("Rechnungsliste")
        RadDropDownList1.Items.Add("Mitgliederliste")
        RadDropDownList1.Items.Add("Verkaufsstatistik")
        RadDropDownList1.Items.Add("Umsatzstatistik_Ausbildung")
        RadDropDownList1.Items.Add("Austrittsliste")
        RadDropDownList1.Items.Add("Beitragseinzugsliste")
        RadDropDownList1.Items.Add("Spenderauswahl")
        RadDropDownList1.Items.Add("Firmenspenderauswahl")
        RadDropDownList1.Items.Add("Allespenderauswahl")

        Dim Benutzer As DataSet
        Dim hsql As String
        hsql = "Select Benutzername From Benutzerverwaltung Where (LKZ='N' or LKZ='n') ORDER BY Benutzername"
        ' The template connection string has the placeholders XXX, YYY, ZZZ and PPP, which are
        ' replaced with the server, database, port and password held on LoginForm1.
        Dim oConn As MySqlConnection = New MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))

        oConn.Open()
        Dim adapter As New MySqlDataAdapter(hsql, oConn.ConnectionString)
        Benutzer = New DataSet
        adapter.Fill(Benutzer)
        Dim TableU As DataTable
        TableU = New DataTable
        TableU = Benutzer.Tables(0)
        ' "Alle Benutzer" always comes first. The handlers map it to "Alle" before it becomes part
        ' of a key.
        RadDropDownList2.Items.Add("Alle Benutzer")
        Dim x As Integer
        ' Adds one entry per active user, in the name order the query gives.
        For x = 0 To TableU.Rows.Count - 1
            Dim zn As String = TableU.Rows.Item(x).Item(0)
            RadDropDownList2.Items.Add(zn)
        Next
        RadDropDownList2.Refresh()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadDropDownList1_SelectedIndexChanged(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles RadDropDownList1.SelectedIndexChanged
        Dim sqls As String
        Dim ref As String
        Dim table As New DataTable()
        Dim oConn As New MySqlConnection
        Dim oConnc As New MySqlConnection
        If RadDropDownList1.SelectedText = Nothing Then
            Exit Sub
        End If

        oConn = New MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oConnc = New MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oConnc.Open()
        ' Backticks in the name are doubled so it stays one quoted identifier. LIMIT 1 is enough
        ' because only the column schema of the result is used.
        sqls = "Select * from `" & Replace(RadDropDownList1.SelectedText, "`", "``") & "` Limit 1"
        Dim cmain As Devart.Data.MySql.MySqlCommand
        cmain = New Devart.Data.MySql.MySqlCommand(sqls, oConnc)

        Try

            ref = ""
            oConn.Open()
            ' A MySqlException is caught and ignored. In that case the table has no columns, and
            ' only saved columns, if any, appear in the lists.
            oDBClasses.Load_TabledataMySql(sqls, table, oConn, ref)
        Catch mse As MySqlException

        End Try

        tabname = RadDropDownList1.SelectedText
        RadListControl2.Items.Clear()
        RadListControl1.Items.Clear()

        ' With no user chosen, the table choice is cleared again, so the user has to pick a user
        ' first.
        If user = "Alle Benutzer" Then user = "Alle"
        If user = "" Then
            RadDropDownList1.SelectedIndex = -1
            Exit Sub
        End If

        Dim id As String = ""
        ' The lookup key is 'table|USER' in single quotes, with the user in upper case. For
        ' example, Lagerliste with "Alle Benutzer" gives 'Lagerliste|ALLE'.
        Dim key As String = "'" + SqlText(tabname) + "|" + SqlText(UCase(user)) + "'"
        Dim keye As String = key
        ' The field argument puts the condition LKZ='N' in front of the Tabelle match. An empty id
        ' is treated as "no saved layout", and then every column goes into the available list.
        id = oDBClasses.feldreadMySQL("Tabellenmanager", "LKZ='N' AND Tabelle", key, "id")
        If id = "" Then
            For Each dataColumn As DataColumn In table.Columns
                RadListControl1.Items.Add(dataColumn.ColumnName)
            Next
        Else
            Dim sp As String = ""

            For Each dataColumn As DataColumn In table.Columns
                ' Builds a comma-terminated list of all current column names so that saved names
                ' can be struck out of it.
                sp = sp + dataColumn.ColumnName + ","
            Next
            Dim ref1 As String = oDBClasses.feldreadMySQL("Tabellenmanager", "id", id, "Spalten")


            ' The saved columns go, in their saved order, into the chosen list. Each one plus its
            ' comma is removed from sp. Example: columns a,b,c with saved "c,a" gives sp "a,b,c,"
            ' then "a,b," then "b,".
            Dim sap() = ref1.Split(",")
            Dim i As Integer
            For i = 0 To sap.length - 1
                RadListControl2.Items.Add(sap(i))
                sp = sp.Replace(sap(i) + ",", "")
            Next
            If sp <> "" Then
                ' Drops the trailing comma ("b," becomes "b"). What is left goes into the
                ' available list.
                sp = Strings.Left(sp, Len(sp) - 1)
                Dim ru() = sp.Split(",")
                For i = 0 To ru.length - 1
                    RadListControl1.Items.Add(ru(i))
                Next
            End If

        End If
    End Sub

    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        Dim sq As Telerik.WinControls.UI.RadListDataItem
        sq = RadListControl1.SelectedItem
        If sq Is Nothing Then Exit Sub
        RadListControl2.Items.Add(sq.Text)
        RadListControl1.Items.Remove(RadListControl1.SelectedItems(0))
        RadListControl2.Refresh()
        RadListControl1.Refresh()

    End Sub

    Private Sub RadButton2_Click(sender As Object, e As EventArgs) Handles RadButton2.Click
        Dim sq As Telerik.WinControls.UI.RadListDataItem
        sq = RadListControl2.SelectedItem
        If sq Is Nothing Then Exit Sub
        RadListControl1.Items.Add(sq.Text)
        RadListControl2.Items.Remove(RadListControl2.SelectedItems(0))
        RadListControl1.Refresh()
        RadListControl2.Refresh()


    End Sub

    Private Sub RadButton3_Click(sender As Object, e As EventArgs) Handles RadButton3.Click
        Dim i As Integer
        If user = "Alle Benutzer" Then user = "Alle"
        ' Saving needs both a user and a table. It uses the same key format as the table handler.
        If user = "" Or tabname = "" Then Exit Sub

        Dim id As String = ""
        Dim Spaltensep As String = ""
        Dim key As String = "'" + SqlText(tabname) + "|" + SqlText(UCase(user)) + "'"
        Dim keye As String = key
        id = oDBClasses.feldreadMySQL("Tabellenmanager", "LKZ='N' AND Tabelle", key, "id")

        For i = 0 To RadListControl2.Items.Count - 1
            Spaltensep = Spaltensep + RadListControl2.Items.Item(i).Text + ","
        Next
        ' Joins the chosen columns in list order and strips the final comma, so "a,b," becomes
        ' "a,b".
        Spaltensep = Strings.Left(Spaltensep, Len(Spaltensep) - 1)

        If id = "" Then
            ' keye already includes its quotes, so it is inserted as is as Tabelle. The new row
            ' gets an empty Alias and LKZ 'N', so the lookup finds it next time.
            Dim sqls As String = "INSERT Tabellenmanager (Tabelle, Spalten, Alias, LKZ) VALUES(" & keye & ",'" & SqlText(Spaltensep) & "','','N')"
            Dim Result As String = oDBClasses.ExecSQLSQLMySql(sqls)
            ' A non-empty result from ExecSQLSQLMySql is shown as the message. An empty result is
            ' reported as success.
            If Result <> "" Then
                RadMessageBox.Show(Result, "Information")
            Else
                RadMessageBox.Show("Ihre Spaltenanzeige wurden unter " & keye & " gespeichert.", "Information")
            End If
        Else
            ' An existing entry only has its Spalten value replaced. id is appended without
            ' quotes.
            Dim sqls As String = "UPDATE Tabellenmanager Set Spalten='" & SqlText(Spaltensep) & "' where ID=" & id
            Dim Result As String = oDBClasses.ExecSQLSQLMySql(sqls)
            If Result <> "" Then
                RadMessageBox.Show(Result, "Information")
            Else
                RadMessageBox.Show("Ihre Spaltenanzeige wurden unter " & keye & " geändert.", "Information")
            End If
        End If
    End Sub

    Private Sub RadButton4_Click(sender As Object, e As EventArgs) Handles RadButton4.Click
        ' Taking item 0 each time keeps the original order of the moved columns.
        Do While RadListControl1.Items.Count > 0
            RadListControl2.Items.Add(RadListControl1.Items.Item(0).Text)
            RadListControl1.Items.Remove(RadListControl1.Items.Item(0))
        Loop
        RadListControl1.Refresh()
        RadListControl2.Refresh()
    End Sub

    Private Sub RadButton5_Click(sender As Object, e As EventArgs) Handles RadButton5.Click
        Do While RadListControl2.Items.Count > 0
            RadListControl1.Items.Add(RadListControl2.Items.Item(0).Text)
            RadListControl2.Items.Remove(RadListControl2.Items.Item(0))
        Loop
        RadListControl1.Refresh()
        RadListControl2.Refresh()
    End Sub

    Private Sub RadDropDownList2_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles RadDropDownList2.SelectedIndexChanged
        If RadDropDownList2.SelectedText = Nothing Then
            Exit Sub
        End If
        user = RadDropDownList2.SelectedText

    End Sub

    Private Sub RadButton6_Click(sender As Object, e As EventArgs) Handles RadButton6.Click
        MoveItem(1)
    End Sub
    Private Sub RadButton7_Click(sender As Object, e As EventArgs) Handles RadButton7.Click
        MoveItem(-1)
    End Sub
    ''' <summary>
    ''' Moves the selected item of the chosen list by direction: 1 moves it down, -1 moves it up.
    ''' For example, index 2 with -1 goes to index 1. A move past either end does nothing.
    ''' </summary>
    Public Sub MoveItem(ByVal direction As Integer)
        ' Make sure a valid item is selected.
        If RadListControl2.SelectedItem Is Nothing Then Exit Sub
        If RadListControl2.SelectedIndex < 0 Then Exit Sub

        ' Find the new index.
        Dim new_index As Integer = RadListControl2.SelectedIndex + direction
        If new_index < 0 Then
            ' Can't move up.
            Exit Sub
        ElseIf new_index >= RadListControl2.Items.Count Then
            ' Can't move down.
            Exit Sub
        End If

        ' Move the item.
        Dim selected_item = RadListControl2.SelectedItem
        ' The item is removed before it is inserted, so new_index is counted against the shortened
        ' list and stays within range. Reselecting it lets repeated clicks keep moving the same
        ' item.
        RadListControl2.Items.Remove(selected_item)
        RadListControl2.Items.Insert(new_index, selected_item)
        RadListControl2.SelectedIndex = new_index
        RadListControl2.Refresh()
    End Sub

    ''' <summary>
    ''' Prepares text for a single-quoted MySQL literal by doubling backslashes and single quotes,
    ''' so O'Neil\x becomes O''Neil\\x. Nothing gives "".
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

End Class
