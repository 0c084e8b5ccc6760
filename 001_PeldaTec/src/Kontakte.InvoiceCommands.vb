' Handles two actions on the contact form: command-button clicks in the contact's document list
' grid, and the menu item that switches to the bank-data view. A grid click stores the clicked
' quote or invoice number and the four print flags on MainForm1. It then asks whether to print
' with letterhead and opens a report dialog chosen by the licence name. Afterwards it reloads the
' Rechnungsliste rows for the contact whose ID is in RadTextBox22. All MainForm1 values are set
' before any dialog opens, and every grid load goes through oDBClasses.Load_RadDatagridMySql with
' freshly created adapter, dataset and table objects.
Imports Telerik.WinControls.UI
Imports Devart.Data.MySql

Partial Public Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Dispatches on the clicked column's header text. RE prints an invoice, LS or AN print a
    ''' delivery note or quote, Ändern opens the invoice editor and Dupl. duplicates the entry. Any
    ''' other header does nothing. Most branches finish by reloading RadGridView19 so the list shows
    ''' the result.
    ''' </summary>
    Private Sub RadGridView19_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView19.CommandCellClick
        Dim sql As String, Filter As String
        Dim myReader As MySqlDataReader
        Dim oAdapter As MySqlDataAdapter = New MySqlDataAdapter()
        Dim oDs As DataSet = New DataSet()
        Dim oTable As DataTable = New DataTable()
        Dim cmdbuilder As New MySqlCommandBuilder
        Dim MSG1, MSG2 As String
        Dim SelectedDruckausgabe As String = String.Empty

        ' With Clickcount starting at 0, the first event raises it to 1 and acts. The next event
        ' raises it to 2 and falls to the Else, which resets it to 0. So only every other event
        ' does any work.
        Clickcount += 1
        If Clickcount = 1 Then


            ' For these four licences the number format decides the document type. In every other
            ' licence both numbers get the clicked value.
            If UCase(MainForm1.Lizname) = "RENVEREL" Or UCase(MainForm1.Lizname) = "BDPFAKT" Or UCase(MainForm1.Lizname) = "ASH" Or UCase(MainForm1.Lizname) = "PELDATEC" Then
                ' Characters 3 and 4 of the value mark a quote. For example, "2400123" gives "00",
                ' so it is stored as aktANr and aktReNr becomes "0". "2412345" gives "12" and is
                ' stored as an invoice number instead.
                If Mid(e.Value.ToString, 3, 2) = "00" Then
                    MainForm1.aktANr = e.Value.ToString
                    MainForm1.aktReNr = "0"
                Else
                    MainForm1.aktReNr = e.Value.ToString
                    MainForm1.aktANr = "0"
                End If
            Else
                MainForm1.aktReNr = e.Value.ToString
                MainForm1.aktANr = e.Value.ToString


            End If

            ' All four print flags are cleared first, so each later branch starts from a known
            ' state before it sets exactly one flag to True.
            MainForm1.RPrint = False
            MainForm1.RPrint_Blanko = False
            MainForm1.LPrint = False
            MainForm1.LPrint_Blanko = False
            If e.Column.HeaderText = "RE" Then
                MSG1 = ""
                MSG2 = "Soll die Rechnung mit Briefbogen gedruckt/anzeigt werden?"
                ' Inside the RE branch this holds whenever DocumentOutputChoice is enabled for the
                ' login. Otherwise the plain yes/no box below is used.
                If (e.Column.HeaderText = "RE" OrElse e.Column.HeaderText = "AN") AndAlso DocumentOutputChoice.IsEnabledForCurrentLogin() Then
                    ' TryChoose delivers the choice through SelectedDruckausgabe. When it returns
                    ' False, the list is reloaded and the handler exits without setting any print
                    ' flag or opening a report.
                    If DocumentOutputChoice.TryChoose(Me, e.Column.HeaderText, RadTextBox22.Text, SelectedDruckausgabe) Then
                    Else
                        sql = "SELECT * FROM Rechnungsliste Where KontaktID=" & SqlTextLiteral(RadTextBox22.Text) & " ORDER BY RENR DESC "
                        sql = Report5OutputEnvironment.InvoiceListQuery(sql)
                        Filter = ""
                        Call oDBClasses.Load_RadDatagridMySql(sql, RadGridView19, oTable, oDs, oleConn1, oAdapter, Filter, cmdbuilder, RechnungslisteBindingSource)
                        RadGridView19.Refresh()
                        Exit Sub
                    End If
                Else
                    ' SelectedDruckausgabe takes the value of MSG1 after the dialog closes; the
                    ' dialog's return value itself is not used.
                    Dim result = JNInputBox.ShowDialog("Briefbogen", MSG2, "", MSG1, True)
                    SelectedDruckausgabe = MSG1
                End If


                ' Only "J" in any letter case selects letterhead printing (RPrint). Every other
                ' answer, including an empty one, falls to the Else and prints blank
                ' (RPrint_Blanko).
                If UCase(SelectedDruckausgabe) = "J" Then
                    MainForm1.RPrint = True
                    MainForm1.RPrint_Blanko = False
                    MainForm1.LPrint = False
                    MainForm1.LPrint_Blanko = False
                    ' These licence tests compare exactly, unlike the UCase test above. A name
                    ' that differs only in case reaches the TORSATEC report.
                    If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then

                        RechnungenRENVEREL_Report.ShowDialog()
                        ' After the report dialog closes, the contact's list is reloaded. Clearing
                        ' the selection and current row afterwards leaves no row highlighted.
                        sql = "SELECT * FROM Rechnungsliste Where KontaktID=" & SqlTextLiteral(RadTextBox22.Text) & " ORDER BY RENR DESC "
                        sql = Report5OutputEnvironment.InvoiceListQuery(sql)
                        Filter = ""
                        Call oDBClasses.Load_RadDatagridMySql(sql, RadGridView19, oTable, oDs, oleConn1, oAdapter, Filter, cmdbuilder, RechnungslisteBindingSource)
                        RadGridView19.ClearSelection()
                        RadGridView19.CurrentRow = Nothing
                        RadGridView19.Refresh()
                    Else
                        If MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Then

                            ' ASH and PELDATEC open different report dialogs but share the same
                            ' reload that follows.
                            If MainForm1.Lizname = "ASH" Then
                                RechnungenASH_Report.ShowDialog()

                            End If
                            If MainForm1.Lizname = "PELDATEC" Then
                                RechnungenRENVEREL_Report.ShowDialog()

                            End If

                            sql = "SELECT * FROM Rechnungsliste Where KontaktID=" & SqlTextLiteral(RadTextBox22.Text) & " ORDER BY RENR DESC "
                            sql = Report5OutputEnvironment.InvoiceListQuery(sql)
                            Filter = ""
                            Call oDBClasses.Load_RadDatagridMySql(sql, RadGridView19, oTable, oDs, oleConn1, oAdapter, Filter, cmdbuilder, RechnungslisteBindingSource)
                            RadGridView19.ClearSelection()
                            RadGridView19.CurrentRow = Nothing

                            RadGridView19.Refresh()
                        Else
                            ' Licences outside the named ones open the TORSATEC report, and the
                            ' list is not reloaded afterwards.
                            RechnungenTORSATEC_Report.ShowDialog()

                        End If

                    End If

                Else
                    ' The blank-paper path mirrors the letterhead path above. It uses the same
                    ' licence routing and reloads, and differs only in which flag is True.
                    MainForm1.RPrint_Blanko = True
                    MainForm1.RPrint = False
                    MainForm1.LPrint = False
                    MainForm1.LPrint_Blanko = False
                    If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
                        RechnungenRENVEREL_Report.ShowDialog()
                        sql = "SELECT * FROM Rechnungsliste Where KontaktID=" & SqlTextLiteral(RadTextBox22.Text) & " ORDER BY RENR DESC "
                        sql = Report5OutputEnvironment.InvoiceListQuery(sql)
                        Filter = ""
                        Call oDBClasses.Load_RadDatagridMySql(sql, RadGridView19, oTable, oDs, oleConn1, oAdapter, Filter, cmdbuilder, RechnungslisteBindingSource)
                        RadGridView19.ClearSelection()
                        RadGridView19.CurrentRow = Nothing

                        RadGridView19.Refresh()
                    Else
                        If MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Then
                            If MainForm1.Lizname = "ASH" Then
                                RechnungenASH_Report.ShowDialog()

                            End If
                            If MainForm1.Lizname = "PELDATEC" Then
                                RechnungenRENVEREL_Report.ShowDialog()

                            End If

                            sql = "SELECT * FROM Rechnungsliste Where KontaktID=" & SqlTextLiteral(RadTextBox22.Text) & " ORDER BY RENR DESC "
                            sql = Report5OutputEnvironment.InvoiceListQuery(sql)
                            Filter = ""
                            Call oDBClasses.Load_RadDatagridMySql(sql, RadGridView19, oTable, oDs, oleConn1, oAdapter, Filter, cmdbuilder, RechnungslisteBindingSource)
                            RadGridView19.ClearSelection()
                            RadGridView19.CurrentRow = Nothing

                            RadGridView19.Refresh()
                        Else
                            RechnungenTORSATEC_Report.ShowDialog()

                        End If
                    End If
                End If
            Else
                ' Delivery notes and quotes share one path and use the LPrint flags rather than
                ' the RPrint ones. Only the prompt text differs between them.
                If e.Column.HeaderText = "LS" Or e.Column.HeaderText = "AN" Then
                    MSG1 = ""
                    MSG2 = ""
                    If e.Column.HeaderText = "LS" Then
                        MSG2 = "Soll der Lieferschein mit Briefbogen gedruckt/anzeigt werden?"
                    End If
                    If e.Column.HeaderText = "AN" Then
                        MSG2 = "Soll das Angebot mit Briefbogen gedruckt/anzeigt werden?"
                    End If
                    ' Only AN can take the DocumentOutputChoice path here. LS always shows the
                    ' yes/no box.
                    If (e.Column.HeaderText = "RE" OrElse e.Column.HeaderText = "AN") AndAlso DocumentOutputChoice.IsEnabledForCurrentLogin() Then
                        If DocumentOutputChoice.TryChoose(Me, e.Column.HeaderText, RadTextBox22.Text, SelectedDruckausgabe) Then
                        Else
                            ' A cancelled choice reloads the list and leaves without printing,
                            ' exactly as in the invoice branch.
                            sql = "SELECT * FROM Rechnungsliste Where KontaktID=" & SqlTextLiteral(RadTextBox22.Text) & " ORDER BY RENR DESC "
                            sql = Report5OutputEnvironment.InvoiceListQuery(sql)
                            Filter = ""
                            Call oDBClasses.Load_RadDatagridMySql(sql, RadGridView19, oTable, oDs, oleConn1, oAdapter, Filter, cmdbuilder, RechnungslisteBindingSource)
                            RadGridView19.Refresh()
                            Exit Sub
                        End If
                    Else
                        Dim result = JNInputBox.ShowDialog("Briefbogen", MSG2, "", MSG1, True)
                        SelectedDruckausgabe = MSG1
                    End If


                    ' As with invoices, "J" in any case means letterhead (LPrint), and any other
                    ' answer means blank (LPrint_Blanko).
                    If UCase(SelectedDruckausgabe) = "J" Then
                        MainForm1.LPrint = True
                        MainForm1.LPrint_Blanko = False
                        MainForm1.RPrint_Blanko = False
                        MainForm1.RPrint = False
                        ' Unlike the invoice branch, ASH is not listed here, so its delivery notes
                        ' and quotes use the TORSATEC report.
                        If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Or MainForm1.Lizname = "PELDATEC" Then
                            RechnungenRENVEREL_Report.ShowDialog()
                            sql = "SELECT * FROM Rechnungsliste Where KontaktID=" & SqlTextLiteral(RadTextBox22.Text) & " ORDER BY RENR DESC "
                            sql = Report5OutputEnvironment.InvoiceListQuery(sql)
                            Filter = ""
                            Call oDBClasses.Load_RadDatagridMySql(sql, RadGridView19, oTable, oDs, oleConn1, oAdapter, Filter, cmdbuilder, RechnungslisteBindingSource)
                            RadGridView19.ClearSelection()
                            RadGridView19.CurrentRow = Nothing

                            RadGridView19.Refresh()
                        Else
                            RechnungenTORSATEC_Report.ShowDialog()
                        End If
                    Else
                        ' Blank output for delivery notes and quotes uses the same licence routing
                        ' as the letterhead case.
                        MainForm1.LPrint_Blanko = True
                        MainForm1.LPrint = False
                        MainForm1.RPrint_Blanko = False
                        MainForm1.RPrint = False
                        If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Or MainForm1.Lizname = "PELDATEC" Then
                            RechnungenRENVEREL_Report.ShowDialog()
                            sql = "SELECT * FROM Rechnungsliste Where KontaktID=" & SqlTextLiteral(RadTextBox22.Text) & " ORDER BY RENR DESC "
                            sql = Report5OutputEnvironment.InvoiceListQuery(sql)
                            Filter = ""
                            Call oDBClasses.Load_RadDatagridMySql(sql, RadGridView19, oTable, oDs, oleConn1, oAdapter, Filter, cmdbuilder, RechnungslisteBindingSource)
                            RadGridView19.ClearSelection()
                            RadGridView19.CurrentRow = Nothing

                            RadGridView19.Refresh()
                        Else
                            RechnungenTORSATEC_Report.ShowDialog()
                        End If
                    End If
                Else


                    ' Rechnungserfassung is shown modally, so the reload runs only after the
                    ' editor closes and can pick up its changes.
                    If e.Column.HeaderText = "Ändern" Then
                        Rechnungserfassung.ShowDialog()

                        sql = "SELECT * FROM Rechnungsliste Where KontaktID=" & SqlTextLiteral(RadTextBox22.Text) & " ORDER BY RENR DESC "
                        sql = Report5OutputEnvironment.InvoiceListQuery(sql)
                        Filter = ""
                        Call oDBClasses.Load_RadDatagridMySql(sql, RadGridView19, oTable, oDs, oleConn1, oAdapter, Filter, cmdbuilder, RechnungslisteBindingSource)
                        RadGridView19.Refresh()
                    Else
                        ' After Duplizieren finishes, the list is reloaded so the new entry
                        ' appears. Because of the descending RENR sort, a higher number shows at
                        ' the top.
                        If e.Column.HeaderText = "Dupl." Then
                            Call Duplizieren()
                            sql = "SELECT * FROM Rechnungsliste Where KontaktID=" & SqlTextLiteral(RadTextBox22.Text) & " ORDER BY RENR DESC "
                            sql = Report5OutputEnvironment.InvoiceListQuery(sql)
                            Filter = ""
                            Call oDBClasses.Load_RadDatagridMySql(sql, RadGridView19, oTable, oDs, oleConn1, oAdapter, Filter, cmdbuilder, RechnungslisteBindingSource)
                            RadGridView19.Refresh()
                        Else

                        End If
                    End If
                End If
            End If
        Else
            ' This event is swallowed, and the counter returns to 0 so the next event acts again.
            Clickcount = 0
        End If
    End Sub

    ''' <summary>
    ''' Switches the form to the bank-data view and fills RadGridView3 from the Bankdaten table.
    ''' </summary>
    Private Sub RadMenuItem1_Click(sender As Object, e As EventArgs) Handles RadMenuItem1.Click
        Dim sql As String, Filter As String
        Dim myReader As MySqlDataReader
        Dim oAdapter As MySqlDataAdapter = New MySqlDataAdapter()
        Dim oDs As DataSet = New DataSet()
        Dim oTable As DataTable = New DataTable()
        Dim cmdbuilder As New MySqlCommandBuilder


        ' Only RadGridView3 stays visible. Every other grid, panel and the split container are
        ' hidden so views do not overlap.
        RadGridView1.Visible = False
        RadPanel2.Visible = False
        RadPanel3.Visible = False
        RadGridView17.Visible = False
        RadGridView18.Visible = False
        RadGridView19.Visible = False
        RadGridView3.Visible = True
        RadGridView4.Visible = False
        SplitContainer1.Visible = False
        RadPanel9.Visible = False
        RadGridView2.Visible = False
        ' MainForm1.LastMenuItem1 records that the bank-data view was the last one shown.
        MainForm1.LastMenuItem1 = 1

        ' oleConn1 is set to Nothing before it is passed to the loader along with the other fresh
        ' objects.
        oleConn1 = Nothing
        Filter = ""
        ' With no contact ID in RadTextBox22, every Bankdaten row is loaded. Otherwise the rows
        ' are limited to that contact through SqlTextLiteral.
        If RadTextBox22.Text = "" Then
            sql = "SELECT * FROM Bankdaten "
        Else
            sql = "SELECT * FROM Bankdaten Where KontaktID=" & SqlTextLiteral(RadTextBox22.Text)
        End If
        Call oDBClasses.Load_RadDatagridMySql(sql, RadGridView3, oTable, oDs, oleConn1, oAdapter, Filter, cmdbuilder, BankdatenBindingSource)


        ' The active menu item is drawn silver with black text, and each of the other menu items
        ' gets a transparent background with white text.
        RadMenuItem6.FillPrimitive.BackColor = Color.Transparent 'KURZ
        RadMenuItem6.ForeColor = Color.White
        RadMenuItem7.FillPrimitive.BackColor = Color.Transparent 'Langtext
        RadMenuItem7.ForeColor = Color.White
        RadMenuItem8.FillPrimitive.BackColor = Color.Transparent 'Angebotsdaten
        RadMenuItem8.ForeColor = Color.White
        RadMenuItem9.FillPrimitive.BackColor = Color.Transparent 'LS/Rechnungsanschr
        RadMenuItem9.ForeColor = Color.White
        RadMenuItem10.FillPrimitive.BackColor = Color.Transparent 'Rechnungsliste
        RadMenuItem10.ForeColor = Color.White
        RadMenuItem1.FillPrimitive.BackColor = Color.Silver 'Bankdaten
        RadMenuItem1.ForeColor = Color.Black
        RadMenuItem2.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem2.ForeColor = Color.White
        RadMenuItem3.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem3.ForeColor = Color.White

        ' Clearing the selection and current row after loading leaves no bank row selected.
        RadGridView3.ClearSelection()
        RadGridView3.CurrentRow = Nothing



    End Sub


End Class
