' Saves the contact form's tabs to MySQL and reloads the view when the contact changes.
' Feld_DataBindings3 binds the personnel controls to a binding source and fills two shared arrays
' that map each control to its column and each lookup drop-down to its list. The save routines
' pass those arrays, with one panel's controls, to oDBClasses.Update_DatensatzMySQL. A non-empty
' result from that call is an error message, and an error containing "Primary" disposes the form.
' When the contact number changes, the photo is reloaded and the last chosen menu item is clicked
' again so its grid reloads.
Imports System.IO
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Enumerations
Imports System.Data.OleDb
Imports Telerik.Data
Imports Telerik.Data.Expressions
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI.Data
Imports Devart.Data.MySql

Partial Public Class Kontaktsingle
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Fills Datafields3 with the control name in column 0 and the column name in column 1, from
    ''' row 1 up. Row 0 is written last with "14" and "id". For drop-downs fed from a lookup list,
    ''' Field_Tablebindings3 rows 4, 6 and 7 record the target column, the list name, the display
    ''' member and the value member. The arrays are ByRef, so the caller's arrays are filled.
    ''' </summary>
    Private Sub Feld_DataBindings3(ByRef Datafields3(,) As String, ByRef Field_Tablebindings3(,) As String, ByRef myBindingSource As BindingSource)
        Me.RadTextBox3_1.DataBindings.Clear()
        ' Formatting is on with "dd.MM.yyyy", so a date shows as two-digit day, two-digit month
        ' and four-digit year, separated by dots. OnPropertyChanged writes each edit back to the
        ' row as it is typed, not only on validation.
        Me.RadTextBox3_1.DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource, "Familienstand_seit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged, Nothing, "dd.MM.yyyy"))
        Me.RadTextBox3_1.Refresh()
        Datafields3(1, 0) = "RadTextBox3_1"
        Datafields3(1, 1) = "Familienstand_seit"
        Me.RadTextBox3_2.DataBindings.Clear()
        Me.RadTextBox3_2.DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource, "Praktikum_vom", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged, Nothing, "dd.MM.yyyy"))
        Me.RadTextBox3_2.Refresh()
        Datafields3(2, 0) = "RadTextBox3_2"
        Datafields3(2, 1) = "Praktikum_vom"
        Me.RadTextBox3_3.DataBindings.Clear()
        Me.RadTextBox3_3.DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource, "Praktikum_bis", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged, Nothing, "dd.MM.yyyy"))
        Me.RadTextBox3_3.Refresh()
        Datafields3(3, 0) = "RadTextBox3_3"
        Datafields3(3, 1) = "Praktikum_bis"
        Me.RadTextBox3_4.DataBindings.Clear()
        ' This free-text binding has no format and uses the default update mode, so the row gets
        ' the text when the box is validated.
        Me.RadTextBox3_4.DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource, "Weitere_Infos"))
        Me.RadTextBox3_4.Refresh()
        Datafields3(4, 0) = "RadTextBox3_4"
        Datafields3(4, 1) = "Weitere_Infos"
        ' Geschlecht, Familienstand and Vertragsform are only listed in Datafields3 and are not
        ' bound here. Their shown value is set further down from a direct read of Personaldaten.
        Datafields3(5, 0) = "RadDropDownList3_1"
        Datafields3(5, 1) = "Geschlecht"

        Datafields3(6, 0) = "RadDropDownList3_2"
        Datafields3(6, 1) = "Familienstand"

        Datafields3(7, 0) = "RadDropDownList3_3"
        Datafields3(7, 1) = "Vertragsform"

        ' The items come from Stellung_BerufBindingSource, shown by Personenkreis and keyed by id.
        ' SelectedValue is bound to the row's Stellung_Beruf column, so the row stores the chosen
        ' id, not the visible text.
        Me.RadDropDownList3_4.DataBindings.Clear()
        RadDropDownList3_4.DisplayMember = "Personenkreis"
        RadDropDownList3_4.ValueMember = "id"
        RadDropDownList3_4.DataSource = Stellung_BerufBindingSource
        Me.RadDropDownList3_4.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", myBindingSource, "Stellung_Beruf"))
        Me.RadDropDownList3_4.Refresh()
        Datafields3(8, 0) = "RadDropDownList3_4"
        Datafields3(8, 1) = "Stellung_Beruf"
        Field_Tablebindings3(4, 0) = "Stellung_Beruf"
        Field_Tablebindings3(4, 1) = "Stellung_Beruf"
        Field_Tablebindings3(4, 2) = "Personenkreis"
        Field_Tablebindings3(4, 3) = "id"

        ' RadDropDownList3_5 gets no binding here. Its text comes from the database read further
        ' down, like the other three unbound lists.
        Me.RadDropDownList3_5.Refresh()
        Datafields3(9, 0) = "RadDropDownList3_5"
        Datafields3(9, 1) = "Arbeitnehmerueberlassung"

        Me.RadDropDownList3_6.DataBindings.Clear()
        RadDropDownList3_6.DisplayMember = "Personenkreis"
        RadDropDownList3_6.ValueMember = "id"
        RadDropDownList3_6.DataSource = SchulabschlussBindingSource
        Me.RadDropDownList3_6.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", myBindingSource, "Schulabschluss"))
        Me.RadDropDownList3_6.Refresh()
        Datafields3(10, 0) = "RadDropDownList3_6"
        Datafields3(10, 1) = "Schulabschluss"
        Field_Tablebindings3(6, 0) = "Schulabschluss"
        Field_Tablebindings3(6, 1) = "Schulabschluss"
        Field_Tablebindings3(6, 2) = "Personenkreis"
        Field_Tablebindings3(6, 3) = "id"

        Me.RadDropDownList3_7.DataBindings.Clear()
        RadDropDownList3_7.DisplayMember = "Personenkreis"
        RadDropDownList3_7.ValueMember = "id"
        RadDropDownList3_7.DataSource = AusbildungsabschlussBindingSource
        Me.RadDropDownList3_7.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", myBindingSource, "Ausbildungsabschluss"))
        Me.RadDropDownList3_7.Refresh()
        Datafields3(11, 0) = "RadDropDownList3_7"
        Datafields3(11, 1) = "Ausbildungsabschluss"
        Field_Tablebindings3(7, 0) = "Ausbildungsabschluss"
        Field_Tablebindings3(7, 1) = "Ausbildungsabschluss"
        Field_Tablebindings3(7, 2) = "Personenkreis"
        Field_Tablebindings3(7, 3) = "id"

        ' The record id is bound into RadTextBox3_5 before the reads below, because each read uses
        ' that box's text as the lookup key.
        Me.RadTextBox3_5.DataBindings.Clear()
        Me.RadTextBox3_5.DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource, "id"))
        Me.RadTextBox3_5.Refresh()
        Datafields3(13, 0) = "RadTextBox3_5"
        Datafields3(13, 1) = "id"


        ' The text is cleared first, so a value left from the previous record does not remain if
        ' the read returns nothing usable. SelectedText then gets the Geschlecht column of the
        ' Personaldaten row whose id matches.
        Me.RadDropDownList3_1.Text = ""
        Me.RadDropDownList3_1.SelectedText = oDBClasses.feldreadMySQL("Personaldaten", "id", Me.RadTextBox3_5.Text, "Geschlecht")
        Me.RadDropDownList3_1.Refresh()
        Me.RadDropDownList3_2.Text = ""
        Me.RadDropDownList3_2.SelectedText = oDBClasses.feldreadMySQL("Personaldaten", "id", Me.RadTextBox3_5.Text, "Familienstand")
        Me.RadDropDownList3_2.Refresh()
        Me.RadDropDownList3_3.Text = ""
        Me.RadDropDownList3_3.SelectedText = oDBClasses.feldreadMySQL("Personaldaten", "id", Me.RadTextBox3_5.Text, "Vertragsform")
        Me.RadDropDownList3_3.Refresh()
        Me.RadDropDownList3_5.Text = ""
        Me.RadDropDownList3_5.SelectedText = oDBClasses.feldreadMySQL("Personaldaten", "id", Me.RadTextBox3_5.Text, "Arbeitnehmerueberlassung")
        Me.RadDropDownList3_5.Refresh()
        Me.RadTextBox3_6.DataBindings.Clear()
        Me.RadTextBox3_6.DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource, "Ausgeuebte_Taetigkeit"))
        Me.RadTextBox3_6.Refresh()
        Datafields3(14, 0) = "RadTextBox3_6"
        Datafields3(14, 1) = "Ausgeuebte_Taetigkeit"
        ' Row 0 of both arrays is filled only after every mapping row, so these header values are
        ' the last thing set.
        Datafields3(0, 0) = "14"
        Datafields3(0, 1) = "id"
        Field_Tablebindings3(0, 0) = "8"
        Field_Tablebindings3(0, 1) = "id"
        Field_Tablebindings3(0, 2) = "DropDownList"
        Field_Tablebindings3(0, 3) = ""
    End Sub
    ''' <summary>
    ''' Returns at once when there is no contact number or when Datafields has not been filled by
    ''' the binding setup. Otherwise it writes RadPanel4, RadPanel5 and RadPanel6 in turn to the
    ''' same Kontaktliste row. A panel is written only after the previous one returned an empty
    ''' string, and the first error stops the chain.
    ''' </summary>
    Private Sub Autospeichern()
        If RadTextBox22.Text = "" Or Datafields(0, 0) = Nothing Then
            Exit Sub
        Else
            Dim datensatzID As String
            Dim fehler As String
            Dim speicherstatus2 As String
            datensatzID = MainForm1.Kontaktbearbeitung
            ' The field with the focus hands its value to the row first, then EndEdit commits the
            ' pending edits in the binding source before the controls are written to the database.
            Me.ValidateChildren()
            Me.KontaktlisteBindingSource2.EndEdit()
            Me.Cursor = Cursors.WaitCursor
            ' Update_DatensatzMySQL returns an empty string on success and an error text
            ' otherwise. The record is matched by the "id" column against the number in
            ' RadTextBox22.
            fehler = oDBClasses.Update_DatensatzMySQL(RadPanel4.Controls, "Kontaktliste", Datafields, RadTextBox22.Text, "id", False, Field_Tablebindings)
            If fehler <> "" Then
                ' InStr returns 0 when the text is absent, so only an error that mentions
                ' "Primary" counts as a duplicate contact number. In that case the form is
                ' disposed after the message, and the cursor is left as it is.
                If InStr(fehler, "Primary") > 0 Then
                    speicherstatus2 = RadMessageBox.Show("Fehler beim Speichern. Die Kontaktnummer wurde schon einmal vergeben! Ihre Änderung wurde  n i c h t  gespeichert!.", "Information")
                    Me.Dispose()
                Else
                    RadMessageBox.Show(fehler, "Information")
                    Me.Cursor = Cursors.Default
                End If
            Else
                fehler = oDBClasses.Update_DatensatzMySQL(RadPanel5.Controls, "Kontaktliste", Datafields, RadTextBox22.Text, "id", False, Field_Tablebindings)
                If fehler <> "" Then
                    If InStr(fehler, "Primary") > 0 Then
                        speicherstatus2 = RadMessageBox.Show("Fehler beim Speichern. Die Kontaktnummer wurde schon einmal vergeben! Ihre Änderung wurde  n i c h t  gespeichert!.", "Information")
                        Me.Dispose()
                    Else
                        RadMessageBox.Show(fehler, "Information")
                        Me.Cursor = Cursors.Default
                    End If
                Else
                    fehler = oDBClasses.Update_DatensatzMySQL(RadPanel6.Controls, "Kontaktliste", Datafields, RadTextBox22.Text, "id", False, Field_Tablebindings)
                    If fehler <> "" Then
                        If InStr(fehler, "Primary") > 0 Then
                            speicherstatus2 = RadMessageBox.Show("Fehler beim Speichern. Die Kontaktnummer wurde schon einmal vergeben! Ihre Änderung wurde  n i c h t  gespeichert!.", "Information")
                            Me.Dispose()
                        Else
                            RadMessageBox.Show(fehler, "Information")
                            Me.Cursor = Cursors.Default
                        End If
                    Else
                        ' After a successful save the list is narrowed to rows with Status 'aktiv'
                        ' or 'gesperrt', and the navigator and all field bindings are set up again
                        ' on that source.
                        KontaktlisteBindingSource2.Filter = " Status='aktiv' or Status='gesperrt' "
                        RadBindingNavigator1.BindingSource = KontaktlisteBindingSource2
                        ' {0} is replaced by the row count, so 12 matching rows show as "von 12".
                        RadBindingNavigator1.CountItemFormat = "von {0}"
                        RadBindingNavigator1.Refresh()
                        Feld_DataBindings(Datafields, Field_Tablebindings, KontaktlisteBindingSource2)
                        ' One particular license name gets different label texts and a hidden
                        ' RadDropDownList2.
                        If MainForm1.Lizname = "TORSATEC" Then
                            RadLabel19.Text = "Mgl.-Nr."
                            RadLabel20.Text = "Kontakt-Art"
                            RadLabel21.Text = ""
                            RadDropDownList2.Visible = False
                            RadDropDownList2.Enabled = True
                            RadDropDownList2.Visible = False
                        End If
                        Me.Cursor = Cursors.Default
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reports the outcome through er2: "1" when there is no donation number or Datafields2 is
    ''' still unfilled, "2" when no target is chosen. On a save or a database error, er2 keeps the
    ''' value the caller passed in.
    ''' </summary>
    Private Sub Autospeichern2(ByRef er2 As String)
        If RadTextBox2_1.Text = "" Or Datafields2(0, 0) = Nothing Then
            er2 = "1"
            Exit Sub
        Else
            ' A selected id of 0 or less counts as no choice, so the save is refused before
            ' anything is written.
            If RadDropDownList2_5.SelectedValue <= 0 Then
                er2 = "2"
                RadMessageBox.Show("Es wurde keine 'Spende für' ausgewählt!", "Information")
                Exit Sub
            End If
            Dim fehler2 As String
            Dim speicherstatus As String
            Me.SpendenBindingSource2.EndEdit()
            Me.Cursor = Cursors.WaitCursor
            ' Writes only the controls of RadPanel8 to the Spenden row whose id equals
            ' RadTextBox2_1.
            fehler2 = oDBClasses.Update_DatensatzMySQL(RadPanel8.Controls, "Spenden", Datafields2, RadTextBox2_1.Text, "id", False, Field_Tablebindings2)
            If fehler2 <> "" Then
                If InStr(fehler2, "Primary") > 0 Then
                    speicherstatus = RadMessageBox.Show("Fehler beim Speichern. Die Lfd.-Nr. wurde schon einmal vergeben! Ihre Änderung wurde  n i c h t  gespeichert!", "Information")
                    Me.Dispose()
                Else
                    RadMessageBox.Show(fehler2, "Information")
                    Me.Cursor = Cursors.Default
                End If
            Else
                RadBindingNavigator2.BindingSource = SpendenBindingSource2
                RadBindingNavigator2.CountItemFormat = "von {0}"
                RadBindingNavigator2.Refresh()
                Feld_DataBindings2(Datafields2, Field_Tablebindings2, SpendenBindingSource2)
                ' The total is the sum of Betrag over all Spenden rows whose KontaktID is the
                ' current contact number, followed by the euro sign.
                CommandBarLabel5.Text = "Gesamtbetrag: " + oDBClasses.Summe_feldMySQL("Spenden", "KontaktID", RadTextBox22.Text, "Betrag") + " €"
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub
    ''' <summary>
    ''' Matches on the KontaktID column, using MainForm1.KontaktNr, instead of a row id. This
    ''' updates the personnel record of the current contact. RadTextBox22_TextChanged sets
    ''' KontaktNr, so it must have run for the intended contact.
    ''' </summary>
    Private Sub Autospeichern3(ByRef er2 As String)
        Me.PersonaldatenBindingSource1.EndEdit()
        Me.Cursor = Cursors.WaitCursor
        Dim fehler2 As String = oDBClasses.Update_DatensatzMySQL(RadPanel7.Controls, "Personaldaten", Datafields3, MainForm1.KontaktNr, "KontaktID", False, Field_Tablebindings3)

        If fehler2 <> "" Then
            If InStr(fehler2, "Primary") > 0 Then
                Dim speicherstatus As String = RadMessageBox.Show("Fehler beim Speichern. Die Lfd.-Nr. wurde schon einmal vergeben! Ihre Änderung wurde  n i c h t  gespeichert!.", "Information")
                Me.Dispose()
            Else
                RadMessageBox.Show(fehler2, "Information")
                Me.Cursor = Cursors.Default
            End If
        Else
            RadBindingNavigator3.BindingSource = PersonaldatenBindingSource1
            RadBindingNavigator3.CountItemFormat = "von {0}"
            RadBindingNavigator3.Refresh()
            ' On success, these three clicks run their handlers again before the controls are
            ' rebound. Feld_DataBindings3 runs last, so the personnel controls end up bound to
            ' PersonaldatenBindingSource1.
            RadMenuItem2.PerformClick()
            RadMenuItem7.PerformClick()
            CommandBarButton15.PerformClick()
            Feld_DataBindings3(Datafields3, Field_Tablebindings3, PersonaldatenBindingSource1)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Only header and group-row cells are coloured light grey. Data cells keep their default look.
    ''' The handlers below apply the same rule to the other grids.
    ''' </summary>
    Private Sub RadGridView1_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView1.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    ''' <summary>
    ''' Same header and group colouring for RadGridView17.
    ''' </summary>
    Private Sub RadGridView17_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView17.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    ''' <summary>
    ''' Same header and group colouring for RadGridView18.
    ''' </summary>
    Private Sub RadGridView18_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView18.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    ''' <summary>
    ''' Same header and group colouring for RadGridView19.
    ''' </summary>
    Private Sub RadGridView19_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView19.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    ''' <summary>
    ''' Same header and group colouring for RadGridView3.
    ''' </summary>
    Private Sub RadGridView3_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView3.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub

    ''' <summary>
    ''' Same header and group colouring for RadGridView4.
    ''' </summary>
    Private Sub RadGridView4_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView4.ViewCellFormatting
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub


    ''' <summary>
    ''' Runs on every change of the contact number, including navigation between records.
    ''' MainForm1.AktReNr and AktANr are cleared even when the new text is empty. KontaktNr is
    ''' updated only for a non-empty number.
    ''' </summary>
    Private Sub RadTextBox22_TextChanged(sender As Object, e As EventArgs) Handles RadTextBox22.TextChanged
        MainForm1.AktReNr = ""
        MainForm1.AktANr = ""
        If Me.RadTextBox22.Text <> "" Then
            MainForm1.KontaktNr = Me.RadTextBox22.Text

            ' The photo comes either from a file named after the trimmed contact number in the
            ' Bilder folder under anlagenpath, or from the database through ShowImageFromDb.
            If Not MainForm1.docdigital Then

                ' The folder is created if needed before it is used.
                If Not System.IO.Directory.Exists(MainForm1.anlagenpath & "Bilder") Then
                    System.IO.Directory.CreateDirectory(MainForm1.anlagenpath & "Bilder")
                End If
                ' The previous image is kept so it can be disposed once the picture box holds the
                ' new one. Disposing it while still shown would break painting.
                Dim altesBild As System.Drawing.Image = RadPictureBox1.Image
                ' Trim removes surrounding spaces, so a number typed as " 42 " looks for 42.jpg.
                If System.IO.File.Exists(MainForm1.anlagenpath & "Bilder\" & Trim(Me.RadTextBox22.Text) & ".jpg") Then
                    Using anlage As New System.IO.FileStream(MainForm1.anlagenpath & "Bilder\" & Trim(Me.RadTextBox22.Text) & ".jpg", System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        Using geladen As System.Drawing.Image = System.Drawing.Image.FromStream(anlage)
                            ' An image read with FromStream needs its stream for as long as it
                            ' lives. Copying it into a new Bitmap lets both Using blocks close the
                            ' file, so the jpg is not left locked.
                            RadPictureBox1.Image = New System.Drawing.Bitmap(geladen)
                        End Using
                    End Using
                Else
                    RadPictureBox1.Image = Nothing
                End If
                If altesBild IsNot Nothing Then altesBild.Dispose()
                RadPictureBox1.Refresh()
            Else
                RadPictureBox1.Image = Nothing
                oDBClasses.ShowImageFromDb(RadPictureBox1, Trim(Me.RadTextBox22.Text) & ".jpg")
                RadPictureBox1.Refresh()
            End If
            ' LastMenuItem1 holds the last tab shown, and 0 means none. For 1, 2, 3 and 6 to 10,
            ' the matching menu item is clicked again, so the same view reloads for the new
            ' contact. Any other value does nothing.
            If MainForm1.LastMenuItem1 = 0 Then Exit Sub

            If MainForm1.LastMenuItem1 = 6 Then
                RadMenuItem6.PerformClick()
            End If
            If MainForm1.LastMenuItem1 = 7 Then
                RadMenuItem7.PerformClick()
            End If
            If MainForm1.LastMenuItem1 = 8 Then
                RadMenuItem8.PerformClick()
            End If
            If MainForm1.LastMenuItem1 = 9 Then
                RadMenuItem9.PerformClick()
            End If
            If MainForm1.LastMenuItem1 = 10 Then
                RadMenuItem10.PerformClick()
            End If
            If MainForm1.LastMenuItem1 = 1 Then
                RadMenuItem1.PerformClick()
            End If
            If MainForm1.LastMenuItem1 = 2 Then
                RadMenuItem2.PerformClick()
            End If


            If MainForm1.LastMenuItem1 = 3 Then
                RadMenuItem3.PerformClick()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows RadGridView1 and hides every other panel and grid in this area. It stores 6 in
    ''' LastMenuItem1 so that a later contact change reloads this view.
    ''' </summary>
    Private Sub RadMenuItem6_Click(sender As Object, e As EventArgs) Handles RadMenuItem6.Click
        Dim da As New MySqlDataAdapter
        Dim ds As New DataSet
        Dim m_datatable As New DataTable
        Dim sqlquery As String
        Dim orderquery As String
        Dim commandBuilder As New MySqlCommandBuilder

        RadGridView1.Visible = True
        RadPanel2.Visible = False
        RadPanel3.Visible = False
        RadGridView17.Visible = False
        RadGridView18.Visible = False
        RadGridView19.Visible = False
        RadGridView3.Visible = False
        RadGridView4.Visible = False
        SplitContainer1.Visible = False
        RadPanel9.Visible = False
        RadGridView2.Visible = False

        MainForm1.LastMenuItem1 = 6
        oleConn1 = Nothing

        orderquery = ""

        ' Without a contact number the method stops after switching the view, so the grid stays
        ' visible but is not reloaded and the menu colours are not changed.
        If RadTextBox22.Text = "" Then
            Exit Sub
        Else
        End If

        ' Backslashes are doubled and single quotes doubled before the value is put into the
        ' quoted literal. For example, O'Neil becomes O''Neil and a\b becomes a\\b.
        Dim kontaktID As String = Replace(Replace(RadTextBox22.Text, "\", "\\"), "'", "''")
        ' Rows are sorted by Anmeldedatum in descending order, so the newest registration is
        ' first.
        sqlquery = "SELECT * FROM Veranstaltungsteilnehmerabfrage Where KontaktID='" & kontaktID & "' ORDER BY Anmeldedatum DESC "
        ' The loader gets an empty orderquery, since the ORDER BY is already in sqlquery.
        oDBClasses.Load_RadDatagridMySql(sqlquery, RadGridView1, m_datatable, ds, oleConn1, da, orderquery, commandBuilder, VeranstaltungsteilnehmerabfrageBindingSource2)

        ' The other menu items get a transparent background with white text, and RadMenuItem6 is
        ' marked as the active one with silver background and black text.
        Me.RadMenuItem3.FillPrimitive.BackColor = Color.Transparent
        Me.RadMenuItem3.ForeColor = Color.White
        Me.RadMenuItem7.FillPrimitive.BackColor = Color.Transparent
        Me.RadMenuItem7.ForeColor = Color.White
        Me.RadMenuItem8.FillPrimitive.BackColor = Color.Transparent
        Me.RadMenuItem8.ForeColor = Color.White
        Me.RadMenuItem9.FillPrimitive.BackColor = Color.Transparent
        Me.RadMenuItem9.ForeColor = Color.White
        Me.RadMenuItem10.FillPrimitive.BackColor = Color.Transparent
        Me.RadMenuItem10.ForeColor = Color.White

        Me.RadMenuItem6.FillPrimitive.BackColor = Color.Silver
        Me.RadMenuItem6.ForeColor = Color.Black

        Me.RadMenuItem2.FillPrimitive.BackColor = Color.Transparent
        Me.RadMenuItem2.ForeColor = Color.White
        Me.RadMenuItem1.FillPrimitive.BackColor = Color.Transparent
        Me.RadMenuItem1.ForeColor = Color.White
    End Sub
End Class
