' Handles clicks on the command cells of a contact's course-registration grid, and deletions from
' that grid. A click either prints one of three documents for the registration (invoice,
' registration form or participation certificate) or opens the registration editor and then
' reloads the grid. Print choices reach the report forms through shared flags and numbers on
' PeldaTec.MainForm1, so each branch sets all of them before calling ShowDialog. A row deletion
' runs a DELETE against the database after a yes/no prompt, and the grid's own removal is always
' cancelled.
Option Strict On
Imports Telerik.WinControls.UI
Imports Telerik.WinControls

Partial Public Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' The clicked column's HeaderText picks the action. The cell value is used as the registration
    ''' id for lookups in Veranstaltungsteilnehmerabfrage.
    ''' </summary>
    Private Sub RadGridView1_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView1.CommandCellClick


        ' These fresh adapter, data set, table and command builder objects are used only by the
        ' grid reload at the end of the "Ändern" branch.
        Dim oDbAdapter2 As New Devart.Data.MySql.MySqlDataAdapter
        Dim oDataSet2 As New DataSet
        Dim oDataTable2 As New DataTable
        Dim oCommandBuilder2 As New Devart.Data.MySql.MySqlCommandBuilder

        ' A click is handled only when it brings Clickcount to 1, and the next click resets the
        ' counter to 0. Starting from 0, clicks 1, 3 and 5 act, while clicks 2, 4 and 6 do
        ' nothing.
        Clickcount = Clickcount + 1

        If Clickcount = 1 Then

            '***Rechnungsdruck (im Report muss man noch festlegen ob die Rechnung zur Ansicht, zum Druck oder als E-mail versand wird)      
            PeldaTec.MainForm1.AktReNr = e.Value.ToString
            ' Both current numbers start as the cell value. The ASH/PELDATEC invoice path later
            ' replaces AktReNr with the real invoice number.
            PeldaTec.MainForm1.AktANr = e.Value.ToString

            ' All six VA flags are cleared first, so no flag left over from an earlier print stays
            ' set when a branch turns on exactly one of them.
            PeldaTec.MainForm1.VA_RPrint = False
            PeldaTec.MainForm1.VA_RPrint_Blanko = False
            PeldaTec.MainForm1.VA_AnPrint = False
            PeldaTec.MainForm1.VA_AnPrint_Blanko = False
            PeldaTec.MainForm1.VA_TNPrint = False
            PeldaTec.MainForm1.VA_TNPrint_Blanko = False

            If e.Column.HeaderText = "RE" Then
                ' A RENR of "0" means the registration has no invoice, so the click does nothing.
                If oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "id", e.Value.ToString, "RENR") = "0" Then
                    Exit Sub
                End If
                Dim MsgT As String
                Dim MsgI As String
                Dim MsgA As DialogResult
                Dim MsgE As String
                MsgT = ""
                MsgI = "Soll die Rechnung mit Briefbogen gedruckt/anzeigt werden?"
                ' The answer is read back from MsgT, not from the returned DialogResult. Only "J"
                ' (in either case, through UCase) selects letterhead, and any other answer,
                ' including an empty one, selects the blank variant.
                MsgA = JNInputBox.ShowDialog("Briefbogen", MsgI, "", MsgT, True)
                MsgE = MsgT
                If UCase(MsgE) = "J" Then

                    PeldaTec.MainForm1.VA_RPrint = True
                    PeldaTec.MainForm1.VA_RPrint_Blanko = False
                    PeldaTec.MainForm1.VA_AnPrint = False
                    PeldaTec.MainForm1.VA_AnPrint_Blanko = False
                    PeldaTec.MainForm1.VA_TNPrint = False
                    PeldaTec.MainForm1.VA_TNPrint_Blanko = False

                    ' For these two license names the report also gets the RPrint/LPrint flags and
                    ' the real invoice number. Other licenses open RechnungenVA_Report while
                    ' AktReNr still holds the cell value.
                    If PeldaTec.MainForm1.Lizname = "ASH" Or PeldaTec.MainForm1.Lizname = "PELDATEC" Then

                        PeldaTec.MainForm1.RPrint = True
                        PeldaTec.MainForm1.RPrint_Blanko = False
                        PeldaTec.MainForm1.LPrint = False
                        PeldaTec.MainForm1.LPrint_Blanko = False

                        ' This looks up RENR for the clicked id, so AktReNr becomes the invoice
                        ' number rather than the row id.
                        PeldaTec.MainForm1.AktReNr = oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "id", e.Value.ToString, "RENR")
                        RechnungenASH_Report.ShowDialog()
                    Else
                        RechnungenVA_Report.ShowDialog()
                    End If
                Else

                    ' The blank variant picks the same report per license as the letterhead
                    ' branch; only the Blanko flags differ.
                    PeldaTec.MainForm1.VA_RPrint = False
                    PeldaTec.MainForm1.VA_RPrint_Blanko = True
                    PeldaTec.MainForm1.VA_AnPrint = False
                    PeldaTec.MainForm1.VA_AnPrint_Blanko = False
                    PeldaTec.MainForm1.VA_TNPrint = False
                    PeldaTec.MainForm1.VA_TNPrint_Blanko = False

                    If PeldaTec.MainForm1.Lizname = "ASH" Or PeldaTec.MainForm1.Lizname = "PELDATEC" Then
                        PeldaTec.MainForm1.RPrint = False
                        PeldaTec.MainForm1.RPrint_Blanko = True
                        PeldaTec.MainForm1.LPrint = False
                        PeldaTec.MainForm1.LPrint_Blanko = False

                        PeldaTec.MainForm1.AktReNr = oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "id", e.Value.ToString, "RENR")
                        RechnungenASH_Report.ShowDialog()
                    Else
                        RechnungenVA_Report.ShowDialog()
                    End If

                End If

            ElseIf e.Column.HeaderText = "AN" Then

                Dim MsgT As String
                Dim MsgI As String
                Dim MsgA As DialogResult
                Dim MsgE As String
                MsgT = ""
                MsgI = "Soll die Anmeldnung mit Briefbogen gedruckt/anzeigt werden?"
                MsgA = JNInputBox.ShowDialog("Briefbogen", MsgI, "", MsgT, True)
                MsgE = MsgT
                ' Both branches open the same AN_Report; only the VA_AnPrint / VA_AnPrint_Blanko
                ' pair differs.
                If UCase(MsgE) = "J" Then

                    PeldaTec.MainForm1.VA_RPrint = False
                    PeldaTec.MainForm1.VA_RPrint_Blanko = False
                    PeldaTec.MainForm1.VA_AnPrint = True
                    PeldaTec.MainForm1.VA_AnPrint_Blanko = False
                    PeldaTec.MainForm1.VA_TNPrint = False
                    PeldaTec.MainForm1.VA_TNPrint_Blanko = False

                    AN_Report.ShowDialog()
                Else

                    PeldaTec.MainForm1.VA_RPrint = False
                    PeldaTec.MainForm1.VA_RPrint_Blanko = False
                    PeldaTec.MainForm1.VA_AnPrint = False
                    PeldaTec.MainForm1.VA_AnPrint_Blanko = True
                    PeldaTec.MainForm1.VA_TNPrint = False
                    PeldaTec.MainForm1.VA_TNPrint_Blanko = False

                    AN_Report.ShowDialog()
                End If

            ElseIf e.Column.HeaderText = "TN" Then

                Dim MsgT As String
                Dim MsgI As String
                Dim MsgA As DialogResult
                Dim MsgE As String
                MsgT = ""
                MsgI = "Soll die Teilnahmebescheinigung mit Briefbogen gedruckt/anzeigt werden?"
                MsgA = JNInputBox.ShowDialog("Briefbogen", MsgI, "", MsgT, True)
                MsgE = MsgT
                ' As with AN, both branches open TN_Report and differ only in the VA_TNPrint pair.
                If UCase(MsgE) = "J" Then

                    PeldaTec.MainForm1.VA_RPrint = False
                    PeldaTec.MainForm1.VA_RPrint_Blanko = False
                    PeldaTec.MainForm1.VA_AnPrint = False
                    PeldaTec.MainForm1.VA_AnPrint_Blanko = False
                    PeldaTec.MainForm1.VA_TNPrint = True
                    PeldaTec.MainForm1.VA_TNPrint_Blanko = False

                    TN_Report.ShowDialog()
                Else

                    PeldaTec.MainForm1.VA_RPrint = False
                    PeldaTec.MainForm1.VA_RPrint_Blanko = False
                    PeldaTec.MainForm1.VA_AnPrint = False
                    PeldaTec.MainForm1.VA_AnPrint_Blanko = False
                    PeldaTec.MainForm1.VA_TNPrint = False
                    PeldaTec.MainForm1.VA_TNPrint_Blanko = True

                    TN_Report.ShowDialog()
                End If

            ElseIf e.Column.HeaderText = "Ändern" Then
                ' If the registration has no invoice, the editor opens only after the user
                ' confirms that an invoice should be created. If it has one, the editor opens
                ' directly.
                If oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "id", e.Value.ToString, "RENR") = "0" Then

                    Dim MsgT As String
                    Dim MsgI As String
                    Dim MsgA As DialogResult
                    Dim MsgE As String
                    MsgT = ""
                    MsgI = "Soll eine Rechnung für die Teilnahme an der Veranstaltung erzeugt werden?"
                    MsgA = JNInputBox.ShowDialog("Teilnahmerechnung", MsgI, "", MsgT, True)
                    MsgE = MsgT
                    If UCase(MsgE) = "J" Then
                        VA_Erfassung.ShowDialog()
                    End If
                Else
                    VA_Erfassung.ShowDialog()
                End If

                '*******letzten Eintrag suchen, markieren und anzeigen:
                Dim SQL3 As String
                Dim strReturn As String
                ' This reloads every registration of the contact in RadTextBox22, newest
                ' Anmeldedatum first, so the latest entry sits at the top. Backslashes and single
                ' quotes are doubled to keep the text inside the MySQL string literal.
                SQL3 = "Select * FROM Veranstaltungsteilnehmerabfrage Where KontaktID='" & Replace(Replace(RadTextBox22.Text, "\", "\\"), "'", "''") & "' ORDER BY Anmeldedatum DESC "
                strReturn = ""

                ' The reload runs even when the user declined the prompt and the editor never
                ' opened.
                oDBClasses.Load_RadDatagridMySql(SQL3, RadGridView1, oDataTable2, oDataSet2, oleConn1, oDbAdapter2, strReturn, oCommandBuilder2, VeranstaltungsteilnehmerabfrageBindingSource1)

                RadGridView1.Refresh()

            End If

        Else

            ' The second click of each pair only resets the counter.
            Clickcount = 0

        End If


    End Sub

    ''' <summary>
    ''' Intercepts the grid's own row removal. The database delete is done here, and the grid
    ''' removal is cancelled in every outcome: refusal, failure or success.
    ''' </summary>
    Private Sub RadGridView1_RowsChanging(sender As Object, e As Telerik.WinControls.UI.GridViewCollectionChangingEventArgs) Handles RadGridView1.RowsChanging
        Dim SQL3 As String
        Dim strReturn As String
        ' Action is compared by its enum name, so any other collection change passes through
        ' untouched.
        If e.Action.ToString = "Remove" Then
            ' Both this check and the delete read the first selected row. An empty RENR blocks the
            ' delete before the user is even asked.
            If CType(RadGridView1.SelectedRows(0).Cells("RENR").Value, System.String) = "" Then

                RadMessageBox.Show("Nummer nicht vorhanden. Datensatz kann nicht gelöscht werden!", "Information")
                e.Cancel = True
                Exit Sub
            End If
            Dim MsgT As String
            Dim MsgI As String
            Dim MsgA As DialogResult
            Dim MsgE As String
            MsgT = ""
            MsgI = "Soll die Nummer " & CType(RadGridView1.SelectedRows(0).Cells("RENR").Value, System.String) & " wirklich gelöscht werden?"
            ' As above, the answer comes back in MsgT and only "J" confirms.
            MsgA = JNInputBox.ShowDialog("Löschen bestätigen", MsgI, "", MsgT, True)
            MsgE = MsgT

            If UCase(MsgE) = "J" Then


                ' This removes the selected Veranstaltungsteilnehmer row by its ID, so rows of
                ' other registrations with the same RENR (such as "0" for no invoice) stay.
                SQL3 = "DELETE From Veranstaltungsteilnehmer WHERE ID=" & CType(RadGridView1.SelectedRows(0).Cells("ID").Value, System.String) & " AND RENR='" & Replace(Replace(CType(RadGridView1.SelectedRows(0).Cells("RENR").Value, System.String), "\", "\\"), "'", "''") & "'"

                ' An empty return means the statement succeeded, and any other text is shown to
                ' the user as the error.
                strReturn = oDBClasses.ExecSQLSQLMySql(SQL3)

                If strReturn <> "" Then
                    Telerik.WinControls.RadMessageBox.Show(strReturn, "Information")
                    e.Cancel = True
                    Exit Sub
                Else

                    ' The removal is cancelled even after a successful delete, so the grid never
                    ' drops the row itself. RadMenuItem6's click handler runs instead.
                    e.Cancel = True

                    RadMenuItem6.PerformClick()


                End If
            Else
                ' Any answer other than "J" keeps the row in both the grid and the database.
                e.Cancel = True
            End If

        End If

    End Sub

End Class
