' Shows and edits the donation records (Spenden) or, when MainForm1.Personal is True, the
' personnel records (Personaldaten) of the current contact inside the Kontaktsingle form. The menu
' handler for item 7 is the central loader: it queries by the contact id in RadTextBox22, fills a
' binding source through oDBClasses, rebinds the editor fields, and shows or hides the editors
' depending on whether any rows came back. The add and delete buttons run their SQL and then call
' RadMenuItem7.PerformClick so the same loader reloads the data, and the navigator buttons only
' rebind fields after a move. The three letter buttons set MainForm1.docpath from a template row
' in Konfiguration or from a file dialog before showing WordForm1, and the save button delegates
' to Autospeichern2. State shared with other code lives on MainForm1 (Personal, LastMenuItem1,
' SpendenNr, KontaktNr, docpath, docdigital, vorlagenpath) and in oleConn1.
Imports System
Imports System.Data
Imports System.Linq
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Telerik.WinControls

Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data
Imports Telerik.WinControls.UI.Commands
Imports System.IO.Directory
Imports Telerik.ReportViewer.WinForms
Imports Devart.Data.MySql
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing

Partial Public Class Kontaktsingle
    Inherits Telerik.WinControls.UI.RadForm

#Region " Spenden & Personal"
    ''' <summary>
    ''' Both branches follow the same order: hide the other grids and panels, record 7 in
    ''' MainForm1.LastMenuItem1, load rows for the contact, rebind the fields, set editor visibility
    ''' from the load result, then highlight menu item 7.
    ''' </summary>
    Private Sub RadMenuItem7_Click(sender As Object, e As EventArgs) Handles RadMenuItem7.Click
        If MainForm1.Personal = False Then
            RadGridView1.Visible = False
            RadPanel2.Visible = True
            RadPanel3.Visible = False
            Me.RadBindingNavigator2.Visible = True
            Me.RadBindingNavigator3.Visible = False
            Me.RadGridView17.Visible = False
            Me.RadGridView18.Visible = False
            Me.RadGridView19.Visible = False
            Me.RadGridView3.Visible = False
            Me.RadGridView4.Visible = False
            Me.SplitContainer1.Visible = False
            Me.RadPanel9.Visible = False
            Me.RadGridView2.Visible = False
            MainForm1.LastMenuItem1 = 7
            ' oleConn1 is cleared before the load call, which receives it together with the
            ' adapter, data set and table created just below.
            oleConn1 = Nothing
            Dim as1, melding As String
            Dim da As New MySqlDataAdapter
            Dim ds As New DataSet
            Dim dt As New DataTable
            Dim cb As New MySqlCommandBuilder
            melding = ""
            ' An empty or non-numeric contact id such as "12a" leaves the handler at this point,
            ' after the panels have already been switched but before any load or menu
            ' highlighting.
            If RadTextBox22.Text = "" Then Exit Sub
            Dim kontaktId As Long
            If Not Long.TryParse(RadTextBox22.Text, kontaktId) Then Exit Sub
            ' The contact id is added to the SQL only after it has been parsed into a Long, so
            ' only digits reach the query text. Rows are ordered newest Tag_der_Zuwendung first,
            ' and rows on the same day are ordered by id, so id 5 comes before id 9.
            as1 = "Select id,KampagnenID,Betrag,Betrag_in_Worten,Bezahlt,Tag_der_Zuwendung,SpendenzweckID,EinrichtungID,ZahlungsmethodeID,SpendenartID,Kontoinhaber,IBAN,Spendenbesch_am,Bemerkungen " & "FROM Spenden Where KontaktID=" & kontaktId.ToString() & " ORDER BY Tag_der_Zuwendung DESC, id ASC"
            oDBClasses.Load_RadDatanavigatorMySQL(as1, RadBindingNavigator2, SpendenBindingSource2, dt, ds, oleConn1, da, melding)
            ' The navigator is tied to SpendenBindingSource2 after the load, and the "von {0}"
            ' format shows a label such as "von 3" when three donations are loaded.
            Me.RadBindingNavigator2.BindingSource = Me.SpendenBindingSource2
            Me.RadBindingNavigator2.CountItemFormat = "von {0}"
            Me.RadBindingNavigator2.Refresh()
            ' The fields have to be rebound after the load so the editors show the first record of
            ' the new result rather than values left over from an earlier contact.
            Call Feld_DataBindings2(Datafields2, Field_Tablebindings2, SpendenBindingSource2)
            ' The total comes from oDBClasses.Summe_feldMySQL over the Betrag column of all
            ' Spenden rows with this KontaktID; a returned "150" is shown as "Gesamtbetrag: 150
            ' €".
            Me.CommandBarLabel5.Text = "Gesamtbetrag: " & oDBClasses.Summe_feldMySQL("Spenden", "KontaktID", RadTextBox22.Text, "Betrag") & " €"
            ' The code treats the text "keine Datensätze" in melding as an empty result. The
            ' editors are hidden, but the navigator stays visible and MainForm1.SpendenNr is
            ' cleared.
            If melding = "keine Datensätze" Then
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
                Me.RadBindingNavigator2.Visible = True
                MainForm1.SpendenNr = ""
            Else
                'kein Fehler aufgetreten 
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
                Me.RadBindingNavigator2.Visible = True
                ' With rows present, MainForm1.SpendenNr takes the donation id shown in
                ' RadTextBox2_1 after the field rebind.
                MainForm1.SpendenNr = RadTextBox2_1.Text
            End If
            RadPanel2.Refresh()
            ' Every menu item listed here is reset to a transparent background with white text,
            ' and only item 7 gets silver with black text. The personnel branch repeats the same
            ' block.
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
            ' The personnel branch swaps RadPanel3 and RadBindingNavigator3 in for the donation
            ' panel and navigator, and then follows the same steps.
            RadGridView1.Visible = False
            RadPanel2.Visible = False
            RadPanel3.Visible = True
            Me.RadBindingNavigator2.Visible = False
            Me.RadBindingNavigator3.Visible = True
            Me.RadGridView17.Visible = False
            Me.RadGridView18.Visible = False
            Me.RadGridView19.Visible = False
            Me.RadGridView3.Visible = False
            Me.RadGridView4.Visible = False
            Me.SplitContainer1.Visible = False
            Me.RadPanel9.Visible = False
            Me.RadGridView2.Visible = False
            MainForm1.LastMenuItem1 = 7
            oleConn1 = Nothing
            Dim as1, melding As String
            Dim da As New MySqlDataAdapter
            Dim ds As New DataSet
            Dim dt As New DataTable
            Dim cb As New MySqlCommandBuilder
            melding = ""
            If RadTextBox22.Text = "" Then Exit Sub
            Dim kontaktId As Long
            If Not Long.TryParse(RadTextBox22.Text, kontaktId) Then Exit Sub
            ' The select text runs across two source lines inside one string literal, so the line
            ' break and spaces become part of the SQL as whitespace. With no ORDER BY, rows come
            ' in whatever order the server returns them.
            as1 = "Select id,KontaktID,Geschlecht,Familienstand,Familienstand_seit,Vertragsform,Stellung_Beruf,Arbeitnehmerueberlassung,Ausgeuebte_Taetigkeit
      ,Schulabschluss,Ausbildungsabschluss,Weitere_Infos,Praktikum_vom,Praktikum_bis FROM Personaldaten Where KontaktID=" & kontaktId.ToString()
            ' The load uses PersonaldatenBindingSource1 and RadBindingNavigator3. Unlike the
            ' donation branch, no total is computed and MainForm1.SpendenNr is left unchanged.
            oDBClasses.Load_RadDatanavigatorMySQL(as1, RadBindingNavigator3, PersonaldatenBindingSource1, dt, ds, oleConn1, da, melding)
            Me.RadBindingNavigator3.BindingSource = Me.PersonaldatenBindingSource1
            Me.RadBindingNavigator3.CountItemFormat = "von {0}"
            Me.RadBindingNavigator3.Refresh()
            Call Feld_DataBindings3(Datafields3, Field_Tablebindings3, PersonaldatenBindingSource1)

            ' The same empty-result text decides visibility here, and RadButton6 is hidden or
            ' shown together with the personnel editors.
            If melding = "keine Datensätze" Then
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
                Me.RadBindingNavigator3.Visible = True
            Else
                'kein Fehler aufgetreten 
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
                RadTextBox3_6.Visible = True
                RadButton6.Visible = True
                RadDropDownList3_1.Visible = True
                RadDropDownList3_2.Visible = True
                RadDropDownList3_3.Visible = True
                RadDropDownList3_4.Visible = True
                RadDropDownList3_5.Visible = True
                RadDropDownList3_6.Visible = True
                RadDropDownList3_7.Visible = True
                RadDateTimePicker3_1.Visible = True
                RadDateTimePicker3_2.Visible = True
                RadDateTimePicker3_3.Visible = True
                Me.RadBindingNavigator3.Visible = True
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
    ''' Inserts a blank donation for MainForm1.KontaktNr with fixed defaults (KampagnenID 1, Betrag
    ''' 0.0, Bezahlt 0, SpendenzweckID 2, ZahlungsmethodeID 1, SpendenartID 1, EinrichtungID 0, no
    ''' date). It then reloads the list and moves to the new row.
    ''' </summary>
    Private Sub CommandBarButton4_Click(sender As Object, e As EventArgs) Handles CommandBarButton4.Click
        Dim sql, melding, as1 As String
        Dim da As New MySqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim cb As New MySqlCommandBuilder
        oleConn1 = Nothing
        melding = ""
        as1 = "INSERT Spenden (KontaktID,KampagnenID,Betrag,Betrag_in_Worten,Bezahlt,Tag_der_Zuwendung,SpendenzweckID,ZahlungsmethodeID,SpendenartID,Kontoinhaber,IBAN,Spendenbesch_am,Bemerkungen,EinrichtungID)" &
        " Values(" & MainForm1.KontaktNr & ",1,0.0,'',0,Null,2,1,1,Null,Null,Null,Null,0)"
        ' The code treats a non-empty return from ExecSQLSQLMySql as error text: it is shown, and
        ' the handler stops before any reload.
        melding = oDBClasses.ExecSQLSQLMySql(as1)
        If melding <> "" Then
            RadMessageBox.Show(melding, "Information")
            Exit Sub
        End If
        ' Clicking menu item 7 runs the loader above; which view it loads depends on
        ' MainForm1.Personal at that moment.
        RadMenuItem7.PerformClick()
        ' MySQL sorts NULL last under DESC, and the new row has a Null Tag_der_Zuwendung, so
        ' MoveLast reaches it after the reload ordered at 54. Other rows without a date sort into
        ' the same tail by ascending id, so the newest row comes last.
        RadBindingNavigator2MoveLastItem.PerformClick()
        ' After the move, the fields, the total and MainForm1.SpendenNr are taken again from the
        ' current row, so SpendenNr holds the id of the donation the navigator now points at.
        Feld_DataBindings2(Datafields2, Field_Tablebindings2, SpendenBindingSource2)
        Me.CommandBarLabel5.Text = "Gesamtbetrag: " & oDBClasses.Summe_feldMySQL("Spenden", "KontaktID", RadTextBox22.Text, "Betrag") & " €"
        MainForm1.SpendenNr = RadTextBox2_1.Text
        RadPanel2.Visible = True
        Me.RadBindingNavigator2.Visible = True
        RadPanel2.Refresh()
    End Sub

    ''' <summary>
    ''' Deletes the current donation after confirmation. The dialog writes the typed text into
    ''' melding, and only "J" or "j" (compared after UCase) goes ahead; any other answer leaves the
    ''' data unchanged.
    ''' </summary>
    Private Sub CommandBarButton5_Click(sender As Object, e As EventArgs) Handles CommandBarButton5.Click
        Dim dr As DialogResult
        Dim sql, as1, as2 As String
        Dim melding As String
        Dim input_text As String = ""
        Dim da As New MySqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim cb As New MySqlCommandBuilder
        melding = ""
        sql = "Soll die Spende mit der Lfd.-Nr. " & Me.RadTextBox2_1.Text & " wirklich gelöscht werden?"
        dr = JNInputBox.ShowDialog("Spende löschen", sql, "", melding, True) ' Shows Input Dialog
        input_text = melding
        If UCase(input_text) = "J" Then
            Dim spendenId As Long
            ' The id is read from RadTextBox2_1. Empty or non-numeric text, as when no donation is
            ' loaded, ends the handler without deleting anything or reloading.
            If Not Long.TryParse(Me.RadTextBox2_1.Text, spendenId) Then Exit Sub
            as1 = "DELETE From Spenden WHERE id=" & spendenId.ToString()
            ' As with the insert, a non-empty result is shown as a message, and the list is not
            ' reloaded.
            as2 = oDBClasses.ExecSQLSQLMySql(as1)
            If as2 <> "" Then
                RadMessageBox.Show(as2, "Information")
                Exit Sub
            End If

        Else
            Exit Sub
        End If
        ' This line is reached only after a confirmed and successful delete, and the reload
        ' refreshes the list, the count label and the total.
        RadMenuItem7.PerformClick()
    End Sub

    ''' <summary>
    ''' Each of the four navigator handlers rebinds the editor fields to the record the binding
    ''' source now points at, then repaints the donation panel.
    ''' </summary>
    Private Sub RadBindingNavigator2MoveFirstItem_Click(sender As Object, e As EventArgs) Handles RadBindingNavigator2MoveFirstItem.Click
        Feld_DataBindings2(Datafields2, Field_Tablebindings2, SpendenBindingSource2)
        RadPanel2.Refresh()
    End Sub

    ''' <summary>
    ''' Same rebinding as the first-item handler, run after a step back.
    ''' </summary>
    Private Sub RadBindingNavigator2MovePreviousItem_Click(sender As Object, e As EventArgs) Handles RadBindingNavigator2MovePreviousItem.Click
        Feld_DataBindings2(Datafields2, Field_Tablebindings2, SpendenBindingSource2)
        RadPanel2.Refresh()
    End Sub

    ''' <summary>
    ''' Same rebinding, run after a step forward.
    ''' </summary>
    Private Sub RadBindingNavigator2MoveNextItem_Click(sender As Object, e As EventArgs) Handles RadBindingNavigator2MoveNextItem.Click
        Feld_DataBindings2(Datafields2, Field_Tablebindings2, SpendenBindingSource2)
        RadPanel2.Refresh()
    End Sub

    ''' <summary>
    ''' Same rebinding after a jump to the last record. The add handler also triggers this click to
    ''' reach the newly inserted row.
    ''' </summary>
    Private Sub RadBindingNavigator2MoveLastItem_Click(sender As Object, e As EventArgs) Handles RadBindingNavigator2MoveLastItem.Click
        Feld_DataBindings2(Datafields2, Field_Tablebindings2, SpendenBindingSource2)
        RadPanel2.Refresh()
    End Sub

    Private Sub RadDateTimePicker2_1_ValueChanged(sender As Object, e As EventArgs) Handles RadDateTimePicker2_1.ValueChanged
        ' A Date is assigned to a Text property, so Visual Basic converts it to a string in the
        ' current culture's date format; RadTextBox2_7 therefore always mirrors the picker.
        RadTextBox2_7.Text = RadDateTimePicker2_1.Value
        RadTextBox2_7.Refresh()
    End Sub

    Private Sub RadDateTimePicker2_2_ValueChanged(sender As Object, e As EventArgs) Handles RadDateTimePicker2_2.ValueChanged
        ' Same mirroring for the second picker into RadTextBox2_9.
        RadTextBox2_9.Text = RadDateTimePicker2_2.Value
        RadTextBox2_9.Refresh()
    End Sub

    'Brief Allgemeine Spenden
    Private Sub CommandBarButton6_Click(sender As Object, e As EventArgs) Handles CommandBarButton6.Click
        ' Picks the letter template for the Vorlage3 row: the dialog opens with the docpath stored
        ' in Konfiguration and limited to .docx files under MainForm1.vorlagenpath.
        Dim OpenFileDialog1 As New OpenFileDialog
        Dim dr As DialogResult
        OpenFileDialog1.FileName = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Vorlage3'", "docpath")
        OpenFileDialog1.Filter = "Alle Dateien(*.docx)|*.docx"
        OpenFileDialog1.InitialDirectory = MainForm1.vorlagenpath
        Cursor = Cursors.WaitCursor
        ' When docdigital is False, the user's choice becomes MainForm1.docpath, and Cancel falls
        ' back to the configured path. When it is True, docpath is not touched here, so WordForm1
        ' uses whatever value it already held.
        If MainForm1.docdigital = False Then
            dr = OpenFileDialog1.ShowDialog()
            Cursor = Cursors.Default
            If dr = DialogResult.OK Then
                MainForm1.docpath = OpenFileDialog1.FileName
            Else
                MainForm1.docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Vorlage3'", "docpath")
            End If
        Else
        End If
        ' WordForm1 is shown non-modally, so the cursor is reset as soon as the form appears and
        ' not when the letter is finished.
        WordForm1.Show()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as the Vorlage3 handler, using the Konfiguration row named Vorlage1 for both the
    ''' preselected file and the cancel fallback.
    ''' </summary>
    Private Sub CommandBarButton7_Click(sender As Object, e As EventArgs) Handles CommandBarButton7.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        Dim dr As DialogResult
        OpenFileDialog1.FileName = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Vorlage1'", "docpath")
        OpenFileDialog1.Filter = "Alle Dateien(*.docx)|*.docx"
        OpenFileDialog1.InitialDirectory = MainForm1.vorlagenpath
        Cursor = Cursors.WaitCursor
        If MainForm1.docdigital = False Then
            dr = OpenFileDialog1.ShowDialog()
            Cursor = Cursors.Default
            If dr = DialogResult.OK Then
                MainForm1.docpath = OpenFileDialog1.FileName
            Else
                MainForm1.docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Vorlage1'", "docpath")
            End If
        Else
        End If
        WordForm1.Show()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow again, using the Konfiguration row named Vorlage2.
    ''' </summary>
    Private Sub CommandBarButton8_Click(sender As Object, e As EventArgs) Handles CommandBarButton8.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        Dim dr As DialogResult
        OpenFileDialog1.FileName = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Vorlage2'", "docpath")
        OpenFileDialog1.Filter = "Alle Dateien(*.docx)|*.docx"
        OpenFileDialog1.InitialDirectory = MainForm1.vorlagenpath
        Cursor = Cursors.WaitCursor
        If MainForm1.docdigital = False Then
            dr = OpenFileDialog1.ShowDialog()
            Cursor = Cursors.Default
            If dr = DialogResult.OK Then
                MainForm1.docpath = OpenFileDialog1.FileName
            Else
                MainForm1.docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Vorlage2'", "docpath")
            End If
        Else
        End If
        WordForm1.Show()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Autospeichern2 writes into melding, and an empty melding afterwards counts as a successful
    ''' save. Any other text produces the "not saved" message, and the text itself is not shown.
    ''' </summary>
    Private Sub CommandBarButton3_Click(sender As Object, e As EventArgs) Handles CommandBarButton3.Click
        Dim melding As String = ""
        Call Autospeichern2(melding)
        If melding = "" Then
            RadMessageBox.Show("Ihre Spendenänderungen wurden gespeichert!", "Information")
        Else
            RadMessageBox.Show("Ihre Spendenänderungen wurden  n i c h t  gespeichert!", "Information")
        End If
    End Sub

#End Region


End Class
