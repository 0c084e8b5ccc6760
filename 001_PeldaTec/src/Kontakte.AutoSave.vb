' Writes the contact form's edit panels back to MySQL and then rebuilds the bindings and the
' contact picker. Autospeichern, Autospeichern2 and Autospeichern3 handle the contact, donation
' and personnel records. Each one commits the pending BindingSource edit and then passes a panel's
' Controls to Update_DatensatzMySQL, together with a Datafields table that maps control names to
' columns and a Field_Tablebindings table that describes the lookup dropdowns. A message
' containing "Primary" disposes the form; any other error message is shown and the save stops.
' Autospeichern3 reads Datafields3 and Field_Tablebindings3 before Feld_DataBindings3 rebuilds
' them, so both must already hold the mapping. Picking an entry in RadDropDownList1 reopens the
' shared connection and loads just that one contact row into the dataset.
Imports Telerik.WinControls
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.UI
Imports Devart.Data.MySql
Imports WellaRia.FacturX
Imports Telerik.WinControls.Data
Imports Telerik.Windows.Documents.Fixed.FormatProviders
Partial Public Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Binds the personnel controls to myBindingSource and fills both ByRef tables in place, so the
    ''' caller's arrays must already be large enough for row 14 and column 3. Existing bindings are
    ''' cleared first, so calling it again after a save does not stack a second binding on a
    ''' control.
    ''' </summary>
    Private Sub Feld_DataBindings3(ByRef Datafields3(,) As String, ByRef Field_Tablebindings3(,) As String, ByRef myBindingSource As BindingSource)
        ' und jetzt erstmal die DataBindings der Felder aufbauen!
        RadTextBox3_1.DataBindings.Clear()
        ' With formatting enabled and the "dd.MM.yyyy" format, the date is shown as two-digit day,
        ' two-digit month and four-digit year, separated by dots. OnPropertyChanged pushes every
        ' edit to the row immediately rather than waiting for focus to leave.
        RadTextBox3_1.DataBindings.Add(New Binding("Text", myBindingSource, "Familienstand_seit", True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "dd.MM.yyyy"))
        RadTextBox3_1.Refresh()

        ' Each Datafields3 row pairs a control name (column 0) with the table column it is saved
        ' to (column 1), and this is the table Update_DatensatzMySQL receives. The column name
        ' repeats the binding's data member, so a renamed column must be changed in both places.
        Datafields3(1, 0) = "RadTextBox3_1"
        Datafields3(1, 1) = "Familienstand_seit"

        RadTextBox3_2.DataBindings.Clear()
        RadTextBox3_2.DataBindings.Add(New Binding("Text", myBindingSource, "Praktikum_vom", True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "dd.MM.yyyy"))
        RadTextBox3_2.Refresh()

        Datafields3(2, 0) = "RadTextBox3_2"
        Datafields3(2, 1) = "Praktikum_vom"

        RadTextBox3_3.DataBindings.Clear()
        RadTextBox3_3.DataBindings.Add(New Binding("Text", myBindingSource, "Praktikum_bis", True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "dd.MM.yyyy"))
        RadTextBox3_3.Refresh()

        Datafields3(3, 0) = "RadTextBox3_3"
        Datafields3(3, 1) = "Praktikum_bis"

        RadTextBox3_4.DataBindings.Clear()
        ' Unlike the three date fields, this binding has no format and uses the default update
        ' mode.
        RadTextBox3_4.DataBindings.Add(New Binding("Text", myBindingSource, "Weitere_Infos"))
        RadTextBox3_4.Refresh()

        Datafields3(4, 0) = "RadTextBox3_4"
        Datafields3(4, 1) = "Weitere_Infos"

        ' RadDropDownList3_1 to 3_3 and 3_5 are registered for saving but get no data binding
        ' here; their text is filled from direct database reads further down.
        Datafields3(5, 0) = "RadDropDownList3_1"
        Datafields3(5, 1) = "Geschlecht"

        Datafields3(6, 0) = "RadDropDownList3_2"
        Datafields3(6, 1) = "Familienstand"

        Datafields3(7, 0) = "RadDropDownList3_3"
        Datafields3(7, 1) = "Vertragsform"

        'RadDropDownList Stellung Beruf
        RadDropDownList3_4.DataBindings.Clear()
        ' Lookup dropdown: it lists Personenkreis from Stellung_BerufBindingSource and stores the
        ' matching id. Because SelectedValue is bound to Stellung_Beruf, choosing an entry writes
        ' that id into the personnel row.
        RadDropDownList3_4.DisplayMember = "Personenkreis" 'SpaltenNAME in StellungBeruf
        RadDropDownList3_4.ValueMember = "id"
        RadDropDownList3_4.DataSource = Stellung_BerufBindingSource
        RadDropDownList3_4.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "Stellung_Beruf"))
        RadDropDownList3_4.Refresh()

        Datafields3(8, 0) = "RadDropDownList3_4"
        Datafields3(8, 1) = "Stellung_Beruf"

        ' Field_Tablebindings3 rows hold the field name, the target column, the display column of
        ' the lookup table and its value column, in that order; rows 4, 6 and 7 are the three
        ' lookup dropdowns.
        Field_Tablebindings3(4, 0) = "Stellung_Beruf" 'Feldname
        Field_Tablebindings3(4, 1) = "Stellung_Beruf" 'Datenfeld "Stellung_Beruf" in Tabelle "Personaldaten"
        Field_Tablebindings3(4, 2) = "Personenkreis" 'SpaltenNAME in Stellung_Beruf
        Field_Tablebindings3(4, 3) = "id"            'ID-Text in Tabelle Berufe

        'RadDropDownList Arbeitnehmerueberlassung
        Datafields3(9, 0) = "RadDropDownList3_5"
        Datafields3(9, 1) = "Arbeitnehmerueberlassung"

        'für das Feld "Schulabschluss"
        RadDropDownList3_6.DataBindings.Clear()
        RadDropDownList3_6.DisplayMember = "Personenkreis"
        RadDropDownList3_6.ValueMember = "id"
        ' Same pattern as Stellung_Beruf, with the school-leaving lookup supplying the list and
        ' Schulabschluss receiving the id.
        RadDropDownList3_6.DataSource = SchulabschlussBindingSource
        RadDropDownList3_6.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "Schulabschluss"))
        RadDropDownList3_6.Refresh()

        Datafields3(10, 0) = "RadDropDownList3_6"
        Datafields3(10, 1) = "Schulabschluss"

        Field_Tablebindings3(6, 0) = "Schulabschluss" 'Feldname
        Field_Tablebindings3(6, 1) = "Schulabschluss" 'Datenfeld "Schulabschluss" in Tabelle "Personaldaten"
        Field_Tablebindings3(6, 2) = "Personenkreis" 'SpaltenNAME in Schulabschluss
        Field_Tablebindings3(6, 3) = "id"            'ID-Text in Tabelle

        'für das Feld "Ausbildungsabschluss"
        RadDropDownList3_7.DataBindings.Clear()
        RadDropDownList3_7.DisplayMember = "Personenkreis"
        RadDropDownList3_7.ValueMember = "id"
        ' Same pattern again, fed by AusbildungsabschlussBindingSource and written to
        ' Ausbildungsabschluss.
        RadDropDownList3_7.DataSource = AusbildungsabschlussBindingSource
        RadDropDownList3_7.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "Ausbildungsabschluss"))
        RadDropDownList3_7.Refresh()

        Datafields3(11, 0) = "RadDropDownList3_7"
        Datafields3(11, 1) = "Ausbildungsabschluss"

        Field_Tablebindings3(7, 0) = "Ausbildungsabschluss" 'Feldname
        Field_Tablebindings3(7, 1) = "Ausbildungsabschluss" 'Datenfeld "Ausbildungsabschluss" in Tabelle "Personaldaten"
        Field_Tablebindings3(7, 2) = "Personenkreis" 'SpaltenNAME in Ausbildungsabschluss
        Field_Tablebindings3(7, 3) = "id"            'ID-Text in Tabelle

        RadTextBox3_5.DataBindings.Clear()
        ' The Text of RadTextBox3_5 becomes the key for the four feldreadMySQL reads below, so
        ' this binding and Refresh must come before them.
        RadTextBox3_5.DataBindings.Add(New Binding("Text", myBindingSource, "id"))
        RadTextBox3_5.Refresh()

        Datafields3(13, 0) = "RadTextBox3_5"
        Datafields3(13, 1) = "id"

        RadTextBox3_6.DataBindings.Clear()
        RadTextBox3_6.DataBindings.Add(New Binding("Text", myBindingSource, "Ausgeuebte_Taetigkeit"))
        RadTextBox3_6.Refresh()

        Datafields3(14, 0) = "RadTextBox3_6"
        Datafields3(14, 1) = "Ausgeuebte_Taetigkeit"
        'ComboboxLaden

        RadDropDownList3_1.Text = ""
        ' Reads the Geschlecht column of the Personaldaten row whose id equals RadTextBox3_5.Text,
        ' and puts it into the dropdown as SelectedText.
        RadDropDownList3_1.SelectedText = oDBClasses.feldreadMySQL("Personaldaten", "id", RadTextBox3_5.Text, "Geschlecht")
        RadDropDownList3_1.Refresh()

        RadDropDownList3_2.Text = ""
        RadDropDownList3_2.SelectedText = oDBClasses.feldreadMySQL("Personaldaten", "id", RadTextBox3_5.Text, "Familienstand")
        RadDropDownList3_2.Refresh()

        RadDropDownList3_3.Text = ""
        RadDropDownList3_3.SelectedText = oDBClasses.feldreadMySQL("Personaldaten", "id", RadTextBox3_5.Text, "Vertragsform")
        RadDropDownList3_3.Refresh()

        RadDropDownList3_5.Text = ""
        RadDropDownList3_5.SelectedText = oDBClasses.feldreadMySQL("Personaldaten", "id", RadTextBox3_5.Text, "Arbeitnehmerueberlassung")
        RadDropDownList3_5.Refresh()

        'DropDowns:
        Datafields3(0, 0) = "14"
        Datafields3(0, 1) = "id"

        Field_Tablebindings3(0, 0) = "8"
        Field_Tablebindings3(0, 1) = "id"
        Field_Tablebindings3(0, 2) = "DropDownList"
        Field_Tablebindings3(0, 3) = ""

    End Sub

    ''' <summary>
    ''' Saves the main contact. It returns at once when RadTextBox22 is empty or the mapping's first
    ''' cell is Nothing, which means no record is loaded or Feld_DataBindings has not filled
    ''' Datafields yet.
    ''' </summary>
    Private Sub Autospeichern()

        If (RadTextBox22.Text = "") Or (Datafields(0, 0) = Nothing) Then Exit Sub

        Dim Errmsg, Errmsg1 As String

        Dim AktFeld As String 'Hilfsvariable zur Speicherung des Feldnamens, zu dem bei Fehler zurückgesprungen werden soll, da zunächst die "neue" ID geändert und damit der Datensatz gewechselt wird und alle weiteren Eingaben wegfallen!

        ' The id text is kept here so that the picker can select the same contact again after it
        ' is reloaded; CInt at the reselect throws if the text is not an integer.
        AktFeld = RadTextBox22.Text

        ' The field with the focus hands its value to the row first, then EndEdit commits the
        ' pending edit to the row before the panel values are written.
        Me.ValidateChildren()
        KontaktlisteBindingSource1.EndEdit()

        Me.Cursor = Cursors.WaitCursor

        ' The three panels are written one after another to the same Kontaktliste row, keyed by
        ' id. An error stops before the remaining panels, so panels already written stay stored.
        Errmsg = oDBClasses.Update_DatensatzMySQL(RadPanel4.Controls, "Kontaktliste", Datafields, RadTextBox22.Text, "id", False, Field_Tablebindings)

        If Errmsg <> "" Then
            ' InStr with CompareMethod.Binary is case-sensitive, so only "Primary" spelled this
            ' way counts as a duplicate key. In that branch the form is disposed without the
            ' cursor being reset, and Errmsg1 only receives the dialog result as text.
            If InStr(Errmsg, "Primary", CompareMethod.Binary) > 0 Then
                Errmsg1 = CStr(RadMessageBox.Show("Fehler beim Speichern. Die Kontaktnummer wurde schon einmal vergeben! Ihre Änderung wurde  n i c h t  gespeichert!.", "Information"))
                Me.Dispose()
                Exit Sub
            Else
                RadMessageBox.Show(Errmsg, "Information")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End If

        ' Same save and error handling for the second panel.
        Errmsg = oDBClasses.Update_DatensatzMySQL(RadPanel5.Controls, "Kontaktliste", Datafields, RadTextBox22.Text, "id", False, Field_Tablebindings)

        If Errmsg <> "" Then
            If InStr(Errmsg, "Primary", CompareMethod.Binary) > 0 Then
                Errmsg1 = CStr(RadMessageBox.Show("Fehler beim Speichern. Die Kontaktnummer wurde schon einmal vergeben! Ihre Änderung wurde  n i c h t  gespeichert!.", "Information"))
                Me.Dispose()
                Exit Sub
            Else
                RadMessageBox.Show(Errmsg, "Information")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End If

        ' Same save and error handling for the third panel.
        Errmsg = oDBClasses.Update_DatensatzMySQL(RadPanel6.Controls, "Kontaktliste", Datafields, RadTextBox22.Text, "id", False, Field_Tablebindings)

        If Errmsg <> "" Then
            If InStr(Errmsg, "Primary", CompareMethod.Binary) > 0 Then
                Errmsg1 = CStr(RadMessageBox.Show("Fehler beim Speichern. Die Kontaktnummer wurde schon einmal vergeben! Ihre Änderung wurde  n i c h t  gespeichert!.", "Information"))
                Me.Dispose()
                Exit Sub
            Else
                RadMessageBox.Show(Errmsg, "Information")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End If

        ' The filter again shows only contacts with status aktiv or gesperrt. The navigator is
        ' reattached so that its "von {0}" count reflects the filtered rows.
        KontaktlisteBindingSource1.Filter = " Status='aktiv' or Status='gesperrt' "
        RadBindingNavigator1.BindingSource = KontaktlisteBindingSource1
        RadBindingNavigator1.CountItemFormat = "von {0}"
        RadBindingNavigator1.Refresh()

        ' Rebuilds the main contact bindings and the Datafields/Field_Tablebindings tables against
        ' the refreshed binding source.
        Feld_DataBindings(Datafields, Field_Tablebindings, KontaktlisteBindingSource1)

        ' Chooses the query for the picker labels. For TORSATEC, CuraPatNr is added in
        ' parentheses. For a company the label reads id - Firma Firma_Zusatz Vorname NAME
        ' (CuraPatNr) | Plz Ort , Adresse Tel_gesch / Tel_priv; without a company the name comes
        ' first and Tel_priv and Tel_gesch swap places.
        If MainForm1.Lizname = "TORSATEC" Then
            strSQL4 = "Select id, Case When Firma<>'' then LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as CHAR)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Firma)),LTRIM_ORACLE(RTRIM_ORACLE(Firma_Zusatz)),LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_gesch,'/',Tel_priv)) ELSE LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as char)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_priv,'/',Tel_gesch)) END AS KontaktCode From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') ORDER BY id,Name,Vorname,Firma"
            ' When Bereich is not ALLGEMEIN, only contacts with a sonstigedaten row whose
            ' Landesverband or Arbeitskreis matches Bereich are listed. Both sides are uppercased,
            ' so the match ignores case, and the value reaches the SQL through SqlTextLiteral.
            If UCase(MainForm1.Bereich) <> "ALLGEMEIN" Then
                strSQL4 = "Select id, Case When Firma<>'' then LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as CHAR)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Firma)),LTRIM_ORACLE(RTRIM_ORACLE(Firma_Zusatz)),LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_gesch,'/',Tel_priv)) ELSE LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as char)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_priv,'/',Tel_gesch)) END AS KontaktCode From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') And id " &
                               "IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER(" & SqlTextLiteral(Trim(UCase(MainForm1.Bereich))) & ") OR Upper(sonstigedaten.Arbeitskreis)=UPPER(" & SqlTextLiteral(Trim(UCase(MainForm1.Bereich))) & "))) ORDER BY id,Name,Vorname,Firma"
            End If
        Else
            ' For all other licences the label has the same shape without CuraPatNr. MySQL
            ' CONCAT_WS skips NULL arguments, so an empty field only leaves extra spacing.
            strSQL4 = "Select id, Case When Firma<>'' then LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as CHAR)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Firma)),LTRIM_ORACLE(RTRIM_ORACLE(Firma_Zusatz)),LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'|',Plz,Ort,',',Adresse,Tel_gesch,'/',Tel_priv)) ELSE LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as char)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'|',Plz,Ort,',',Adresse,Tel_priv,'/',Tel_gesch)) END AS KontaktCode From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') ORDER BY id,Name,Vorname,Firma"
        End If

        ' Personal mode replaces whichever query was chosen above and appends the facility name
        ' from Einrichtung. Nested CONCAT yields NULL as soon as any part is NULL, including a
        ' subquery that finds no facility, and the whole label is then NULL.
        If MainForm1.Personal Then
            strSQL4 = "Select id, Case When Firma<>'' then LTRIM_ORACLE(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(RTRIM_ORACLE(cast(id as CHAR)),' - '),LTRIM_ORACLE(RTRIM_ORACLE(Firma))),' '),LTRIM_ORACLE(RTRIM_ORACLE(Vorname))),' '),LTRIM_ORACLE(RTRIM_ORACLE(NAME))),' ('),LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr))),')'),' / '),(Select Name from Einrichtung where ID = Kontaktliste.Angeh_EinrichtungID))) ELSE LTRIM_ORACLE(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(RTRIM_ORACLE(cast(id as char)),' - '),LTRIM_ORACLE(RTRIM_ORACLE(Vorname))),' '),LTRIM_ORACLE(RTRIM_ORACLE(NAME))),' ('),LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr))),')'),' / '),(Select Name from Einrichtung where ID = Kontaktliste.Angeh_EinrichtungID))) END AS KontaktCode From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') ORDER BY id,Name,Vorname,Firma"
        End If

        ' Fills RadDropDownList1 over the shared oleConn1, showing KontaktCode and using id as the
        ' value.
        oDBClasses.Load_ComboboxMySQL(strSQL4, RadDropDownList1, oleConn1, "KontaktCode", "id")

        With RadDropDownList1
            ' Contains mode suggests any entry whose label contains the typed text, so typing a
            ' town or phone number also finds contacts.
            .DropDownListElement.AutoCompleteSuggest.SuggestMode = Telerik.WinControls.UI.SuggestMode.Contains
        End With

        ' The picker is reset and then pointed at the saved id. When this changes the selection,
        ' the SelectedIndexChanged handler below reloads that contact.
        RadDropDownList1.Text = "--- Auswahl ---"
        RadDropDownList1.Refresh()
        RadDropDownList1.SelectedValue = CInt(AktFeld)
        RadDropDownList1.Refresh()

        ' For TORSATEC the labels are renamed and RadDropDownList2 is hidden while left enabled.
        If MainForm1.Lizname = "TORSATEC" Then
            RadLabel19.Text = "Mgl.-Nr."
            RadLabel20.Text = "Kontakt-Art"
            RadLabel21.Text = ""
            RadDropDownList2.Visible = False
            RadDropDownList2.Enabled = True
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    ''' <summary>
    ''' Saves the donation record from RadPanel8 to Spenden, keyed by the id in RadTextBox2_1. er2
    ''' is set to "1" when there is nothing to save and to "2" when no recipient is chosen; on the
    ''' other paths it keeps the caller's value.
    ''' </summary>
    Private Sub Autospeichern2(ByRef er2 As String)

        If (RadTextBox2_1.Text = "") Or (Datafields2(0, 0) = Nothing) Then
            er2 = "1"
            Exit Sub
        End If

        If RadDropDownList2_5.SelectedValue <= 0 Then
            er2 = "2"
            RadMessageBox.Show("Es wurde keine 'Spende für' ausgewählt!", "Information")
            Exit Sub
        End If

        ' Commits the pending edit so that the bound row holds the current input before the panel
        ' values are written.
        SpendenBindingSource1.EndEdit()

        Me.Cursor = Cursors.WaitCursor

        Dim Errmsg2, Errmsg1 As String
        Errmsg2 = oDBClasses.Update_DatensatzMySQL(RadPanel8.Controls, "Spenden", Datafields2, RadTextBox2_1.Text, "id", False, Field_Tablebindings2)

        If Errmsg2 <> "" Then
            If InStr(Errmsg2, "Primary", CompareMethod.Binary) > 0 Then
                Errmsg1 = CStr(RadMessageBox.Show("Fehler beim Speichern. Die Lfd.-Nr. wurde schon einmal vergeben! Ihre Änderung wurde  n i c h t  gespeichert!.", "Information"))
                Me.Dispose()
                Exit Sub
            Else
                RadMessageBox.Show(Errmsg2, "Information")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End If

        RadBindingNavigator2.BindingSource = SpendenBindingSource1
        RadBindingNavigator2.CountItemFormat = "von {0}"
        RadBindingNavigator2.Refresh()

        ' Rebuilds the donation bindings and the Datafields2/Field_Tablebindings2 tables after the
        ' save.
        Feld_DataBindings2(Datafields2, Field_Tablebindings2, SpendenBindingSource1)

        ' Sums Betrag over every Spenden row of the contact in RadTextBox22 and shows the total
        ' with a euro sign.
        CommandBarLabel5.Text = "Gesamtbetrag: " & oDBClasses.Summe_feldMySQL("Spenden", "KontaktID", RadTextBox22.Text, "Betrag") & " €"

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Saves the personnel panel RadPanel7 into Personaldaten. The row is keyed by KontaktID equal
    ''' to MainForm1.KontaktNr, not by the row's own id.
    ''' </summary>
    Private Sub Autospeichern3(ByRef er2 As String)

        PersonaldatenBindingSource1.EndEdit()

        Me.Cursor = Cursors.WaitCursor

        Dim Errmsg, Errmsg1 As String
        Errmsg = oDBClasses.Update_DatensatzMySQL(RadPanel7.Controls, "Personaldaten", Datafields3, MainForm1.KontaktNr, "KontaktID", False, Field_Tablebindings3)

        If Errmsg <> "" Then
            If InStr(Errmsg, "Primary", CompareMethod.Binary) > 0 Then
                Errmsg1 = CStr(RadMessageBox.Show("Fehler beim Speichern. Die Lfd.-Nr. wurde schon einmal vergeben! Ihre Änderung wurde  n i c h t  gespeichert!.", "Information"))
                Me.Dispose()
                Exit Sub
            Else
                RadMessageBox.Show(Errmsg, "Information")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End If

        ' Reattaches the navigator so that its count and position follow
        ' PersonaldatenBindingSource1 after the save.
        RadBindingNavigator3.BindingSource = PersonaldatenBindingSource1
        RadBindingNavigator3.CountItemFormat = "von {0}"
        RadBindingNavigator3.Refresh()

        'Berufserfahrungen:
        RadMenuItem2.PerformClick()
        'zurück zu Stammdaten
        RadMenuItem7.PerformClick()

        ' The two menu clicks above and this button click run their Click handlers synchronously,
        ' one after another, before the bindings are rebuilt.
        CommandBarButton15.PerformClick()

        ' Rebinding also reruns the feldreadMySQL reads, so the four unbound dropdowns show the
        ' values as stored.
        Feld_DataBindings3(Datafields3, Field_Tablebindings3, PersonaldatenBindingSource1)

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Colours header and group cells light gray; data cells are not touched by this handler.
    ''' </summary>
    Private Sub RadGridView1_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView1.ViewCellFormatting

        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If

    End Sub

    ''' <summary>
    ''' Same header and group shading for RadGridView17.
    ''' </summary>
    Private Sub RadGridView17_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView17.ViewCellFormatting

        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If

    End Sub

    ''' <summary>
    ''' Same shading for RadGridView18.
    ''' </summary>
    Private Sub RadGridView18_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView18.ViewCellFormatting

        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If

    End Sub

    ''' <summary>
    ''' Same shading for RadGridView19.
    ''' </summary>
    Private Sub RadGridView19_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView19.ViewCellFormatting

        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If

    End Sub

    ''' <summary>
    ''' Same shading for RadGridView3.
    ''' </summary>
    Private Sub RadGridView3_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView3.ViewCellFormatting

        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If

    End Sub

    ''' <summary>
    ''' Same shading for RadGridView4.
    ''' </summary>
    Private Sub RadGridView4_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView4.ViewCellFormatting

        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If

    End Sub

    Private Sub RadDropDownList1_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles RadDropDownList1.SelectedIndexChanged
        If IsNothing(Me.RadDropDownList1.SelectedValue) = True Then
            Exit Sub
        End If
        ' While the list is being bound, SelectedValue can be the row object itself, whose
        ' ToString contains "System.Data.DataRowView"; only a real id value triggers the reload.
        If InStr(RadDropDownList1.SelectedValue.ToString, "System.Data.DataRowView") = 0 Then
            ' Connection öffnen
            If oleConn1 IsNot Nothing Then oleConn1.Close()
            ' The placeholders XXX, YYY, ZZZ and PPP in the stored connection string are replaced
            ' with the server, database name, port and password from LoginForm1.
            oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
            oleConn1.Open()
            ' DataAdapter auf Kontaktstamm erzeugen
            KontaktlisteTableAdapter1 = New MySqlDataAdapter
            ' Binding Source erzeugen
            KontaktlisteBindingSource1 = New BindingSource()
            ' Tabelle clearen
            PeldatecDataSet11.kontaktliste.Clear()
            ' Select-Befehl deklarieren
            KontaktlisteTableAdapter1.SelectCommand = New MySqlCommand("Select ID, Anr_Titel, Vorname, Name, Firma, Firma_Zusatz, Adresse, Adresse_Zusatz, PLZ, Ort, Land, Bemerkungen, Email, Tel_gesch, Tel_priv, Mobil, Fax, Webseite, CuraPatNr, Angeh_Name, Angeh_EinrichtungID, Status From Kontaktliste where id=:id", oleConn1)
            ' The :id parameter takes the selected value, so Fill loads at most the one matching
            ' contact into the cleared kontaktliste table.
            KontaktlisteTableAdapter1.SelectCommand.Parameters.AddWithValue("id", RadDropDownList1.SelectedValue)
            ' DataAdapter füllen
            KontaktlisteTableAdapter1.Fill(PeldatecDataSet11, "kontaktliste")
            ' Teilnehmer-Binding Source neu einstellen
            KontaktlisteBindingSource1.DataMember = "kontaktliste"
            ' DataSource definieren
            KontaktlisteBindingSource1.DataSource = PeldatecDataSet11
            ' Filterbedingung aufheben
            KontaktlisteBindingSource1.Filter = Nothing
            Me.Refresh()
        End If
        ' Both numbers are cleared on every non-empty selection, including values skipped by the
        ' DataRowView check.
        MainForm1.AktReNr = ""
        MainForm1.AktANr = ""
    End Sub

End Class
