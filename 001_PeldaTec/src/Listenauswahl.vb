Imports System.Windows.Forms
Imports System.Data
Imports Devart.Data.MySql

Public Class Listenauswahl
    Private oDBClasses As New DBClasses
    Dim oleConn1 As MySqlConnection
    Dim strSQL As String
    Dim DS_Counttext As String
    Dim DataTable1 As New DataTable
    Dim CN As New MySqlConnection

    ''' <summary>
    ''' Only acts when a list item is selected: its text goes to MainForm1.Listausw_wert and the
    ''' form is disposed, so with no selection the dialog simply stays open.
    ''' </summary>
    Private Sub But_OK_Click(sender As Object, e As EventArgs) Handles But_OK.Click
        Dim xz As Telerik.WinControls.UI.RadListDataItem
        xz = RadListControl1.SelectedItem
        If xz Is Nothing Then Exit Sub
        MainForm1.Listausw_wert = xz.Text
        Dispose()
    End Sub

    Private Sub RadTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RadTextBox1.TextChanged
        ' An empty box returns early and leaves the earlier matches in the list.
        If RadTextBox1.Text = "" Then Exit Sub
        ' Text is trimmed, upper-cased, and has backslashes and single quotes doubled, then used
        ' as a prefix match against the upper-cased column, sorted ascending; for example "o'br"
        ' becomes LIKE 'O''BR%'.
        strSQL = "Select * from " + MainForm1.Listausw_tab + " where " +
            "Upper(" + MainForm1.Listausw_tabfeld + ")" + " like '" + UCase(Trim(RadTextBox1.Text)).Replace("\", "\\").Replace("'", "''") + "%' order by " + MainForm1.Listausw_tabfeld + " ASC"

        Dim cmd = New MySqlCommand(strSQL, CN)
        Try
            DS_Counttext = ""
            oleConn1.Open()
            oDBClasses.Load_TabledataMySql(strSQL, DataTable1, oleConn1, DS_Counttext)
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try

        RadListControl1.Items.Clear()
        ' Each returned row adds only the value of the chosen column to the list.
        For Each row As DataRow In DataTable1.Rows
            RadListControl1.Items.Add(row(MainForm1.Listausw_tabfeld))
        Next
        RadTextBox1.Focus()
    End Sub

    Private Sub Listenauswahl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        ' Both connections are built from the same stored connection string, with the placeholders
        ' XXX, YYY, ZZZ and PPP replaced by the server, database, port and password taken from
        ' LoginForm1.
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        CN = New MySqlConnection(Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        CN.Open()
        RadTextBox1.Focus()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles both closing and disposal, so it also runs when But_OK_Click disposes the form
    ''' directly.
    ''' </summary>
    Private Sub Listenauswahl_Closed(sender As Object, e As EventArgs) Handles Me.FormClosed, Me.Disposed
        If CN IsNot Nothing Then CN.Dispose()
    End Sub
End Class
