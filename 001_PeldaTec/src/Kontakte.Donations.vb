' Shows and edits the gifts (Spenden) of the current contact in a detail panel driven by a binding
' navigator. When MainForm1.Personal is set, it shows that contact's Personaldaten record instead.
' RadMenuItem7's handler loads the rows for the contact ID in RadTextBox22, binds the field
' controls through Feld_DataBindings2 or Feld_DataBindings3, and shows or hides those controls
' depending on whether any row came back. The add and delete buttons run SQL directly and then
' reload by clicking RadMenuItem7 in code, so the menu handler is the single reload path. The
' three template buttons set MainForm1.docpath before opening WordForm1, and the save button
' passes the work to Autospeichern2.
Imports Devart.Data.MySql
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports System.Data
Partial Public Class Kontakte
    Inherits RadForm

    ''' <summary>
    ''' Menu handler that fills the detail view. MainForm1.Personal picks the branch: donations use
    ''' RadPanel2 and RadBindingNavigator2, and personnel data use RadPanel3 and
    ''' RadBindingNavigator3. Each branch first hides the grids, the split container and RadPanel9,
    ''' so only one detail panel stays on screen.
    ''' </summary>
    Private Sub RadMenuItem7_Click(sender As Object, e As EventArgs) Handles RadMenuItem7.Click

        Dim A As String
        Dim Meldung As String
        Dim MySqlAdapter1 As New MySqlDataAdapter
        Dim DataSet1 As New DataSet
        Dim DT As New DataTable
        Dim CommandBuilder As New MySqlCommandBuilder
        Dim DBNavigator As Telerik.WinControls.UI.RadBindingNavigator
        Dim Aktuellepos As Integer
        Dim lKontaktID As Long


        If MainForm1.Personal = False Then
            RadGridView1.Visible = False
            RadPanel2.Visible = True
            RadPanel3.Visible = False
            RadBindingNavigator2.Visible = True
            RadBindingNavigator3.Visible = False
            RadGridView17.Visible = False
            RadGridView18.Visible = False
            RadGridView19.Visible = False
            RadGridView3.Visible = False
            RadGridView4.Visible = False
            SplitContainer1.Visible = False
            RadPanel9.Visible = False
            RadGridView2.Visible = False

            ' LastMenuItem1 = 7 records in MainForm1 that this view is active. oleConn1 is cleared
            ' so the loader below starts from Nothing.
            MainForm1.LastMenuItem1 = 7
            oleConn1 = Nothing
            Meldung = ""
            ' An empty or non-numeric contact ID leaves the handler before any query runs. The
            ' panels have already been switched, but no data is loaded and the menu highlight is
            ' not updated. Only the parsed Long is placed into the SQL text.
            If RadTextBox22.Text.Equals("") = True Then Exit Sub
            If Not Long.TryParse(RadTextBox22.Text, lKontaktID) Then Exit Sub

            ' Newest gift first. MySQL sorts NULL dates last in descending order. A new donation
            ' is inserted with a NULL date, so it ends up at the end, where the add handler's
            ' MoveLast expects it. Rows without a date are ordered by ascending id, so the newest
            ' comes last.
            A = "Select id,KampagnenID,Betrag,Betrag_in_Worten,Bezahlt,Tag_der_Zuwendung,SpendenzweckID,EinrichtungID,ZahlungsmethodeID,SpendenartID,Kontoinhaber,IBAN,Spendenbesch_am,Bemerkungen FROM Spenden Where KontaktID=" +
                lKontaktID.ToString() + " ORDER BY Tag_der_Zuwendung DESC, id ASC"

            ' Fills DT and DataSet1 and attaches the result to the navigator and
            ' SpendenBindingSource1. It reports the outcome through Meldung, and the text "keine
            ' Datensätze" is tested below to detect an empty result.
            oDBClasses.Load_RadDatanavigatorMySQL(A, RadBindingNavigator2, SpendenBindingSource1, DT, DataSet1, oleConn1, MySqlAdapter1, Meldung)


            RadBindingNavigator2.BindingSource = SpendenBindingSource1
            ' The count label reads, for example, "von 3" when the contact has three gifts.
            RadBindingNavigator2.CountItemFormat = "von {0}"
            RadBindingNavigator2.Refresh()

            ' Rebinds the donation field controls to the record the binding source now points at.
            ' This has to follow the load, or the controls would keep showing the previous
            ' contact's values.
            Feld_DataBindings2(Datafields2, Field_Tablebindings2, SpendenBindingSource1)

            ' The total comes from a separate Summe_feldMySQL query over every Spenden row of the
            ' contact, not from the loaded table. If that call returns "35", the label reads
            ' "Gesamtbetrag: 35 €".
            CommandBarLabel5.Text = "Gesamtbetrag: " + oDBClasses.Summe_feldMySQL("Spenden", "KontaktID", RadTextBox22.Text, "Betrag") + " €"

            ' With no gifts, every label and editor is hidden, but the navigator stays visible so
            ' a new gift can still be added. SpendenNr is cleared so MainForm1 holds no gift
            ' number from an earlier contact.
            If Meldung = "keine Datensätze" Then
                RadPanel2.Visible = True
                RadLabel22.Visible = False
                RadLabel23.Visible = False
                RadLabel24.Visible = False
                RadLabel25.Visible = False
                RadLabel26.Visible = False
                RadLabel27.Visible = False
                RadLabel28.Visible = False
                RadLabel29.Visible = False
                RadLabel30.Visible = False
                RadLabel31.Visible = False
                RadLabel32.Visible = False
                RadLabel33.Visible = False
                RadLabel34.Visible = False
                RadLabel35.Visible = False

                RadTextBox2_1.Visible = False
                RadTextBox2_2.Visible = False
                RadTextBox2_3.Visible = False
                RadTextBox2_4.Visible = False
                RadTextBox2_5.Visible = False
                RadTextBox2_6.Visible = False
                RadTextBox2_7.Visible = False
                RadTextBox2_9.Visible = False


                RadCheckBox2_1.Visible = False
                RadDropDownList2_1.Visible = False
                RadDropDownList2_2.Visible = False
                RadDropDownList2_3.Visible = False
                RadDropDownList2_4.Visible = False
                RadDropDownList2_5.Visible = False
                RadDateTimePicker2_1.Visible = False
                RadDateTimePicker2_2.Visible = False
                RadBindingNavigator2.Visible = True
                MainForm1.SpendenNr = ""
            Else

                ' With at least one gift, all fields are shown. SpendenNr takes the text of
                ' RadTextBox2_1, the same field the delete handler uses as the row id, so it
                ' belongs to the first record in the query's sort order.
                RadPanel2.Visible = True
                RadLabel22.Visible = True
                RadLabel23.Visible = True
                RadLabel24.Visible = True
                RadLabel25.Visible = True
                RadLabel26.Visible = True
                RadLabel27.Visible = True
                RadLabel28.Visible = True
                RadLabel29.Visible = True
                RadLabel30.Visible = True
                RadLabel31.Visible = True
                RadLabel32.Visible = True
                RadLabel33.Visible = True
                RadLabel34.Visible = True
                RadLabel35.Visible = True

                RadTextBox2_1.Visible = True
                RadTextBox2_2.Visible = True
                RadTextBox2_3.Visible = True
                RadTextBox2_4.Visible = True
                RadTextBox2_5.Visible = True
                RadTextBox2_6.Visible = True
                RadTextBox2_7.Visible = True
                RadTextBox2_9.Visible = True

                RadCheckBox2_1.Visible = True
                RadDropDownList2_1.Visible = True
                RadDropDownList2_2.Visible = True
                RadDropDownList2_3.Visible = True
                RadDropDownList2_4.Visible = True
                RadDropDownList2_5.Visible = True
                RadDateTimePicker2_1.Visible = True
                RadDateTimePicker2_2.Visible = True
                RadBindingNavigator2.Visible = True

                MainForm1.SpendenNr = RadTextBox2_1.Text

            End If
            RadPanel2.Refresh()

            ' Marks RadMenuItem7 as the selected tab with a silver background and black text, and
            ' resets the other menu items to transparent with white text.
            RadMenuItem6.FillPrimitive.BackColor = Color.Transparent
            RadMenuItem6.ForeColor = Color.White
            RadMenuItem3.FillPrimitive.BackColor = Color.Transparent
            RadMenuItem3.ForeColor = Color.White
            RadMenuItem8.FillPrimitive.BackColor = Color.Transparent
            RadMenuItem8.ForeColor = Color.White
            RadMenuItem9.FillPrimitive.BackColor = Color.Transparent
            RadMenuItem9.ForeColor = Color.White
            RadMenuItem10.FillPrimitive.BackColor = Color.Transparent
            RadMenuItem10.ForeColor = Color.White
            RadMenuItem7.FillPrimitive.BackColor = Color.Silver
            RadMenuItem7.ForeColor = Color.Black
            RadMenuItem2.FillPrimitive.BackColor = Color.Transparent
            RadMenuItem2.ForeColor = Color.White
            RadMenuItem1.FillPrimitive.BackColor = Color.Transparent
            RadMenuItem1.ForeColor = Color.White

        Else
            ' The personnel branch mirrors the donation branch with panel 3 and navigator 3. It
            ' computes no total and leaves MainForm1.SpendenNr unchanged.
            RadGridView1.Visible = False
            RadPanel2.Visible = False
            RadPanel3.Visible = True
            RadBindingNavigator2.Visible = False
            RadBindingNavigator3.Visible = True
            RadGridView17.Visible = False
            RadGridView18.Visible = False
            RadGridView19.Visible = False
            RadGridView3.Visible = False
            RadGridView4.Visible = False
            SplitContainer1.Visible = False
            RadPanel9.Visible = False
            RadGridView2.Visible = False

            MainForm1.LastMenuItem1 = 7
            oleConn1 = Nothing
            Meldung = ""
            If RadTextBox22.Text.Equals("") = True Then Exit Sub
            If Not Long.TryParse(RadTextBox22.Text, lKontaktID) Then Exit Sub

            ' The vbCrLf and spaces inside the statement are only whitespace to MySQL. There is no
            ' ORDER BY, so if a contact has several Personaldaten rows their order is whatever the
            ' server returns.
            A = "Select id,KontaktID,Geschlecht,Familienstand,Familienstand_seit,Vertragsform,Stellung_Beruf,Arbeitnehmerueberlassung,Ausgeuebte_Taetigkeit" & vbCrLf &
                "      ,Schulabschluss,Ausbildungsabschluss,Weitere_Infos,Praktikum_vom,Praktikum_bis FROM Personaldaten Where KontaktID=" +
                lKontaktID.ToString()

            oDBClasses.Load_RadDatanavigatorMySQL(A, RadBindingNavigator3, PersonaldatenBindingSource1, DT, DataSet1, oleConn1, MySqlAdapter1, Meldung)
            RadBindingNavigator3.BindingSource = PersonaldatenBindingSource1
            RadBindingNavigator3.CountItemFormat = "von {0}"
            RadBindingNavigator3.Refresh()


            ' Binds the personnel field controls to the current Personaldaten record after the
            ' load, in the same way as Feld_DataBindings2 does for gifts.
            Feld_DataBindings3(Datafields3, Field_Tablebindings3, PersonaldatenBindingSource1)


            ' With no personnel record, the labels, editors, date pickers and RadButton6 are
            ' hidden, while navigator 3 stays visible.
            If Meldung = "keine Datensätze" Then
                RadPanel3.Visible = True

                RadLabel36.Visible = False
                RadLabel37.Visible = False
                RadLabel39.Visible = False
                RadLabel40.Visible = False
                RadLabel41.Visible = False
                RadLabel42.Visible = False
                RadLabel43.Visible = False
                RadLabel44.Visible = False
                RadLabel45.Visible = False
                RadLabel46.Visible = False
                RadLabel47.Visible = False
                RadLabel48.Visible = False

                RadTextBox3_1.Visible = False
                RadTextBox3_2.Visible = False
                RadTextBox3_3.Visible = False
                RadTextBox3_4.Visible = False

                RadDropDownList3_1.Visible = False
                RadDropDownList3_2.Visible = False
                RadDropDownList3_3.Visible = False
                RadDropDownList3_4.Visible = False
                RadDropDownList3_5.Visible = False
                RadDropDownList3_6.Visible = False
                RadDropDownList3_7.Visible = False
                RadTextBox3_6.Visible = False
                RadButton6.Visible = False

                RadDateTimePicker3_1.Visible = False
                RadDateTimePicker3_2.Visible = False
                RadDateTimePicker3_3.Visible = False
                RadBindingNavigator3.Visible = True

            Else
                RadPanel3.Visible = True

                RadLabel36.Visible = True
                RadLabel37.Visible = True
                RadLabel39.Visible = True
                RadLabel40.Visible = True
                RadLabel41.Visible = True
                RadLabel42.Visible = True
                RadLabel43.Visible = True
                RadLabel44.Visible = True
                RadLabel45.Visible = True
                RadLabel46.Visible = True
                RadLabel47.Visible = True
                RadLabel48.Visible = True

                RadTextBox3_1.Visible = True
                RadTextBox3_2.Visible = True
                RadTextBox3_3.Visible = True
                RadTextBox3_4.Visible = True

                RadDropDownList3_1.Visible = True
                RadDropDownList3_2.Visible = True
                RadDropDownList3_3.Visible = True
                RadDropDownList3_4.Visible = True
                RadDropDownList3_5.Visible = True
                RadDropDownList3_6.Visible = True
                RadDropDownList3_7.Visible = True
                RadTextBox3_6.Visible = True
                RadButton6.Visible = True

                RadDateTimePicker3_1.Visible = True
                RadDateTimePicker3_2.Visible = True
                RadDateTimePicker3_3.Visible = True
                RadBindingNavigator3.Visible = True

            End If
            RadPanel3.Refresh()

            RadMenuItem6.FillPrimitive.BackColor = Color.Transparent
            RadMenuItem6.ForeColor = Color.White
            RadMenuItem3.FillPrimitive.BackColor = Color.Transparent
            RadMenuItem3.ForeColor = Color.White
            RadMenuItem8.FillPrimitive.BackColor = Color.Transparent
            RadMenuItem8.ForeColor = Color.White
            RadMenuItem9.FillPrimitive.BackColor = Color.Transparent
            RadMenuItem9.ForeColor = Color.White
            RadMenuItem10.FillPrimitive.BackColor = Color.Transparent
            RadMenuItem10.ForeColor = Color.White
            RadMenuItem7.FillPrimitive.BackColor = Color.Silver
            RadMenuItem7.ForeColor = Color.Black
            RadMenuItem2.FillPrimitive.BackColor = Color.Transparent
            RadMenuItem2.ForeColor = Color.White
            RadMenuItem1.FillPrimitive.BackColor = Color.Transparent
            RadMenuItem1.ForeColor = Color.White

        End If

    End Sub
    ''' <summary>
    ''' Adds a gift for the contact in MainForm1.KontaktNr. It inserts a row with fixed defaults:
    ''' campaign 1, amount 0.0, unpaid, purpose 2, payment method 1, gift type 1, facility 0, and a
    ''' NULL date.
    ''' </summary>
    Private Sub CommandBarButton4_Click(sender As Object, e As EventArgs) Handles CommandBarButton4.Click
        Dim A As String
        Dim Meldung As String
        Dim MySqlAdapter1 As New MySqlDataAdapter
        Dim DataSet1 As New DataSet
        Dim DT As New DataTable
        Dim CommandBuilder As New MySqlCommandBuilder

        oleConn1 = Nothing
        Meldung = ""

        A = "INSERT Spenden (KontaktID,KampagnenID,Betrag,Betrag_in_Worten,Bezahlt,Tag_der_Zuwendung,SpendenzweckID,ZahlungsmethodeID,SpendenartID,Kontoinhaber,IBAN,Spendenbesch_am,Bemerkungen,EinrichtungID) " &
            "Values(" & MainForm1.KontaktNr & ",1,0.0,'',0,Null,2,1,1,Null,Null,Null,Null,0)"
        ' ExecSQLSQLMySql returns an empty string on success. Any other text is shown to the user,
        ' and nothing is reloaded.
        Meldung = oDBClasses.ExecSQLSQLMySql(A)
        If Meldung <> "" Then
            Call RadMessageBox.Show(Meldung, "Information")
            Exit Sub
        End If
        ' PerformClick runs the menu handler synchronously, so the reload finishes before MoveLast
        ' runs. For example, with an undated gift id 40 and the new id 41, the order ends "…, 40,
        ' 41", and MoveLast selects 41.
        RadMenuItem7.PerformClick()
        RadBindingNavigator2MoveLastItem.PerformClick()

        ' Binds the fields again and recomputes the total after the move, so the detail panel and
        ' the label show the new zero-amount row.
        Feld_DataBindings2(Datafields2, Field_Tablebindings2, SpendenBindingSource1)
        CommandBarLabel5.Text = "Gesamtbetrag: " + oDBClasses.Summe_feldMySQL("Spenden", "KontaktID", RadTextBox22.Text, "Betrag") + " €"
        ' Stores the new row's number, read from RadTextBox2_1 after MoveLast, as the current gift
        ' in MainForm1.
        MainForm1.SpendenNr = RadTextBox2_1.Text


        RadPanel2.Visible = True
        RadBindingNavigator2.Visible = True

        RadPanel2.Refresh()

    End Sub

    ''' <summary>
    ''' Deletes the gift shown in the panel after a yes/no prompt. The decision depends on the text
    ''' that JNInputBox.ShowDialog writes back into Meldung. Only "J", compared case-insensitively
    ''' after UCase, goes ahead, and any other answer leaves the handler.
    ''' </summary>
    Private Sub CommandBarButton5_Click(sender As Object, e As EventArgs) Handles CommandBarButton5.Click
        Dim A As String
        Dim Meldung As String
        Dim Antwort As DialogResult
        Dim ID As String
        Dim a2, a3 As String
        Dim MySqlAdapter1 As New MySqlDataAdapter
        Dim DataSet1 As New DataSet
        Dim DT As New DataTable
        Dim CommandBuilder As New MySqlCommandBuilder
        Dim SpendenID As Long


        Meldung = ""
        A = "Soll die Spende mit der Lfd.-Nr. " + RadTextBox2_1.Text + " wirklich gelöscht werden?"
        Antwort = JNInputBox.ShowDialog("Spende löschen", A, "", Meldung, True)
        a2 = Meldung
        If UCase(a2) = "J" Then
            ' The id is read from RadTextBox2_1. If it is empty or not numeric, as when no gift is
            ' loaded, the handler exits without a message.
            If Not Long.TryParse(RadTextBox2_1.Text, SpendenID) Then Exit Sub
            a3 = "DELETE From Spenden WHERE id=" + SpendenID.ToString()
            Meldung = oDBClasses.ExecSQLSQLMySql(a3)
            If Meldung <> "" Then
                Call RadMessageBox.Show(Meldung, "Information")
                Exit Sub
            End If
        Else
            Exit Sub
        End If
        ' The reload runs only after a successful DELETE. The navigator then starts again at the
        ' first record in the sort order.
        RadMenuItem7.PerformClick()

    End Sub

    ''' <summary>
    ''' Each navigation button rebinds the field controls after the move and refreshes the panel, so
    ''' the detail view follows the binding source's new position.
    ''' </summary>
    Private Sub RadBindingNavigator2MoveFirstItem_Click(sender As Object, e As EventArgs) Handles RadBindingNavigator2MoveFirstItem.Click
        Feld_DataBindings2(Datafields2, Field_Tablebindings2, SpendenBindingSource1)

        RadPanel2.Refresh()


    End Sub

    Private Sub RadBindingNavigator2MovePreviousItem_Click(sender As Object, e As EventArgs) Handles RadBindingNavigator2MovePreviousItem.Click
        Feld_DataBindings2(Datafields2, Field_Tablebindings2, SpendenBindingSource1)

        RadPanel2.Refresh()

    End Sub

    Private Sub RadBindingNavigator2MoveNextItem_Click(sender As Object, e As EventArgs) Handles RadBindingNavigator2MoveNextItem.Click
        Feld_DataBindings2(Datafields2, Field_Tablebindings2, SpendenBindingSource1)

        RadPanel2.Refresh()
    End Sub

    ''' <summary>
    ''' The add handler also triggers this button through PerformClick, so this rebinding runs for
    ''' every newly inserted gift as well.
    ''' </summary>
    Private Sub RadBindingNavigator2MoveLastItem_Click(sender As Object, e As EventArgs) Handles RadBindingNavigator2MoveLastItem.Click
        Feld_DataBindings2(Datafields2, Field_Tablebindings2, SpendenBindingSource1)

        RadPanel2.Refresh()
    End Sub

    ''' <summary>
    ''' Copies the picker's value into RadTextBox2_7 as CStr of a Date, which uses the current
    ''' culture's format. CStr leaves out the time part when it is midnight.
    ''' </summary>
    Private Sub RadDateTimePicker2_1_ValueChanged(sender As Object, e As EventArgs) Handles RadDateTimePicker2_1.ValueChanged
        RadTextBox2_7.Text = CStr(RadDateTimePicker2_1.Value)
        RadTextBox2_7.Refresh()
    End Sub

    ''' <summary>
    ''' Same mirroring for the second date picker into RadTextBox2_9.
    ''' </summary>
    Private Sub RadDateTimePicker2_2_ValueChanged(sender As Object, e As EventArgs) Handles RadDateTimePicker2_2.ValueChanged
        RadTextBox2_9.Text = CStr(RadDateTimePicker2_2.Value)
        RadTextBox2_9.Refresh()
    End Sub

    ''' <summary>
    ''' Template button for the Konfiguration row named 'Vorlage3'; the name is passed with its
    ''' single quotes included. The stored docpath seeds the file dialog, which lists only .docx
    ''' files and opens in MainForm1.vorlagenpath.
    ''' </summary>
    Private Sub CommandBarButton6_Click(sender As Object, e As EventArgs) Handles CommandBarButton6.Click

        Dim FileADialog As New OpenFileDialog
        Dim result As DialogResult

        FileADialog.FileName = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Vorlage3'", "docpath")

        FileADialog.Filter = "Alle Dateien(*.docx)|*.docx"
        FileADialog.InitialDirectory = MainForm1.vorlagenpath
        Cursor = Cursors.WaitCursor

        ' The dialog appears only when docdigital is False, and Cancel falls back to the
        ' configured path. When docdigital is True, docpath is not touched here, and WordForm1
        ' uses whatever MainForm1.docpath already holds.
        If MainForm1.docdigital = False Then
            result = FileADialog.ShowDialog()
            Cursor = Cursors.Default
            If result = DialogResult.OK Then
                MainForm1.docpath = FileADialog.FileName
            Else
                MainForm1.docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Vorlage3'", "docpath")
            End If
        End If


        WordForm1.Show()
        ' The cursor is reset after WordForm1.Show as well, because the dialog branch that resets
        ' it earlier may have been skipped.
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as the Vorlage3 button, using the Konfiguration row 'Vorlage1' as the default and
    ''' fallback template.
    ''' </summary>
    Private Sub CommandBarButton7_Click(sender As Object, e As EventArgs) Handles CommandBarButton7.Click

        Dim FileADialog As New OpenFileDialog
        Dim result As DialogResult

        FileADialog.FileName = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Vorlage1'", "docpath")

        FileADialog.Filter = "Alle Dateien(*.docx)|*.docx"
        FileADialog.InitialDirectory = MainForm1.vorlagenpath
        Cursor = Cursors.WaitCursor

        If MainForm1.docdigital = False Then
            result = FileADialog.ShowDialog()
            Cursor = Cursors.Default
            If result = DialogResult.OK Then
                MainForm1.docpath = FileADialog.FileName
            Else
                MainForm1.docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Vorlage1'", "docpath")
            End If
        End If


        WordForm1.Show()


        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow again, using the Konfiguration row 'Vorlage2'.
    ''' </summary>
    Private Sub CommandBarButton8_Click(sender As Object, e As EventArgs) Handles CommandBarButton8.Click
        Dim FileADialog As New OpenFileDialog
        Dim result As DialogResult

        FileADialog.FileName = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Vorlage2'", "docpath")

        FileADialog.Filter = "Alle Dateien(*.docx)|*.docx"
        FileADialog.InitialDirectory = MainForm1.vorlagenpath
        Cursor = Cursors.WaitCursor

        If MainForm1.docdigital = False Then
            result = FileADialog.ShowDialog()
            Cursor = Cursors.Default
            If result = DialogResult.OK Then
                MainForm1.docpath = FileADialog.FileName
            Else
                MainForm1.docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Vorlage2'", "docpath")
            End If
        End If

        WordForm1.Show()


        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the gift edits through Autospeichern2, which reports failure by filling strErrmsg.
    ''' Only an empty string counts as success, and the user sees a fixed message either way rather
    ''' than the error text itself.
    ''' </summary>
    Private Sub CommandBarButton3_Click(sender As Object, e As EventArgs) Handles CommandBarButton3.Click
        Dim strErrmsg As String = ""
        Call Autospeichern2(strErrmsg)
        If strErrmsg = "" Then
            Call RadMessageBox.Show("Ihre Spendenänderungen wurden gespeichert!", "Information")
        Else
            Call RadMessageBox.Show("Ihre Spendenänderungen wurden  n i c h t  gespeichert!", "Information")

        End If
    End Sub
End Class
