Imports System.Data.Common
Imports System.Runtime.InteropServices
Imports sev.Lock
Imports Devart.Data.MySql
Imports System.Drawing.Printing

Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports Telerik.WinControls.UI.Localization

Partial Public Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub CommandBarButton10_Click(sender As Object, e As EventArgs) Handles CommandBarButton10.Click
        Dim strGruppe As String = ""
        Dim strText As String
        Dim r As DialogResult

        strText = "Bitte legen Sie die Filterbedingungen fest:"
        r = FilterBox.ShowDialog("Filter", strText, "", strGruppe, True)

        ' DFilter is assigned before the empty check, so cancelling or returning an empty
        ' condition also clears any earlier filter to "".
        MainForm1.DFilter = strGruppe

        If strGruppe = "" Then
            Exit Sub
        End If

        ' Each query variant yields id plus a display text KontaktCode for active or blocked
        ' contacts. Rows with a Firma lead with company data and business phone; the others lead
        ' with first name, name and private phone. Under TORSATEC, CuraPatNr is added in
        ' parentheses.
        If MainForm1.Lizname = "TORSATEC" Then
            strSQL4 = "Select id, " & "Case When Firma<>'' then " & "LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as CHAR)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Firma)),LTRIM_ORACLE(RTRIM_ORACLE(Firma_Zusatz)),LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_gesch,'/',Tel_priv)) " & "ELSE LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as char)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_priv,'/',Tel_gesch)) " &
                        "END AS KontaktCode From Kontaktliste " &
                        "Where (Status='aktiv' or Status ='gesperrt') AND " & MainForm1.DFilter & " " &
                        "ORDER BY id,Name,Vorname,Firma"
            ' For any Bereich other than ALLGEMEIN (compared upper-cased), the TORSATEC query is
            ' replaced by one limited to contacts whose sonstigedaten row names that Bereich as
            ' Landesverband or Arbeitskreis. The :Bereich placeholder is bound after the adapter
            ' is created.
            If UCase(MainForm1.Bereich) <> "ALLGEMEIN" Then

                strSQL4 = "Select id, " & "Case When Firma<>'' then " & "LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as CHAR)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Firma)),LTRIM_ORACLE(RTRIM_ORACLE(Firma_Zusatz)),LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_gesch,'/',Tel_priv)) " & "ELSE LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as char)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_priv,'/',Tel_gesch)) " &
                        "END AS KontaktCode From Kontaktliste " &
                        "Where (Status='aktiv' or Status ='gesperrt') AND " & MainForm1.DFilter & " " &
                        "And id IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER(:Bereich) OR Upper(sonstigedaten.Arbeitskreis)=UPPER(:Bereich))) " &
                        "ORDER BY id,Name,Vorname,Firma"

            End If


        Else
            strSQL4 = "Select id, " & "Case When Firma<>'' then " & "LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as CHAR)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Firma)),LTRIM_ORACLE(RTRIM_ORACLE(Firma_Zusatz)),LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'|',Plz,Ort,',',Adresse,Tel_gesch,'/',Tel_priv)) " & "ELSE LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as char)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'|',Plz,Ort,',',Adresse,Tel_priv,'/',Tel_gesch)) " &
                        "END AS KontaktCode From Kontaktliste " &
                        "Where (Status='aktiv' or Status ='gesperrt') AND " & MainForm1.DFilter & " " &
                        "ORDER BY id,Name,Vorname,Firma"

        End If

        ' Personal overrides whatever the branches above produced, including the Bereich
        ' restriction. It uses nested Concat and appends the name of the contact's Einrichtung,
        ' looked up per row through Angeh_EinrichtungID.
        If MainForm1.Personal = True Then
            strSQL4 = "Select id, " & "Case When Firma<>'' then " &
                      "LTRIM_ORACLE(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(RTRIM_ORACLE(cast(id as CHAR)),' - '),LTRIM_ORACLE(RTRIM_ORACLE(Firma))),' '),LTRIM_ORACLE(RTRIM_ORACLE(Vorname))),' '),LTRIM_ORACLE(RTRIM_ORACLE(NAME))),' ('),LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr))),')'),' / '),(Select Name from Einrichtung where ID = Kontaktliste.Angeh_EinrichtungID))) " &
                      "ELSE LTRIM_ORACLE(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(RTRIM_ORACLE(cast(id as char)),' - '),LTRIM_ORACLE(RTRIM_ORACLE(Vorname))),' '),LTRIM_ORACLE(RTRIM_ORACLE(NAME))),' ('),LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr))),')'),' / '),(Select Name from Einrichtung where ID = Kontaktliste.Angeh_EinrichtungID))) " &
                      "END AS KontaktCode From Kontaktliste " &
                      "Where (Status='aktiv' or Status ='gesperrt') AND " & MainForm1.DFilter & " " &
                      "ORDER BY id,Name,Vorname,Firma"
        End If

        ' The adapter gets only the connection string of oleConn1, not the connection object
        ' itself. The Bereich parameter is added only when the final text still contains :Bereich,
        ' which is the TORSATEC non-ALLGEMEIN case without Personal. Its value is trimmed and
        ' upper-cased.
        Dim da5222 As New MySqlDataAdapter(strSQL4, oleConn1.ConnectionString)
        If InStr(strSQL4, ":Bereich") > 0 Then
            da5222.SelectCommand.Parameters.AddWithValue("Bereich", Trim(UCase(MainForm1.Bereich)))
        End If
        Dim ds5222 As New DataSet
        da5222.Fill(ds5222)
        Dim dt5222 As New DataTable

        dt5222 = ds5222.Tables(0)

        ' With no matching rows, the filter is discarded and fil keeps its previous value, so no
        ' reload is triggered.
        If dt5222.Rows.Count = 0 Then

            RadMessageBox.Show("Abfrage ergibt 0 Datensätze. Korrigieren Sie die Auswahl!", "Information")
            MainForm1.DFilter = ""
            Exit Sub
        End If

        ' fil collects the id of every matching row, each trimmed and followed by a comma, inside
        ' an IN clause. PerformClick then runs CommandBarButton1's handler, which consumes fil and
        ' DFilter.
        fil = " id in ("
        For jk = 0 To (dt5222.Rows.Count - 1)
            fil = fil + Trim(dt5222.Rows(jk).Item("id").ToString) + ","

        Next
        fil = fil + ")"
        CommandBarButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Clears the stored filter condition and reloads through CommandBarButton1; fil is not touched
    ''' here.
    ''' </summary>
    Private Sub CommandBarButton11_Click(sender As Object, e As EventArgs) Handles CommandBarButton11.Click
        MainForm1.DFilter = ""
        CommandBarButton1.PerformClick()
    End Sub


    ''' <summary>
    ''' Fills a salutation into the Webseite field only while it is blank, so text already entered
    ''' is never overwritten. For example, Anr_Titel "Herr Dr." with Nachname "Beispiel" yields
    ''' "Sehr geehrter Herr Dr. Beispiel", and an empty Anr_Titel yields the generic form.
    ''' </summary>
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click

        If Trim(Webseite.Text) = "" Then
            Dim ANR As String = Trim(Anr_Titel.Text)
            Webseite.Text = ""
            If ANR = "" Then
                Webseite.Text = "Sehr geehrte Damen und Herren"
            Else
                ' InStr is a case-sensitive substring test, so "Frau" also matches inside longer
                ' titles such as "Frau Prof.".
                If InStr(ANR, "Frau") > 0 Then
                    Webseite.Text = "Sehr geehrte " & ANR & " " & Trim(Nachname.Text) & ""
                End If

                ' This test runs after the Frau test, so a title containing both words ends up
                ' with the Herr form.
                If InStr(ANR, "Herr") > 0 Then
                    Webseite.Text = "Sehr geehrter " & ANR & " " & Trim(Nachname.Text) & ""
                End If
            End If

            ' A title matching neither word leaves the text empty; only then does a non-empty
            ' Firma fall back to the generic salutation. With no Firma the field stays blank.
            If Webseite.Text = "" And Trim(Firma.Text) <> "" Then
                Webseite.Text = "Sehr geehrte Damen und Herren"
            End If
            Webseite.Refresh()

            Bemerkungen.Focus()
            Webseite.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every change to this grid's row collection is cancelled. Removal additionally shows a
    ''' message, so rows can neither be deleted nor added through the grid.
    ''' </summary>
    Private Sub RadGridView18_RowsChanging(sender As Object, e As GridViewCollectionChangingEventArgs) Handles RadGridView18.RowsChanging

        If e.Action.ToString = "Remove" Then
            RadMessageBox.Show("Der Datensatz darf nicht gelöscht werden!", "Information")

            e.Cancel = True
            Exit Sub
        End If

        e.Cancel = True


    End Sub

    ''' <summary>
    ''' Clickcount is a form-level counter shared with RadGridView4's handler. Going from 0 to 1
    ''' acts, and the next event only resets it to 0, so every second command-cell event is ignored.
    ''' Only the Ändern column opens the edit dialog.
    ''' </summary>
    Private Sub RadGridView3_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView3.CommandCellClick
        Dim strSQL23 As String
        Dim strError As String
        Dim da13 As New MySqlDataAdapter
        Dim ds13 As New DataSet
        Dim dt13 As New DataTable
        Dim dtb13 As MySqlCommandBuilder = New MySqlCommandBuilder()

        ' A command cell without a value returns before Clickcount changes, so it does not affect
        ' the alternation.
        If e.Value Is Nothing Then
            Exit Sub
        End If


        Clickcount = Clickcount + 1

        If Clickcount = 1 Then
            MainForm1.AktID = e.Value.ToString
            If e.Column.HeaderText = "Ändern" Then

                Dim strFeldername As String = ""
                ' The array holds name and header text for column indexes 0 to 30. The loop fills
                ' one slot per grid column, so the grid may have at most 31 columns.
                Dim strFeldnamen(30, 1) As String
                Dim r As DialogResult
                Dim ii As Integer = 0

                For Each column As GridViewDataColumn In RadGridView3.MasterTemplate.Columns
                    strFeldnamen(ii, 0) = column.Name.ToString
                    strFeldnamen(ii, 1) = column.HeaderText.ToString
                    ii += 1

                Next

                ' The grid is reloaded for the contact id held in RadTextBox22 whatever
                ' DialogResult the edit form returns.
                r = Editform1.ShowDialog(MainForm1.AktID, strFeldnamen, "Bankdaten", strFeldername, True)
                strSQL23 = "SELECT * FROM Bankdaten Where KontaktID=" & Me.RadTextBox22.Text
                strError = ""
                ' The locals created at the top of the handler are passed in fresh on each reload,
                ' together with the form's BankdatenBindingSource.
                oDBClasses.Load_RadDatagridMySql(strSQL23, RadGridView3, dt13, ds13, oleConn1, da13, strError, dtb13, BankdatenBindingSource)
                RadGridView3.Refresh()
            End If

        Else
            Clickcount = 0
        End If
    End Sub

    ''' <summary>
    ''' Typing into the new-row placeholder is cancelled; new rows are created only by the click
    ''' handling below.
    ''' </summary>
    Private Sub RadGridView3_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles RadGridView3.CellBeginEdit
        Dim isNewRowInfo As Boolean = TypeOf e.Row Is GridViewNewRowInfo
        If isNewRowInfo = True Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The handler treats sender as the clicked cell element and reacts only to a click on the
    ''' new-row row. It inserts at most one Bankdaten row per contact: an all-NULL row keyed by the
    ''' id in RadTextBox22 when the grid is empty, otherwise a refusal message.
    ''' </summary>
    Private Sub RadGridView3_CellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView3.CellClick
        Dim cell As GridCellElement = CType(sender, GridCellElement)
        Dim isNewRowCell As Boolean = TypeOf cell.RowElement Is GridNewRowElement
        If isNewRowCell = True Then

            ' Wenn Neu
            Dim rowCount3 As Integer = RadGridView3.RowCount.ToString
            Dim strerror As String
            If rowCount3 <= 0 Then
                Dim strSQL3 As String = "INSERT Bankdaten (KontaktID,Kontoinhaber,Zahlungsweise,Name,Name_Zusatz,Adresse,Adresse_Zusatz,Ort,PLZ,BLZ,Kontonummer,IBAN,SWIFT,Mandat,Mandat_vom) VALUES(" & Me.RadTextBox22.Text & ",Null,Null,Null,Null,Null,Null,Null,Null,Null,Null,Null,Null,Null,Null)"

                ' A non-empty return string is treated as the error text; the empty string means
                ' success.
                strerror = oDBClasses.ExecSQLSQLMySql(strSQL3)
                If strerror <> "" Then
                    RadMessageBox.Show(strerror, "Information")

                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                ' After a successful insert, RadMenuItem1's click handler is run.
                RadMenuItem1.PerformClick()
            Else
                RadMessageBox.Show("Es ist nur 1 Datensatz pro Kontakt zulässig! ", "Information")
            End If

        End If
    End Sub


    ''' <summary>
    ''' As with RadGridView18, every row-collection change is cancelled and removal also shows a
    ''' message.
    ''' </summary>
    Private Sub RadGridView3_RowsChanging(sender As Object, e As GridViewCollectionChangingEventArgs) Handles RadGridView3.RowsChanging

        If e.Action.ToString = "Remove" Then
            RadMessageBox.Show("Der Datensatz darf nicht gelöscht werden!", "Information")

            e.Cancel = True
            Exit Sub
        End If

        e.Cancel = True


    End Sub

    ''' <summary>
    ''' Mirrors the Bankdaten handler for Sonstigedaten and uses the same Clickcount, so clicks in
    ''' either grid advance one shared alternation.
    ''' </summary>
    Private Sub RadGridView4_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView4.CommandCellClick
        Dim strSQL23 As String
        Dim strError As String
        Dim da13 As New MySqlDataAdapter
        Dim ds13 As New DataSet
        Dim dt13 As New DataTable
        Dim dtb13 As MySqlCommandBuilder = New MySqlCommandBuilder()

        If e.Value Is Nothing Then
            Exit Sub
        End If

        Clickcount = Clickcount + 1

        If Clickcount = 1 Then
            MainForm1.AktID = e.Value.ToString
            If e.Column.HeaderText = "Ändern" Then
                Dim strFeldername As String = ""
                Dim strFeldnamen(30, 1) As String
                Dim r As DialogResult
                Dim ii As Integer = 0

                For Each column As GridViewDataColumn In RadGridView4.MasterTemplate.Columns
                    strFeldnamen(ii, 0) = column.Name.ToString
                    strFeldnamen(ii, 1) = column.HeaderText.ToString

                    ii += 1

                Next


                ' Licences RENVEREL and BDPFAKT edit through Editform2; every other licence uses
                ' Editform1.
                If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
                    r = Editform2.ShowDialog(MainForm1.AktID, strFeldnamen, "Sonstigedaten", strFeldername, True)
                Else
                    r = Editform1.ShowDialog(MainForm1.AktID, strFeldnamen, "Sonstigedaten", strFeldername, True)
                End If

                ' For non-Personal mode the reload selects all columns; Personal mode selects a
                ' fixed subset. An empty RadTextBox22 drops the KontaktID condition, so every
                ' Sonstigedaten row is loaded.
                If MainForm1.Personal = False Then
                    If RadTextBox22.Text = "" Then
                        strSQL23 = "SELECT * FROM Sonstigedaten "
                    Else
                        strSQL23 = "SELECT * FROM Sonstigedaten Where KontaktID=" & Me.RadTextBox22.Text

                    End If
                Else
                    If RadTextBox22.Text = "" Then
                        strSQL23 = "SELECT id,KontaktID,Geburtsdatum,`Adresse Zusatz2`, Eintrittsdatum, Austrittsdatum,  Vat_id, Sonstige_Merkmale FROM Sonstigedaten "
                    Else
                        strSQL23 = "SELECT id,KontaktID,Geburtsdatum,`Adresse Zusatz2`, Eintrittsdatum, Austrittsdatum,  Vat_id, Sonstige_Merkmale FROM Sonstigedaten Where KontaktID=" & Me.RadTextBox22.Text

                    End If
                End If

                strError = ""
                ' The reload binds through SonstigedatenBindingSource1, not the Bankdaten binding
                ' source.
                oDBClasses.Load_RadDatagridMySql(strSQL23, RadGridView4, dt13, ds13, oleConn1, da13, strError, dtb13, SonstigedatenBindingSource1)
                RadGridView4.Refresh()
            End If
        Else
            Clickcount = 0
        End If
    End Sub

    ''' <summary>
    ''' Editing in the new-row placeholder is cancelled here as well; new rows come from CellClick.
    ''' </summary>
    Private Sub RadGridView4_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles RadGridView4.CellBeginEdit
        Dim isNewRowInfo As Boolean = TypeOf e.Row Is GridViewNewRowInfo
        If isNewRowInfo = True Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Same one-row-per-contact insertion as for Bankdaten, followed by RadMenuItem2's click
    ''' handler on success.
    ''' </summary>
    Private Sub RadGridView4_CellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView4.CellClick
        Dim cell As GridCellElement = CType(sender, GridCellElement)
        Dim isNewRowCell As Boolean = TypeOf cell.RowElement Is GridNewRowElement

        If isNewRowCell = True Then

            ' Wenn Neu
            Dim rowCount3 As Integer = RadGridView4.RowCount.ToString
            Dim strerror As String
            If rowCount3 <= 0 Then
                ' The new row is not all NULL: the date columns get 1900-01-01, Vat_id and
                ' Sonstige_Merkmale get empty strings, Zeitung gets 0, and the remaining columns
                ' get NULL.
                Dim strSQL3 As String = "INSERT Sonstigedaten (KontaktID,Geburtsdatum,`Adresse Zusatz2`,Landesverband,Arbeitskreis,Eintrittsdatum,Eintrittsbest,Austrittsdatum,Vat_id,Sonstige_Merkmale,KontaktNr_NAV,Zeitung) VALUES(" & Me.RadTextBox22.Text & ",'1900-01-01 00:00:00.000',Null,Null,Null,'1900-01-01 00:00:00.000','1900-01-01 00:00:00.000','1900-01-01 00:00:00.000','','',Null,0)"

                strerror = oDBClasses.ExecSQLSQLMySql(strSQL3)
                If strerror <> "" Then
                    RadMessageBox.Show(strerror, "Information")

                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                RadMenuItem2.PerformClick()
            Else
                RadMessageBox.Show("Es ist nur 1 Datensatz pro Kontakt zulässig!", "Information")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Every row-collection change is cancelled; removal also shows a message.
    ''' </summary>
    Private Sub RadGridView4_RowsChanging(sender As Object, e As GridViewCollectionChangingEventArgs) Handles RadGridView4.RowsChanging


        If e.Action.ToString = "Remove" Then
            RadMessageBox.Show("Der Datensatz darf nicht gelöscht werden!", "Information")

            e.Cancel = True
            Exit Sub
        End If
        e.Cancel = True

    End Sub

    ''' <summary>
    ''' Any text-box editor opened in this grid is switched to multiline so longer entries can be
    ''' edited in the cell.
    ''' </summary>
    Private Sub RadGridView4_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs) Handles RadGridView4.CellEditorInitialized
        Dim multilineTextBoxEditor = TryCast(e.ActiveEditor, RadTextBoxEditor)
        If multilineTextBoxEditor IsNot Nothing Then
            multilineTextBoxEditor.Multiline = True
        End If
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Same multiline switch for text editors in RadGridView1.
    ''' </summary>
    Private Sub RadGridView1_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs) Handles RadGridView1.CellEditorInitialized
        Dim multilineTextBoxEditor = TryCast(e.ActiveEditor, RadTextBoxEditor)
        If multilineTextBoxEditor IsNot Nothing Then
            multilineTextBoxEditor.Multiline = True
        End If
    End Sub
End Class
