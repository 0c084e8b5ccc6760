' Three menu handlers each switch the Kontakte form to one data grid and load a MySQL table into
' it. The tables are Mitgliedsbeitraege, Ausbildung and Rechnungsliste. Each handler follows the
' same order of steps. It hides the other content controls, records its item number in
' MainForm1.LastMenuItem1, and builds a query filtered by the contact ID in RadTextBox22. It then
' hands a new adapter, data set, table and command builder to oDBClasses.Load_RadDatagridMySql and
' highlights its own menu item. The oleConn1 field is shared by all three handlers and is reset
' before each load.
Imports System.Data.OleDb
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Localization
Imports Telerik.WinControls.UI.Docking
Imports Telerik.Windows.Documents.Flow.Model
Imports Telerik.WinControls.Export
Imports System.Net.Mail
Imports Telerik.ReportViewer.WinForms

Partial Public Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' Shows RadGridView17 and fills it from Mitgliedsbeitraege, bound through
    ''' MitgliedsbeitraegeBindingSource.
    ''' </summary>
    Private Sub RadMenuItem8_Click(sender As Object, e As EventArgs) Handles RadMenuItem8.Click

        Dim strSql As String
        Dim strAutoSave As String
        ' These objects are created anew on every click, so no adapter or data set carries over
        ' from the view shown before.
        Dim oAdapter As New Devart.Data.MySql.MySqlDataAdapter
        Dim oDataSet As New DataSet
        Dim oDataTable As New DataTable
        Dim oCommandBuilder As New Devart.Data.MySql.MySqlCommandBuilder


        ' Only one content control is made visible. This block must list the same controls in all
        ' three handlers, or an old view can stay on screen under the new one.
        RadGridView1.Visible = False
        RadPanel2.Visible = False
        RadPanel3.Visible = False
        RadGridView17.Visible = True
        RadGridView18.Visible = False
        RadGridView19.Visible = False
        RadGridView3.Visible = False
        RadGridView4.Visible = False
        SplitContainer1.Visible = False
        RadPanel9.Visible = False
        RadGridView2.Visible = False

        MainForm1.LastMenuItem1 = 8

        ' oleConn1 is a form-level field shared by every handler here, so it is cleared before
        ' this load.
        oleConn1 = Nothing
        strAutoSave = ""

        ' With an empty contact ID, every row of the table is loaded without a filter.
        If RadTextBox22.Text = "" Then
            strSql = "SELECT * FROM Mitgliedsbeitraege "
        Else
            ' Backslashes are doubled and then single quotes are doubled before the ID goes into
            ' the quoted literal. For example, O'B\1 becomes O''B\\1.
            strSql = "SELECT * FROM Mitgliedsbeitraege Where KontaktID='" + RadTextBox22.Text.Replace("\", "\\").Replace("'", "''") + "'"
        End If

        oDBClasses.Load_RadDatagridMySql(strSql, RadGridView17, oDataTable, oDataSet, oleConn1, oAdapter, strAutoSave, oCommandBuilder, MitgliedsbeitraegeBindingSource)

        ' Only the clicked item gets a silver background and black text. The other seven items (1,
        ' 2, 3, 6, 7, 9, 10) go back to transparent with white text, so adding a menu item means
        ' editing every handler.
        RadMenuItem6.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem6.ForeColor = Color.White
        RadMenuItem7.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem7.ForeColor = Color.White
        RadMenuItem3.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem3.ForeColor = Color.White
        RadMenuItem9.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem9.ForeColor = Color.White
        RadMenuItem10.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem10.ForeColor = Color.White

        RadMenuItem8.FillPrimitive.BackColor = Color.Silver
        RadMenuItem8.ForeColor = Color.Black

        RadMenuItem2.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem2.ForeColor = Color.White
        RadMenuItem1.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem1.ForeColor = Color.White

        ' The freshly loaded grid is left with no row selected or current.
        RadGridView17.ClearSelection()
        RadGridView17.CurrentRow = Nothing

    End Sub

    ''' <summary>
    ''' Works the same way as RadMenuItem8_Click, but for the Ausbildung table, RadGridView18 and
    ''' item number 9.
    ''' </summary>
    Private Sub RadMenuItem9_Click(sender As Object, e As EventArgs) Handles RadMenuItem9.Click
        Dim strSql As String
        Dim strAutoSave As String
        Dim oAdapter As New Devart.Data.MySql.MySqlDataAdapter
        Dim oDataSet As New DataSet
        Dim oDataTable As New DataTable
        Dim oCommandBuilder As New Devart.Data.MySql.MySqlCommandBuilder


        RadGridView1.Visible = False
        RadPanel2.Visible = False
        RadPanel3.Visible = False
        RadGridView17.Visible = False
        RadGridView18.Visible = True
        RadGridView19.Visible = False
        RadGridView3.Visible = False
        RadGridView4.Visible = False
        SplitContainer1.Visible = False
        RadPanel9.Visible = False
        RadGridView2.Visible = False

        MainForm1.LastMenuItem1 = 9

        oleConn1 = Nothing
        strAutoSave = ""

        If RadTextBox22.Text = "" Then
            strSql = "SELECT * FROM Ausbildung"
        Else
            ' Uses the same two-step escaping as the Mitgliedsbeitraege query.
            strSql = "SELECT * FROM Ausbildung Where KontaktID='" + RadTextBox22.Text.Replace("\", "\\").Replace("'", "''") + "'"
        End If

        oDBClasses.Load_RadDatagridMySql(strSql, RadGridView18, oDataTable, oDataSet, oleConn1, oAdapter, strAutoSave, oCommandBuilder, AusbildungBindingSource)

        RadMenuItem6.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem6.ForeColor = Color.White
        RadMenuItem7.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem7.ForeColor = Color.White
        RadMenuItem8.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem8.ForeColor = Color.White
        RadMenuItem3.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem3.ForeColor = Color.White
        RadMenuItem10.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem10.ForeColor = Color.White

        ' Item 9 becomes the highlighted entry, and item 8 is reset along with the rest.
        RadMenuItem9.FillPrimitive.BackColor = Color.Silver
        RadMenuItem9.ForeColor = Color.Black

        RadMenuItem2.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem2.ForeColor = Color.White
        RadMenuItem1.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem1.ForeColor = Color.White

        RadGridView18.ClearSelection()
        RadGridView18.CurrentRow = Nothing

    End Sub

    ''' <summary>
    ''' Unlike the other two handlers, this one loads nothing without a contact ID. Its rows come
    ''' sorted by RENR, highest first.
    ''' </summary>
    Private Sub RadMenuItem10_Click(sender As Object, e As EventArgs) Handles RadMenuItem10.Click

        Dim strSql As String
        Dim strAutoSave As String
        Dim oAdapter As New Devart.Data.MySql.MySqlDataAdapter
        Dim oDataSet As New DataSet
        Dim oDataTable As New DataTable
        Dim oCommandBuilder As New Devart.Data.MySql.MySqlCommandBuilder


        RadGridView1.Visible = False
        RadPanel2.Visible = False
        RadPanel3.Visible = False
        RadGridView17.Visible = False
        RadGridView18.Visible = False
        RadGridView19.Visible = True
        RadGridView3.Visible = False
        RadGridView4.Visible = False
        SplitContainer1.Visible = False
        RadPanel9.Visible = False
        RadGridView2.Visible = False


        MainForm1.LastMenuItem1 = 10

        oleConn1 = Nothing
        strAutoSave = ""

        ' Without a contact ID nothing is loaded, and the grid is emptied so it shows no rows
        ' from before.
        If RadTextBox22.Text = "" Then
            RadGridView19.DataSource = Nothing
        Else
            ' The trailing ORDER BY is part of the string handed to InvoiceListQuery, which may
            ' rewrite it.
            strSql = "SELECT * FROM Rechnungsliste Where KontaktID='" + RadTextBox22.Text.Replace("\", "\\").Replace("'", "''") + "' ORDER BY RENR DESC "

            ' The returned string replaces strSql entirely, and that string is what the loader
            ' runs.
            strSql = Report5OutputEnvironment.InvoiceListQuery(strSql)


            oDBClasses.Load_RadDatagridMySql(strSql, RadGridView19, oDataTable, oDataSet, oleConn1, oAdapter, strAutoSave, oCommandBuilder, RechnungslisteBindingSource)
        End If

        RadMenuItem6.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem6.ForeColor = Color.White
        RadMenuItem7.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem7.ForeColor = Color.White
        RadMenuItem8.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem8.ForeColor = Color.White
        RadMenuItem9.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem9.ForeColor = Color.White
        RadMenuItem3.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem3.ForeColor = Color.White

        ' Item 10 is highlighted whether or not a contact ID was given.
        RadMenuItem10.FillPrimitive.BackColor = Color.Silver
        RadMenuItem10.ForeColor = Color.Black

        RadMenuItem2.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem2.ForeColor = Color.White
        RadMenuItem1.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem1.ForeColor = Color.White

        ' This also runs after DataSource was set to Nothing, when it simply leaves the empty grid
        ' with no current row.
        RadGridView19.ClearSelection()
        RadGridView19.CurrentRow = Nothing


    End Sub

End Class
