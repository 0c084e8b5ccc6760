Imports System.IO
Imports System.Net.Mail
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI

Partial Public Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' RadTextBox22 holds the current contact id, which the queries below use as KontaktID. Each
    ''' change clears the current invoice and registration numbers so that numbers from the previous
    ''' contact are not reused. A non-empty id is then published as MainForm1.KontaktNr, its picture
    ''' is loaded, and the view that was last shown is reloaded.
    ''' </summary>
    Private Sub RadTextBox22_TextChanged(sender As Object, e As EventArgs) Handles RadTextBox22.TextChanged
        MainForm1.AktReNr = ""
        MainForm1.AktANr = ""
        ' With an empty box nothing else runs, so the picture and grids keep showing the previous
        ' contact.
        If RadTextBox22.Text <> "" Then
            MainForm1.KontaktNr = RadTextBox22.Text
            ' When docdigital is False, the picture is read from a file under anlagenpath;
            ' otherwise it comes from the database. Both ways name it by the trimmed id plus
            ' ".jpg". For example, id " 42 " gives anlagenpath & "Bilder\42.jpg", so anlagenpath
            ' must end with a path separator.
            If MainForm1.docdigital = False Then
                ' The Bilder folder is created if it is missing, even when no picture is found
                ' afterwards.
                If Not Directory.Exists(MainForm1.anlagenpath & "Bilder") Then
                    Directory.CreateDirectory(MainForm1.anlagenpath & "Bilder")
                End If
                ' The old image is held here and disposed only after the picture box has been
                ' given its replacement, so the box never shows a disposed image.
                Dim altesBild As Image = RadPictureBox1.Image
                If (System.IO.File.Exists(MainForm1.anlagenpath & "Bilder\" & Trim(RadTextBox22.Text) & ".jpg") = True) Then
                    ' Image.FromStream needs its stream to stay open for the image's lifetime.
                    ' Copying the image into a new Bitmap lets both the stream and the decoded
                    ' image be disposed here, which releases the file while the copy stays usable.
                    Using FS As New FileStream(MainForm1.anlagenpath & "Bilder\" & Trim(RadTextBox22.Text) & ".jpg", FileMode.Open, FileAccess.Read)
                        Using img As Image = Image.FromStream(FS)
                            RadPictureBox1.Image = New Bitmap(img)
                        End Using
                    End Using
                Else
                    ' With no file for this contact, the picture is cleared rather than keeping
                    ' the previous contact's picture.
                    RadPictureBox1.Image = Nothing
                End If
                If altesBild IsNot Nothing Then altesBild.Dispose()
                RadPictureBox1.Refresh()
            Else
                RadPictureBox1.Image = Nothing
                ' The database lookup uses the same "<trimmed id>.jpg" name as the file branch.
                oDBClasses.ShowImageFromDb(RadPictureBox1, Trim(RadTextBox22.Text) & ".jpg")
                RadPictureBox1.Refresh()
            End If
            ' LastMenuItem1 records the last view that was opened; RadMenuItem6_Click, for
            ' example, sets it to 6. Clicking that menu item again reloads the view for the new
            ' contact. A value of 0, or any value not listed here, reloads nothing.
            If MainForm1.LastMenuItem1 = 0 Then Exit Sub
            If MainForm1.LastMenuItem1 = 6 Then RadMenuItem6.PerformClick()
            If MainForm1.LastMenuItem1 = 7 Then RadMenuItem7.PerformClick()
            If MainForm1.LastMenuItem1 = 8 Then RadMenuItem8.PerformClick()
            If MainForm1.LastMenuItem1 = 9 Then RadMenuItem9.PerformClick()
            If MainForm1.LastMenuItem1 = 10 Then RadMenuItem10.PerformClick()
            If MainForm1.LastMenuItem1 = 1 Then RadMenuItem1.PerformClick()
            If MainForm1.LastMenuItem1 = 2 Then RadMenuItem2.PerformClick()
            If MainForm1.LastMenuItem1 = 3 Then RadMenuItem3.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the contact drop-down, which always lists only contacts with status aktiv or
    ''' gesperrt. The query depends on DFilter, Lizname, Bereich and Personal. Personal is checked
    ''' last, so its query replaces whichever licence-based query was built before it.
    ''' </summary>
    Private Sub CommandBarButton1_Click(sender As Object, e As EventArgs) Handles CommandBarButton1.Click
        ' Without a DFilter, the binding source shows only aktiv and gesperrt rows. With one, fil
        ' becomes the binding-source filter, and DFilter is inserted unchanged into the SQL, so it
        ' must be a valid SQL condition.
        If MainForm1.DFilter = "" Then
            KontaktlisteBindingSource1.Filter = " Status='aktiv' or Status='gesperrt' "
            If MainForm1.Lizname = "TORSATEC" Then
                ' The TORSATEC label adds CuraPatNr in parentheses. Concat_WS joins the parts with
                ' spaces and skips NULL parts. A contact with a Firma lists the company first and
                ' the business phone before the private phone; one without a Firma lists the
                ' private phone first.
                strSQL4 = "Select id, Case When Firma<>'' then LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as CHAR)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Firma)),LTRIM_ORACLE(RTRIM_ORACLE(Firma_Zusatz)),LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_gesch,'/',Tel_priv)) ELSE LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as char)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_priv,'/',Tel_gesch)) END AS KontaktCode From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') ORDER BY id,Name,Vorname,Firma"
                ' A Bereich other than "ALLGEMEIN", in any case, limits the list to contacts whose
                ' Landesverband or Arbeitskreis matches it. For example, Bereich "Nord" is
                ' trimmed, upper-cased and escaped, and then compared as 'NORD' against the
                ' upper-cased columns.
                If UCase(MainForm1.Bereich) <> "ALLGEMEIN" Then
                    strSQL4 = "Select id, Case When Firma<>'' then LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as CHAR)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Firma)),LTRIM_ORACLE(RTRIM_ORACLE(Firma_Zusatz)),LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_gesch,'/',Tel_priv)) ELSE LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as char)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_priv,'/',Tel_gesch)) END AS KontaktCode From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') And id IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & Replace(Replace(Trim(UCase(MainForm1.Bereich)), "\", "\\"), "'", "''") & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & Replace(Replace(Trim(UCase(MainForm1.Bereich)), "\", "\\"), "'", "''") & "'))) ORDER BY id,Name,Vorname,Firma"
                End If
            Else
                ' For other licences the label is built the same way but without CuraPatNr.
                strSQL4 = "Select id, Case When Firma<>'' then LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as CHAR)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Firma)),LTRIM_ORACLE(RTRIM_ORACLE(Firma_Zusatz)),LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'|',Plz,Ort,',',Adresse,Tel_gesch,'/',Tel_priv)) ELSE LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as char)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'|',Plz,Ort,',',Adresse,Tel_priv,'/',Tel_gesch)) END AS KontaktCode From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') ORDER BY id,Name,Vorname,Firma"
            End If
            If MainForm1.Personal = True Then
                ' The Personal label uses nested Concat and appends the name of the contact's
                ' Einrichtung. In MySQL, Concat returns NULL if any part is NULL, so a contact
                ' with no CuraPatNr or no matching Einrichtung gets a NULL label. This query has
                ' no Bereich restriction.
                strSQL4 = "Select id, Case When Firma<>'' then LTRIM_ORACLE(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(RTRIM_ORACLE(cast(id as CHAR)),' - '),LTRIM_ORACLE(RTRIM_ORACLE(Firma))),' '),LTRIM_ORACLE(RTRIM_ORACLE(Vorname))),' '),LTRIM_ORACLE(RTRIM_ORACLE(NAME))),' ('),LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr))),')'),' / '),(Select Name from Einrichtung where ID = Kontaktliste.Angeh_EinrichtungID))) ELSE LTRIM_ORACLE(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(RTRIM_ORACLE(cast(id as char)),' - '),LTRIM_ORACLE(RTRIM_ORACLE(Vorname))),' '),LTRIM_ORACLE(RTRIM_ORACLE(NAME))),' ('),LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr))),')'),' / '),(Select Name from Einrichtung where ID = Kontaktliste.Angeh_EinrichtungID))) END AS KontaktCode From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') ORDER BY id,Name,Vorname,Firma"
            End If
        Else
            KontaktlisteBindingSource1.Filter = fil
            If MainForm1.Lizname = "TORSATEC" Then
                strSQL4 = "Select id, Case When Firma<>'' then LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as CHAR)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Firma)),LTRIM_ORACLE(RTRIM_ORACLE(Firma_Zusatz)),LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_gesch,'/',Tel_priv)) ELSE LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as char)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_priv,'/',Tel_gesch)) END AS KontaktCode From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') AND " & MainForm1.DFilter & " ORDER BY id,Name,Vorname,Firma"
                If UCase(MainForm1.Bereich) <> "ALLGEMEIN" Then
                    strSQL4 = "Select id, Case When Firma<>'' then LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as CHAR)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Firma)),LTRIM_ORACLE(RTRIM_ORACLE(Firma_Zusatz)),LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_gesch,'/',Tel_priv)) ELSE LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as char)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'(',LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr)),')','|',Plz,Ort,',',Adresse,Tel_priv,'/',Tel_gesch)) END AS KontaktCode From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') AND " & MainForm1.DFilter & " And id IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & Replace(Replace(Trim(UCase(MainForm1.Bereich)), "\", "\\"), "'", "''") & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & Replace(Replace(Trim(UCase(MainForm1.Bereich)), "\", "\\"), "'", "''") & "'))) ORDER BY id,Name,Vorname,Firma"
                End If
            Else
                strSQL4 = "Select id, Case When Firma<>'' then LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as CHAR)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Firma)),LTRIM_ORACLE(RTRIM_ORACLE(Firma_Zusatz)),LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'|',Plz,Ort,',',Adresse,Tel_gesch,'/',Tel_priv)) ELSE LTRIM_ORACLE(Concat_WS(' ',RTRIM_ORACLE(cast(id as char)),'-',LTRIM_ORACLE(RTRIM_ORACLE(Vorname)),LTRIM_ORACLE(RTRIM_ORACLE(NAME)),'|',Plz,Ort,',',Adresse,Tel_priv,'/',Tel_gesch)) END AS KontaktCode From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') AND " & MainForm1.DFilter & " ORDER BY id,Name,Vorname,Firma"
            End If
            If MainForm1.Personal = True Then
                strSQL4 = "Select id, Case When Firma<>'' then LTRIM_ORACLE(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(RTRIM_ORACLE(cast(id as CHAR)),' - '),LTRIM_ORACLE(RTRIM_ORACLE(Firma))),' '),LTRIM_ORACLE(RTRIM_ORACLE(Vorname))),' '),LTRIM_ORACLE(RTRIM_ORACLE(NAME))),' ('),LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr))),')'),' / '),(Select Name from Einrichtung where ID = Kontaktliste.Angeh_EinrichtungID))) ELSE LTRIM_ORACLE(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(RTRIM_ORACLE(cast(id as char)),' - '),LTRIM_ORACLE(RTRIM_ORACLE(Vorname))),' '),LTRIM_ORACLE(RTRIM_ORACLE(NAME))),' ('),LTRIM_ORACLE(RTRIM_ORACLE(CuraPatNr))),')'),' / '),(Select Name from Einrichtung where ID = Kontaktliste.Angeh_EinrichtungID))) END AS KontaktCode From Kontaktliste Where (Status='aktiv' or Status ='gesperrt') AND " & MainForm1.DFilter & " ORDER BY id,Name,Vorname,Firma"
            End If
        End If
        ' The list shows KontaktCode and carries id as its value, and entries stay in id order.
        oDBClasses.Load_ComboboxMySQL(strSQL4, RadDropDownList1, oleConn1, "KontaktCode", "id")
        RadDropDownList1.DropDownListElement.AutoCompleteSuggest.SuggestMode = SuggestMode.Contains
        ' The list first shows the "--- Auswahl ---" text and then selects index 0, so it ends
        ' with the first contact in id order selected.
        RadDropDownList1.SelectedIndex = -1
        RadDropDownList1.Text = "--- Auswahl ---"
        RadDropDownList1.Refresh()
        RadDropDownList1.SelectedIndex = 0
        RadDropDownList1.Refresh()
    End Sub

    ''' <summary>
    ''' Shows the registrations grid: every other panel and grid is hidden, the view is recorded as
    ''' 6, the current contact's registrations are loaded with the newest first, and this menu item
    ''' is highlighted. The RowsChanging handler also runs this after a database delete, to reload
    ''' the grid.
    ''' </summary>
    Private Sub RadMenuItem6_Click(sender As Object, e As EventArgs) Handles RadMenuItem6.Click
        Dim strSQL As String
        Dim SQLStatementX As String
        Dim adapter As New Devart.Data.MySql.MySqlDataAdapter
        Dim Dt As New DataSet
        Dim DS1 As New DataTable
        Dim MyComBuilder As New Devart.Data.MySql.MySqlCommandBuilder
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
        ' The view is recorded and the panels are switched before the empty-id check. So even with
        ' no contact, a later id change reopens this view.
        MainForm1.LastMenuItem1 = 6
        oleConn1 = Nothing
        SQLStatementX = ""
        ' With no contact, the grid is shown but not reloaded, and the menu colours are left
        ' unchanged.
        If RadTextBox22.Text = "" Then Exit Sub
        strSQL = "SELECT * FROM Veranstaltungsteilnehmerabfrage Where KontaktID=" & SqlTextLiteral(RadTextBox22.Text) & " ORDER BY Anmeldedatum DESC "

        oDBClasses.Load_RadDatagridMySql(strSQL, RadGridView1, DS1, Dt, oleConn1, adapter, SQLStatementX, MyComBuilder, VeranstaltungsteilnehmerabfrageBindingSource1)
        RadMenuItem3.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem3.ForeColor = Color.White
        RadMenuItem7.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem7.ForeColor = Color.White
        RadMenuItem8.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem8.ForeColor = Color.White
        RadMenuItem9.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem9.ForeColor = Color.White
        RadMenuItem10.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem10.ForeColor = Color.White

        RadMenuItem6.FillPrimitive.BackColor = Color.Silver
        RadMenuItem6.ForeColor = Color.Black
        RadMenuItem2.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem2.ForeColor = Color.White
        RadMenuItem1.FillPrimitive.BackColor = Color.Transparent
        RadMenuItem1.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' A click on the grid's new-row line adds a registration. The user gives a course number, its
    ''' Veranstaltungen id is looked up, a Veranstaltungsteilnehmer row is inserted, and the grid is
    ''' reloaded. Clicks on any other row do nothing here.
    ''' </summary>
    Private Sub RadGridView1_CellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView1.CellClick
        Dim CellElement As GridCellElement = DirectCast(sender, GridCellElement)
        Dim SQLStatementX As String
        Dim strSQL As String
        Dim strSQL3 As String
        Dim eingabe As String
        Dim Anmeldedatum As String
        Dim VA_ID As String
        Dim adapterMySqlstate As New Devart.Data.MySql.MySqlDataAdapter
        Dim Dtstate As New DataSet
        Dim DS As New DataTable
        Dim DS1 As New DataTable
        Dim MyComBuilder As New Devart.Data.MySql.MySqlCommandBuilder
        ' CellBeginEdit blocks typing into the new row, so this prompt is the only way to add a
        ' row from the grid.
        If TypeOf CellElement.RowElement Is GridNewRowElement Then
            Dim Instring = ""
            Dim strprompt = "Bitte die Kurs-Nr. auswählen:"
            Dim rep1 As DialogResult = InputBoxFilter.ShowDialog("Kurs-Nr.", strprompt, "", Instring, True)
            eingabe = Instring
            If eingabe = "" Then
                RadMessageBox.Show("Kurs-Nr. nicht eingegeben!", "Information")
                Exit Sub
            End If
            ' The course number is trimmed, escaped and quoted by hand before the lookup. An empty
            ' result is treated as an unknown course number.
            VA_ID = oDBClasses.feldreadMySQL("Veranstaltungen", "KursNr", "'" & Replace(Replace(Trim(eingabe), "\", "\\"), "'", "''") & "'", "id")
            If VA_ID = "" Then
                RadMessageBox.Show("Kurs-Nr. " & eingabe & " existiert nicht!", "Information")
                Exit Sub
            End If
            DS = New DataTable
            SQLStatementX = ""
            ' The registration date is today, taken from the first ten characters of Now's string
            ' form and converted by Datum_english.
            Anmeldedatum = oDBClasses.Datum_english(Strings.Left(Now, 10))
            ' RENR is stored as 0, which the command-cell handler treats as "no invoice": RE opens
            ' nothing, and Ändern asks before creating an invoice. KontaktID comes from
            ' MainForm1.KontaktNr while the reload uses RadTextBox22.Text; both hold the same
            ' value because TextChanged copies any non-empty box text into KontaktNr.
            strSQL = "INSERT Veranstaltungsteilnehmer (KontaktID, VeranstaltungsID, Anmeldedatum, Teilnahmebesch_am, RENR) VALUES(" & SqlTextLiteral(MainForm1.KontaktNr) & "," & SqlTextLiteral(VA_ID) & ", '" & Anmeldedatum & "', Null, 0)"
            SQLStatementX = oDBClasses.ExecSQLSQLMySql(strSQL)
            ' If the insert returns an error text, it is shown and the grid is not reloaded.
            If SQLStatementX <> "" Then
                RadMessageBox.Show(SQLStatementX, "Information")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            oleConn1 = Nothing
            SQLStatementX = ""
            DS = New DataTable
            strSQL3 = "SELECT * FROM Veranstaltungsteilnehmerabfrage Where KontaktID=" & SqlTextLiteral(RadTextBox22.Text) & " ORDER BY Anmeldedatum DESC "

            oDBClasses.Load_RadDatagridMySql(strSQL3, RadGridView1, DS, Dtstate, oleConn1, adapterMySqlstate, SQLStatementX, MyComBuilder, VeranstaltungsteilnehmerabfrageBindingSource1)
            RadGridView1.Refresh()

        End If
    End Sub

    ''' <summary>
    ''' The confirmation is shown as soon as Autospeichern returns; its outcome is not checked here.
    ''' </summary>
    Private Sub CommandBarButton2_Click(sender As Object, e As EventArgs) Handles CommandBarButton2.Click
        Autospeichern()
        RadMessageBox.Show("Ihre Änderungen wurden gespeichert!", "Information")
    End Sub

    ''' <summary>
    ''' Blocks typing in the new-row line, so new registrations come only through the course-number
    ''' prompt in CellClick.
    ''' </summary>
    Private Sub RadGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles RadGridView1.CellBeginEdit
        If TypeOf e.Row Is GridViewNewRowInfo Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Builds a quoted MySQL string literal: the value is trimmed, backslashes and single quotes
    ''' are doubled, and the result is wrapped in quotes. For example, " O'Brien\ " becomes
    ''' 'O''Brien\\'.
    ''' </summary>
    Private Shared Function SqlTextLiteral(ByVal value As String) As String
        Return "'" & Replace(Replace(Trim(value), "\", "\\"), "'", "''") & "'"
    End Function

End Class
