' Switches the contact form between three views, membership fees, training and the invoice list,
' each opened by a click on its menu item. Every handler hides the other grids and panels and
' shows its own grid. It records its menu number in MainForm1.LastMenuItem1 and resets the shared
' oleConn1 before loading. Rows come from oDBClasses.Load_RadDatagridMySql, which receives newly
' created local adapter, builder, table and set objects plus the view's own binding source,
' filtered by the contact ID in RadTextBox22. Afterwards the clicked menu item is painted silver
' with black text, the others transparent with white text, and the grid is left with no row
' selected.
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Styles
Imports Telerik.WinControls.UI
Imports Telerik
Imports System.Drawing.Printing
Imports Devart.Data.MySql
Imports Telerik.Licensing
Imports Telerik.WinControls.Primitives
Imports System.Data.Common
Imports Telerik.Reporting.Processing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Spire.Doc
Imports Spire.Doc.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices.ComTypes


Partial Public Class Kontaktsingle
    Inherits Telerik.WinControls.UI.RadForm


#Region "Declarations"


#End Region


    ''' <summary>
    ''' Shows membership fee rows in RadGridView17. With an empty contact ID box the whole
    ''' Mitgliedsbeitraege table is loaded; otherwise only rows whose KontaktID equals the box text.
    ''' </summary>
    Private Sub RadMenuItem8_Click(sender As Object, e As EventArgs) Handles RadMenuItem8.Click
        Dim strSQL, SearchString As String
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim OleCmdBuilder As New MySqlCommandBuilder
        Dim OleDa As New MySqlDataAdapter


        ' Only RadGridView17 stays visible. The same block is repeated in each handler, so a new
        ' view needs its visibility line added to every one of them.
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
        ' The stored value is this menu item's own number: 8 here, 9 and 10 in the sibling
        ' handlers.
        MainForm1.LastMenuItem1 = 8

        ' The shared connection field is cleared before it is handed to the loader, which gets it
        ' along with the adapter, builder, table and set created fresh at the top of this handler.
        oleConn1 = Nothing

        SearchString = ""
        If RadTextBox22.Text = "" Then
            strSQL = "SELECT * FROM Mitgliedsbeitraege "
        Else
            ' The box text is placed inside the quoted literal with backslashes and single quotes
            ' each doubled, so O'Brien becomes O''Brien and a\b becomes a\\b.
            strSQL = "SELECT * FROM Mitgliedsbeitraege Where KontaktID='" & RadTextBox22.Text.Replace("\", "\\").Replace("'", "''") & "'"
        End If

        oDBClasses.Load_RadDatagridMySql(strSQL, RadGridView17, dt, ds, oleConn1, OleDa, SearchString, OleCmdBuilder, MitgliedsbeitraegeBindingSource)


        ' Menu highlighting: every item is set transparent with white text except RadMenuItem8,
        ' which is set silver with black text.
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

        ' Clearing both the selection and the current row leaves the freshly loaded grid with no
        ' row marked.
        RadGridView17.ClearSelection()
        RadGridView17.CurrentRow = Nothing

    End Sub

    ''' <summary>
    ''' Follows the same sequence as the membership handler, but for the Ausbildung table,
    ''' RadGridView18, AusbildungBindingSource and menu number 9.
    ''' </summary>
    Private Sub RadMenuItem9_Click(sender As Object, e As EventArgs) Handles RadMenuItem9.Click
        Dim strSQL, SearchString As String
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim OleCmdBuilder As New MySqlCommandBuilder
        Dim OleDa As New MySqlDataAdapter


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

        SearchString = ""
        If RadTextBox22.Text = "" Then
            strSQL = "SELECT * FROM Ausbildung"
        Else
            ' The contact ID is escaped in the same way as in the membership query.
            strSQL = "SELECT * FROM Ausbildung Where KontaktID='" & RadTextBox22.Text.Replace("\", "\\").Replace("'", "''") & "'"
        End If

        oDBClasses.Load_RadDatagridMySql(strSQL, RadGridView18, dt, ds, oleConn1, OleDa, SearchString, OleCmdBuilder, AusbildungBindingSource)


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
        ' Here RadMenuItem9 is the one painted silver with black text.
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
    ''' Invoice list view in RadGridView19. Unlike the other two handlers, it never loads the
    ''' unfiltered table: an empty contact ID only clears the grid.
    ''' </summary>
    Private Sub RadMenuItem10_Click(sender As Object, e As EventArgs) Handles RadMenuItem10.Click
        Dim strSQL, SearchString As String
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim OleCmdBuilder As New MySqlCommandBuilder
        Dim OleDa As New MySqlDataAdapter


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

        SearchString = ""
        If RadTextBox22.Text = "" Then
            ' Without a contact ID nothing is loaded, and the grid is emptied so it shows no rows
            ' from before.
            RadGridView19.DataSource = Nothing
        Else
            ' Rows are sorted by RENR descending, so the largest RENR value comes first.
            strSQL = "SELECT * FROM Rechnungsliste Where KontaktID='" & RadTextBox22.Text.Replace("\", "\\").Replace("'", "''") & "' ORDER BY RENR DESC "
            ' The finished statement is passed through Report5OutputEnvironment.InvoiceListQuery,
            ' and its return value is what reaches the loader.
            strSQL = Report5OutputEnvironment.InvoiceListQuery(strSQL)

            oDBClasses.Load_RadDatagridMySql(strSQL, RadGridView19, dt, ds, oleConn1, OleDa, SearchString, OleCmdBuilder, RechnungslisteBindingSource)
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
        RadMenuItem10.FillPrimitive.BackColor = Color.Silver
        RadMenuItem10.ForeColor = Color.Black
        RadMenuItem2.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem2.ForeColor = Color.White
        RadMenuItem1.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem1.ForeColor = Color.White
        ' Only this view also sets the grid's back colour and lets its table element size itself
        ' automatically.
        RadGridView19.BackColor = Color.Silver
        RadGridView19.TableElement.AutoSize = True


        ' The selection is cleared on both branches, including when the data source was just set
        ' to Nothing.
        RadGridView19.ClearSelection()
        RadGridView19.CurrentRow = Nothing

    End Sub


End Class
