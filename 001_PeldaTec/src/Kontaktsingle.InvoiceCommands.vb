' Handles the invoice list commands on the contact form and its bank data menu item. A command
' cell click in RadGridView19 files the clicked number in MainForm1 as an invoice or offer number
' and sets exactly one of four print flags. It then opens the report, edit or duplicate action for
' that column and usually reloads the contact's rows from Rechnungsliste. Every query takes the
' contact ID from RadTextBox22. The shared Clickcount field decides whether a click acts at all.
Imports Devart.Data.MySql
Imports Telerik.WinControls.UI

Partial Public Class Kontaktsingle
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Dispatches on the clicked column's header text: RE prints invoices, LS and AN print delivery
    ''' notes and offers, Ändern opens the entry form and Dupl. duplicates. Each of these reads the
    ''' document number that the first step stores in MainForm1.
    ''' </summary>
    Private Sub RadGridView19_CommandCellClick(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView19.CommandCellClick
        Dim SQLString As String
        Dim Suchtext As String
        Dim DBDa As New MySqlDataAdapter
        Dim Ds As New DataSet
        Dim DT As New DataTable
        Dim DBCB As New MySqlCommandBuilder
        Dim PrintHead As String
        Dim JN As String
        Dim DlgResult As DialogResult

        ' Holds the letterhead answer from either DocumentOutputChoice or JNInputBox. Only "J", in
        ' any case, selects the letterhead variant. An empty or any other answer falls through to
        ' the blank-paper variant.
        Dim dLookup As String = String.Empty

        ' Clickcount alternates between acting and resetting. From 0 it becomes 1 and the click is
        ' handled. The next event makes it 2, which reaches Case Else, resets it to 0 and does
        ' nothing else. So only every other command cell event runs an action.
        Clickcount = Clickcount + 1
        Select Case Clickcount
            Case 1
                Select Case UCase(MainForm1.Lizname)
                    Case "RENVEREL", "BDPFAKT", "ASH", "PELDATEC"
                        ' Characters 3 and 4 of the cell value mark an offer for these licences.
                        ' For example, "2400123" gives "00" and is stored as offer number with
                        ' AktReNr "0". "2412345" gives "12" and is stored as invoice number with
                        ' AktANr "0".
                        If Mid(e.Value.ToString(), 3, 2) = "00" Then
                            MainForm1.AktANr = e.Value.ToString()
                            MainForm1.AktReNr = "0"
                        Else
                            MainForm1.AktReNr = e.Value.ToString()
                            MainForm1.AktANr = "0"

                        End If
                    Case Else
                        MainForm1.AktReNr = e.Value.ToString()
                        MainForm1.AktANr = e.Value.ToString() 'TORSATEC, Kunde und Ang. sind identisch
                End Select

                ' All four flags are cleared first, so each branch below leaves exactly one of
                ' them True before its dialog opens.
                MainForm1.RPrint = False
                MainForm1.RPrint_Blanko = False
                MainForm1.LPrint = False
                MainForm1.LPrint_Blanko = False

                'Briefbögen
                If e.Column.HeaderText = "RE" Then

                    PrintHead = ""
                    JN = "Soll die Rechnung mit Briefbogen gedruckt/anzeigt werden?"
                    ' Inside the RE branch the header test is always true, so only the login
                    ' setting decides between the output chooser and the yes/no box.
                    If (e.Column.HeaderText = "RE" OrElse e.Column.HeaderText = "AN") _
                            AndAlso DocumentOutputChoice.IsEnabledForCurrentLogin() Then
                        ' If the chooser returns False, the list is reloaded and the handler exits
                        ' without opening any report.
                        If Not DocumentOutputChoice.TryChoose(Me, e.Column.HeaderText, RadTextBox22.Text, dLookup) Then
                            SQLString = "SELECT * FROM Rechnungsliste Where KontaktID=" & Val(RadTextBox22.Text) & " ORDER BY RENR DESC "
                            SQLString = Report5OutputEnvironment.InvoiceListQuery(SQLString)
                            Suchtext = ""
                            oDBClasses.Load_RadDatagridMySql(SQLString, RadGridView19, DT, Ds, oleConn1, DBDa, Suchtext, DBCB, RechnungslisteBindingSource)
                            RadGridView19.Refresh()
                            Exit Sub
                        End If
                    Else
                        ' The answer is read back from PrintHead into dLookup, so both paths feed
                        ' the same "J" test below.
                        DlgResult = JNInputBox.ShowDialog("Briefbogen", JN, "", PrintHead, True)
                        dLookup = PrintHead
                    End If
                    ' "J" selects the letterhead invoice flag RPrint. The Else branch sets
                    ' RPrint_Blanko instead.
                    If UCase(dLookup) = "J" Then
                        MainForm1.RPrint = True
                        MainForm1.RPrint_Blanko = False
                        MainForm1.LPrint = False
                        MainForm1.LPrint_Blanko = False
                        ' These licence comparisons use Lizname as stored, while the Select above
                        ' compared its upper-cased form.
                        If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
                            RechnungenRENVEREL_Report.ShowDialog()

                            ' Refreshes the list after the report dialog closes, newest invoice
                            ' numbers first. Val turns the text box into a number, or 0 if it
                            ' isn't numeric, before it is joined into the SQL. The text then
                            ' passes through InvoiceListQuery before loading.
                            SQLString = "SELECT * FROM Rechnungsliste Where KontaktID=" & Val(RadTextBox22.Text) & " ORDER BY RENR DESC "
                            SQLString = Report5OutputEnvironment.InvoiceListQuery(SQLString)
                            Suchtext = ""
                            oDBClasses.Load_RadDatagridMySql(SQLString, RadGridView19, DT, Ds, oleConn1, DBDa, Suchtext, DBCB, RechnungslisteBindingSource)
                            ' Clearing the selection and current row leaves no row active after
                            ' the reload.
                            RadGridView19.ClearSelection()
                            RadGridView19.CurrentRow = Nothing
                            RadGridView19.Refresh()

                        Else
                            ' PELDATEC uses the RENVEREL invoice report and ASH has its own.
                            If MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Then
                                If MainForm1.Lizname = "ASH" Then RechnungenASH_Report.ShowDialog()
                                If MainForm1.Lizname = "PELDATEC" Then RechnungenRENVEREL_Report.ShowDialog()
                                SQLString = "SELECT * FROM Rechnungsliste Where KontaktID=" & Val(RadTextBox22.Text) & " ORDER BY RENR DESC "
                                SQLString = Report5OutputEnvironment.InvoiceListQuery(SQLString)
                                Suchtext = ""
                                oDBClasses.Load_RadDatagridMySql(SQLString, RadGridView19, DT, Ds, oleConn1, DBDa, Suchtext, DBCB, RechnungslisteBindingSource)
                                RadGridView19.ClearSelection()
                                RadGridView19.CurrentRow = Nothing
                                RadGridView19.Refresh()

                            Else

                                ' This path opens the TORSATEC report and does not reload the list
                                ' afterwards.
                                RechnungenTORSATEC_Report.ShowDialog()

                            End If

                        End If

                    Else

                        ' Blank-paper invoice path. The report choice per licence mirrors the
                        ' letterhead path above.
                        MainForm1.RPrint_Blanko = True
                        MainForm1.RPrint = False
                        MainForm1.LPrint = False
                        MainForm1.LPrint_Blanko = False
                        If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
                            RechnungenRENVEREL_Report.ShowDialog()

                            SQLString = "SELECT * FROM Rechnungsliste Where KontaktID=" & Val(RadTextBox22.Text) & " ORDER BY RENR DESC "
                            SQLString = Report5OutputEnvironment.InvoiceListQuery(SQLString)
                            Suchtext = ""
                            oDBClasses.Load_RadDatagridMySql(SQLString, RadGridView19, DT, Ds, oleConn1, DBDa, Suchtext, DBCB, RechnungslisteBindingSource)
                            RadGridView19.ClearSelection()
                            RadGridView19.CurrentRow = Nothing
                            RadGridView19.Refresh()

                        Else
                            If MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Then
                                If MainForm1.Lizname = "ASH" Then RechnungenASH_Report.ShowDialog()
                                If MainForm1.Lizname = "PELDATEC" Then RechnungenRENVEREL_Report.ShowDialog()
                                SQLString = "SELECT * FROM Rechnungsliste Where KontaktID=" & Val(RadTextBox22.Text) & " ORDER BY RENR DESC "
                                SQLString = Report5OutputEnvironment.InvoiceListQuery(SQLString)
                                Suchtext = ""
                                oDBClasses.Load_RadDatagridMySql(SQLString, RadGridView19, DT, Ds, oleConn1, DBDa, Suchtext, DBCB, RechnungslisteBindingSource)
                                RadGridView19.ClearSelection()
                                RadGridView19.CurrentRow = Nothing
                                RadGridView19.Refresh()

                            Else

                                RechnungenTORSATEC_Report.ShowDialog()

                            End If

                        End If

                    End If

                ElseIf e.Column.HeaderText = "LS" Or e.Column.HeaderText = "AN" Then
                    PrintHead = ""
                    JN = ""
                    ' Only one of these two assignments applies, chosen by the header. JN stays
                    ' empty for no other case, because this branch is reached only for LS or AN.
                    If e.Column.HeaderText = "LS" Then JN = "Soll der Lieferschein mit Briefbogen gedruckt/anzeigt werden?"
                    If e.Column.HeaderText = "AN" Then JN = "Soll das Angebot mit Briefbogen gedruckt/anzeigt werden?"
                    ' For LS this test fails, so delivery notes always ask through JNInputBox.
                    ' Only AN can use the output chooser.
                    If (e.Column.HeaderText = "RE" OrElse e.Column.HeaderText = "AN") _
                            AndAlso DocumentOutputChoice.IsEnabledForCurrentLogin() Then
                        If Not DocumentOutputChoice.TryChoose(Me, e.Column.HeaderText, RadTextBox22.Text, dLookup) Then
                            SQLString = "SELECT * FROM Rechnungsliste Where KontaktID=" & Val(RadTextBox22.Text) & " ORDER BY RENR DESC "
                            SQLString = Report5OutputEnvironment.InvoiceListQuery(SQLString)
                            Suchtext = ""
                            oDBClasses.Load_RadDatagridMySql(SQLString, RadGridView19, DT, Ds, oleConn1, DBDa, Suchtext, DBCB, RechnungslisteBindingSource)
                            RadGridView19.Refresh()
                            Exit Sub
                        End If
                    Else
                        DlgResult = JNInputBox.ShowDialog("Briefbogen", JN, "", PrintHead, True)
                        dLookup = PrintHead
                    End If
                    ' Delivery notes and offers share the LPrint flags; "J" sets LPrint, anything
                    ' else sets LPrint_Blanko.
                    If UCase(dLookup) = "J" Then
                        MainForm1.LPrint = True
                        MainForm1.LPrint_Blanko = False
                        MainForm1.RPrint_Blanko = False
                        MainForm1.RPrint = False
                        ' For delivery notes and offers, ASH is not listed here, so it gets the
                        ' TORSATEC report, unlike for invoices.
                        If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Or MainForm1.Lizname = "PELDATEC" Then
                            RechnungenRENVEREL_Report.ShowDialog()

                            SQLString = "SELECT * FROM Rechnungsliste Where KontaktID=" & Val(RadTextBox22.Text) & " ORDER BY RENR DESC "
                            SQLString = Report5OutputEnvironment.InvoiceListQuery(SQLString)
                            Suchtext = ""
                            oDBClasses.Load_RadDatagridMySql(SQLString, RadGridView19, DT, Ds, oleConn1, DBDa, Suchtext, DBCB, RechnungslisteBindingSource)
                            RadGridView19.ClearSelection()
                            RadGridView19.CurrentRow = Nothing
                            RadGridView19.Refresh()
                        Else

                            ' As with invoices, the TORSATEC report path skips the list reload.
                            RechnungenTORSATEC_Report.ShowDialog()
                        End If

                    Else
                        MainForm1.LPrint_Blanko = True
                        MainForm1.LPrint = False
                        MainForm1.RPrint_Blanko = False
                        MainForm1.RPrint = False
                        If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Or MainForm1.Lizname = "PELDATEC" Then
                            RechnungenRENVEREL_Report.ShowDialog()

                            SQLString = "SELECT * FROM Rechnungsliste Where KontaktID=" & Val(RadTextBox22.Text) & " ORDER BY RENR DESC "
                            SQLString = Report5OutputEnvironment.InvoiceListQuery(SQLString)
                            Suchtext = ""
                            oDBClasses.Load_RadDatagridMySql(SQLString, RadGridView19, DT, Ds, oleConn1, DBDa, Suchtext, DBCB, RechnungslisteBindingSource)
                            RadGridView19.ClearSelection()
                            RadGridView19.CurrentRow = Nothing
                            RadGridView19.Refresh()
                        Else

                            RechnungenTORSATEC_Report.ShowDialog()
                        End If
                    End If

                ElseIf e.Column.HeaderText = "Ändern" Then
                    ' The edit form opens after AktReNr and AktANr were stored above. The list is
                    ' reloaded afterwards, but the selection is not cleared here.
                    Rechnungserfassung.ShowDialog()

                    SQLString = "SELECT * FROM Rechnungsliste Where KontaktID=" & Val(RadTextBox22.Text) & " ORDER BY RENR DESC "
                    SQLString = Report5OutputEnvironment.InvoiceListQuery(SQLString)
                    Suchtext = ""
                    oDBClasses.Load_RadDatagridMySql(SQLString, RadGridView19, DT, Ds, oleConn1, DBDa, Suchtext, DBCB, RechnungslisteBindingSource)

                    RadGridView19.Refresh()

                ElseIf e.Column.HeaderText = "Dupl." Then

                    ' The list is reloaded after duplicating, so any new rows show up in the grid.
                    Duplizieren()

                    SQLString = "SELECT * FROM Rechnungsliste Where KontaktID=" & Val(RadTextBox22.Text) & " ORDER BY RENR DESC "
                    SQLString = Report5OutputEnvironment.InvoiceListQuery(SQLString)
                    Suchtext = ""
                    oDBClasses.Load_RadDatagridMySql(SQLString, RadGridView19, DT, Ds, oleConn1, DBDa, Suchtext, DBCB, RechnungslisteBindingSource)
                    RadGridView19.Refresh()
                Else

                End If

            ' Also reached for a click on a column with no action. A click like that still uses up
            ' one count, as does the resetting click itself.
            Case Else
                Clickcount = 0

        End Select
    End Sub


    ''' <summary>
    ''' Switches the contact form to the bank data view and loads the Bankdaten rows into
    ''' RadGridView3.
    ''' </summary>
    Private Sub RadMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadMenuItem1.Click
        Dim SQLString As String
        Dim Suchtext As String
        Dim DBDa As New MySqlDataAdapter
        Dim Ds As New DataSet
        Dim DT As New DataTable
        Dim DBCB As New MySqlCommandBuilder

        ' Only RadGridView3 stays visible; every other grid, panel and the split container is
        ' hidden.
        Me.RadGridView1.Visible = False
        Me.RadPanel2.Visible = False
        Me.RadPanel3.Visible = False
        Me.RadGridView17.Visible = False
        Me.RadGridView18.Visible = False
        Me.RadGridView19.Visible = False
        Me.RadGridView3.Visible = True
        Me.RadGridView4.Visible = False
        SplitContainer1.Visible = False
        Me.RadPanel9.Visible = False
        Me.RadGridView2.Visible = False
        ' Records which menu view was opened last.
        MainForm1.LastMenuItem1 = 1
        ' The connection field is cleared before the load helper runs.
        oleConn1 = Nothing

        Suchtext = ""
        ' With no contact ID all bank rows are loaded. Otherwise Val filters by the number, so a
        ' non-numeric entry such as "abc" queries KontaktID=0.
        If RadTextBox22.Text = "" Then
            SQLString = "SELECT * FROM Bankdaten "
        Else
            SQLString = "SELECT * FROM Bankdaten Where KontaktID=" & Val(RadTextBox22.Text)
        End If
        oDBClasses.Load_RadDatagridMySql(SQLString, RadGridView3, DT, Ds, oleConn1, DBDa, Suchtext, DBCB, BankdatenBindingSource)

        ' Marks RadMenuItem1 as the active entry: silver with black text, while the other listed
        ' items go transparent with white text.
        RadMenuItem6.FillPrimitive.BackColor = Drawing.Color.Transparent
        RadMenuItem6.ForeColor = Color.White
        RadMenuItem7.FillPrimitive.BackColor = Drawing.Color.Transparent
        RadMenuItem7.ForeColor = Color.White
        RadMenuItem8.FillPrimitive.BackColor = Drawing.Color.Transparent
        RadMenuItem8.ForeColor = Color.White
        RadMenuItem9.FillPrimitive.BackColor = Drawing.Color.Transparent
        RadMenuItem9.ForeColor = Color.White
        RadMenuItem10.FillPrimitive.BackColor = Drawing.Color.Transparent
        RadMenuItem10.ForeColor = Color.White
        RadMenuItem1.FillPrimitive.BackColor = Drawing.Color.Silver
        RadMenuItem1.ForeColor = Color.Black
        RadMenuItem2.FillPrimitive.BackColor = Drawing.Color.Transparent
        RadMenuItem2.ForeColor = Color.White
        RadMenuItem3.FillPrimitive.BackColor = Drawing.Color.Transparent
        RadMenuItem3.ForeColor = Color.White

        ' Leaves the freshly loaded bank grid with no selected or current row.
        RadGridView3.ClearSelection()
        RadGridView3.CurrentRow = Nothing
    End Sub

End Class
