Imports Microsoft.VisualBasic
Imports System
Imports System.Timers
Imports System.Data
Imports System.Windows.Forms
Imports System.Net.Mail
Imports Devart.Data.MySql
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Docking
Imports Telerik.WinControls.ChartView
Imports Telerik.ReportViewer
Imports Telerik.Reporting
Imports Telerik.WinControls
Imports Telerik.Charting
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.Data

Partial Public Class Kontaktsingle
    Inherits Telerik.WinControls.UI.RadForm

#Region "Declaration"


#End Region

    Private Sub RadGridView1_CellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView1.CellClick
        ' CType throws InvalidCastException if anything other than a GridCellElement raises the
        ' event.
        Dim cell = CType(sender, GridCellElement)
        ' Adds the current contact to a course when the new-row line of RadGridView1 is clicked.
        ' Clicks on ordinary rows do nothing here. The course is chosen by its number and inserted
        ' as a Veranstaltungsteilnehmer row, and then the grid is reloaded from
        ' Veranstaltungsteilnehmerabfrage.
        Dim daInsert As MySqlDataAdapter = New MySqlDataAdapter()
        Dim oDataSet_Insert As DataSet = New DataSet()


        Dim dtGrid As DataTable = New DataTable()
        Dim dtautoinc As DataTable = New DataTable()
        Dim commandBuilderInsert As MySqlCommandBuilder = New MySqlCommandBuilder()
        If TypeOf cell.RowElement Is GridNewRowElement Then

            Dim sql As String
            Dim dg_Results As String
            Dim str_Kliste As String = ""


            Dim strinput As String = ""
            Dim titleinput As String = "Bitte die Kurs-Nr. auswählen:"
            Dim myinput As String
            Dim strKursID As String
            ' The DialogResult is ignored. Only the text written back into strinput decides what
            ' happens next.
            Dim dlgResult As DialogResult = InputBoxFilter.ShowDialog("Kurs-Nr.", titleinput, "", strinput, True)
            myinput = strinput
            ' An empty entry, including a dialog closed without typing, stops before any database
            ' access.
            If myinput = "" Then
                RadMessageBox.Show("Kurs-Nr. nicht eingegeben!", "Information")
                Exit Sub
            End If

            ' The input is trimmed, and backslashes and single quotes are doubled before it goes
            ' into the quoted SQL literal, so "a'b" becomes 'a''b'. The lookup returns the course
            ' id, and an empty result is taken to mean no such course number exists.
            strKursID = oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & Replace(Replace(Trim(myinput), "\", "\\"), "'", "''") & "'", "id")
            If strKursID = "" Then
                RadMessageBox.Show("Kurs-Nr. " & myinput & " existiert nicht!", "Information")
                Exit Sub
            End If

            dtGrid = New DataTable()
            str_Kliste = ""
            ' The new row starts with RENR 0 and a NULL Teilnahmebesch_am. The handlers below
            ' treat RENR "0" as a row without an invoice number. The registration date is the
            ' first ten characters of Now() as text, converted by Datum_english. strKursID goes
            ' into the statement unquoted.
            sql = "INSERT Veranstaltungsteilnehmer (KontaktID, VeranstaltungsID, Anmeldedatum, Teilnahmebesch_am, RENR) VALUES(" & MainForm1.KontaktNr & "," & strKursID & ",'" & oDBClasses.Datum_english(Strings.Left(Now(), 10)) & "', Null, 0)"


            ' A non-empty return is an error text. It is shown, and the grid is not reloaded.
            dg_Results = oDBClasses.ExecSQLSQLMySql(sql)
            If dg_Results <> "" Then
                RadMessageBox.Show(dg_Results, "Information")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' oleConn1 is cleared before it is passed to Load_RadDatagridMySql for the reload.
            oleConn1 = Nothing

            str_Kliste = ""
            dtGrid = New DataTable()
            ' The reload filters by the contact id typed in RadTextBox22, escaped the same way as
            ' the course number, with the newest registration first.
            sql = "SELECT * FROM Veranstaltungsteilnehmerabfrage Where KontaktID='" & Replace(Replace(Trim(RadTextBox22.Text), "\", "\\"), "'", "''") & "' ORDER BY Anmeldedatum DESC "

            oDBClasses.Load_RadDatagridMySql(sql, RadGridView1, dtGrid, oDataSet_Insert, oleConn1, daInsert, str_Kliste, commandBuilderInsert, VeranstaltungsteilnehmerabfrageBindingSource2)

            RadGridView1.Refresh()
            'Insert
        End If

    End Sub

    ''' <summary>
    ''' Calls Autospeichern and then shows the confirmation once it returns. Nothing here checks its
    ''' outcome.
    ''' </summary>
    Private Sub CommandBarButton2_Click(sender As Object, e As EventArgs) Handles CommandBarButton2.Click
        Call Autospeichern()
        RadMessageBox.Show("Ihre Änderungen wurden gespeichert!", "Information")
    End Sub


    ''' <summary>
    ''' Cells of the new-row line cannot be edited, so participants are added only through the
    ''' insert in CellClick.
    ''' </summary>
    Private Sub RadGridView1_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles RadGridView1.CellBeginEdit
        If TypeOf e.Row Is GridViewNewRowInfo Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the invoice, registration or attendance report, or the course edit dialog, depending
    ''' on which command column of RadGridView1 was clicked. The cell value serves as the row id for
    ''' RENR lookups and as the current number for the reports.
    ''' </summary>
    Private Sub RadGridView1_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView1.CommandCellClick
        Dim sql As String
        Dim str_Kliste As String

        Dim daInsert As MySqlDataAdapter = New MySqlDataAdapter()
        Dim oDataSet_Insert As DataSet = New DataSet()

        Dim dtGrid As DataTable = New DataTable()
        Dim commandBuilderInsert As MySqlCommandBuilder = New MySqlCommandBuilder()
        ' Clickcount is the same counter the RadGridView3 and RadGridView4 command handlers use.
        ' Only a click that brings it to 1 acts, every path that acts leaves it at 1, and the next
        ' command click in any of these grids only resets it.
        Clickcount = Clickcount + 1
        If Clickcount = 1 Then


            ' Both numbers take the clicked value before the column is checked, so they change for
            ' every command column.
            MainForm1.AktReNr = e.Value.ToString
            MainForm1.AktANr = e.Value.ToString
            ' All six print flags are cleared first. Each report branch below then sets exactly
            ' one of them before its report opens.
            MainForm1.VA_RPrint = False
            MainForm1.VA_RPrint_Blanko = False
            MainForm1.VA_AnPrint = False
            MainForm1.VA_AnPrint_Blanko = False
            MainForm1.VA_TNPrint = False
            MainForm1.VA_TNPrint_Blanko = False

            If e.Column.HeaderText = "RE" Then
                ' RENR "0" means the participation has no invoice yet. The handler then returns
                ' without a message and leaves Clickcount at 1.
                If oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "id", e.Value.ToString, "RENR") = "0" Then

                    Exit Sub
                End If

                Dim myinput As String = ""
                Dim titleinput As String = "Briefbogen"
                Dim questioninput As String = "Soll die Rechnung mit Briefbogen gedruckt/anzeigt werden?"
                Dim myinput2 As String
                ' UCase makes "j" and "J" equal. Any other answer, including an empty one, selects
                ' the letterhead-free variant in the Else branch.
                Dim dlgResult As DialogResult = JNInputBox.ShowDialog(titleinput, questioninput, "", myinput, True)
                myinput2 = myinput


                If UCase(myinput2) = "J" Then
                    MainForm1.VA_RPrint = True
                    MainForm1.VA_RPrint_Blanko = False
                    MainForm1.VA_AnPrint = False
                    MainForm1.VA_AnPrint_Blanko = False
                    MainForm1.VA_TNPrint = False
                    MainForm1.VA_TNPrint_Blanko = False

                    ' For ASH and PELDATEC, AktReNr is replaced by the row's RENR before
                    ' RechnungenASH_Report opens. Every other value opens RechnungenVA_Report,
                    ' with AktReNr still holding the clicked value.
                    If MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Then
                        MainForm1.AktReNr = oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "id", e.Value.ToString, "RENR")
                        RechnungenASH_Report.ShowDialog()
                    Else
                        RechnungenVA_Report.ShowDialog()
                    End If
                Else
                    ' Any answer other than J sets only the _Blanko flag, and the same report
                    ' choice as above follows.
                    MainForm1.VA_RPrint = False
                    MainForm1.VA_RPrint_Blanko = True
                    MainForm1.VA_AnPrint = False
                    MainForm1.VA_AnPrint_Blanko = False
                    MainForm1.VA_TNPrint = False
                    MainForm1.VA_TNPrint_Blanko = False

                    If MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Then
                        MainForm1.AktReNr = oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "id", e.Value.ToString, "RENR")
                        RechnungenASH_Report.ShowDialog()
                    Else
                        RechnungenVA_Report.ShowDialog()
                    End If
                End If
                'Rechnung anzeigen

            ElseIf e.Column.HeaderText = "AN" Then
                'Anmeldung anzeigen
                Dim myinput As String = ""
                ' The registration follows the same yes/no pattern with the VA_AnPrint flags and
                ' opens AN_Report whichever answer is given.
                Dim titleinput As String = "Briefbogen"
                Dim questioninput As String = "Soll die Anmeldnung mit Briefbogen gedruckt/anzeigt werden?"
                Dim myinput2 As String
                Dim dlgResult As DialogResult = JNInputBox.ShowDialog(titleinput, questioninput, "", myinput, True)
                myinput2 = myinput
                If UCase(myinput2) = "J" Then
                    MainForm1.VA_RPrint = False
                    MainForm1.VA_RPrint_Blanko = False
                    MainForm1.VA_AnPrint = True
                    MainForm1.VA_AnPrint_Blanko = False
                    MainForm1.VA_TNPrint = False
                    MainForm1.VA_TNPrint_Blanko = False
                    AN_Report.ShowDialog()
                Else
                    MainForm1.VA_RPrint = False
                    MainForm1.VA_RPrint_Blanko = False
                    MainForm1.VA_AnPrint = False
                    MainForm1.VA_AnPrint_Blanko = True
                    MainForm1.VA_TNPrint = False
                    MainForm1.VA_TNPrint_Blanko = False
                    AN_Report.ShowDialog()
                End If

            ElseIf e.Column.HeaderText = "TN" Then
                'TN-Bescheinigung anzeigen
                Dim myinput As String = ""
                ' Attendance certificates use the VA_TNPrint flags and open TN_Report whichever
                ' answer is given.
                Dim titleinput As String = "Briefbogen"
                Dim questioninput As String = "Soll die Teilnahmebescheinigung mit Briefbogen gedruckt/anzeigt werden?"
                Dim myinput2 As String
                Dim dlgResult As DialogResult = JNInputBox.ShowDialog(titleinput, questioninput, "", myinput, True)
                myinput2 = myinput
                If UCase(myinput2) = "J" Then
                    MainForm1.VA_RPrint = False
                    MainForm1.VA_RPrint_Blanko = False
                    MainForm1.VA_AnPrint = False
                    MainForm1.VA_AnPrint_Blanko = False
                    MainForm1.VA_TNPrint = True
                    MainForm1.VA_TNPrint_Blanko = False
                    TN_Report.ShowDialog()
                Else
                    MainForm1.VA_RPrint = False
                    MainForm1.VA_RPrint_Blanko = False
                    MainForm1.VA_AnPrint = False
                    MainForm1.VA_AnPrint_Blanko = False
                    MainForm1.VA_TNPrint = False
                    MainForm1.VA_TNPrint_Blanko = True
                    TN_Report.ShowDialog()
                End If

            ElseIf e.Column.HeaderText = "Ändern" Then
                'VA ändern
                If oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "id", e.Value.ToString, "RENR") = "0" Then
                    ' A row with RENR "0" opens VA_Erfassung only after the user confirms with J
                    ' that an invoice should be created. A row that already has a number opens it
                    ' directly.
                    Dim myinput As String = ""
                    Dim titleinput As String = "Teilnahmerechnung"
                    Dim questioninput As String = "Soll eine Rechnung für die Teilnahme an der Veranstaltung erzeugt werden?"
                    Dim myinput2 As String
                    Dim dlgResult As DialogResult = JNInputBox.ShowDialog(titleinput, questioninput, "", myinput, True)
                    myinput2 = myinput
                    If UCase(myinput2) = "J" Then
                        VA_Erfassung.ShowDialog()
                    End If
                Else
                    VA_Erfassung.ShowDialog()
                End If


                ' The grid is reloaded after the "Ändern" branch whether or not VA_Erfassung was
                ' shown.
                sql = "Select * FROM Veranstaltungsteilnehmerabfrage Where KontaktID='" & Replace(Replace(Trim(RadTextBox22.Text), "\", "\\"), "'", "''") & "' ORDER BY Anmeldedatum DESC "
                str_Kliste = ""


                oDBClasses.Load_RadDatagridMySql(sql, RadGridView1, dtGrid, oDataSet_Insert, oleConn1, daInsert, str_Kliste, commandBuilderInsert, VeranstaltungsteilnehmerabfrageBindingSource2)
                RadGridView1.Refresh()

            Else

            End If
        Else
            ' Reached when Clickcount was already 1. The click is swallowed and the counter
            ' returns to 0.
            Clickcount = 0
        End If

    End Sub


    ''' <summary>
    ''' Only "Remove" is intercepted here, and other collection changes go through. The RadGridView3
    ''' and RadGridView4 handlers, by contrast, cancel every change.
    ''' </summary>
    Private Sub RadGridView1_RowsChanging(sender As Object, e As GridViewCollectionChangingEventArgs) Handles RadGridView1.RowsChanging
        If e.Action.ToString = "Remove" Then

            ' The first selected row, not the row carried in e, decides what is checked and
            ' deleted. A NULL RENR gives "" through ToString, which blocks deletion.
            If RadGridView1.SelectedRows(0).Cells("RENR").Value.ToString = "" Then
                RadMessageBox.Show("Nummer nicht vorhanden. Datensatz kann nicht gelöscht werden!", "Information")
                e.Cancel = True
                Exit Sub
            End If

            Dim myinput As String = ""
            Dim titleinput As String = "Löschen bestätigen"
            Dim questioninput As String = "Soll die Nummer " & RadGridView1.SelectedRows(0).Cells("RENR").Value.ToString & " wirklich gelöscht werden?"
            Dim myinput2 As String
            Dim dlgResult As DialogResult = JNInputBox.ShowDialog(titleinput, questioninput, "", myinput, True)
            myinput2 = myinput
            If UCase(myinput2) = "J" Then
                ' id and RENR go into the statement unquoted, and both must match. The row is
                ' deleted only if its RENR in the database still equals the grid value.
                Dim sqldelete As String = "DELETE From Veranstaltungsteilnehmer WHERE id=" & RadGridView1.SelectedRows(0).Cells("id").Value.ToString & " AND RENR=" & RadGridView1.SelectedRows(0).Cells("RENR").Value.ToString

                Dim dg_ResultsErr As String = oDBClasses.ExecSQLSQLMySql(sqldelete)
                If dg_ResultsErr <> "" Then
                    RadMessageBox.Show(dg_ResultsErr, "Information")
                    e.Cancel = True
                    Exit Sub
                End If
                ' Load changes to datagrid.
                e.Cancel = True
                ' e.Cancel stays True even after a successful delete, so the grid never removes
                ' the row itself. What it shows afterwards depends on the click handler of
                ' RadMenuItem6.
                RadMenuItem6.PerformClick()

            Else
                ' Any answer other than J cancels the removal.
                e.Cancel = True
            End If
        End If

    End Sub

End Class
