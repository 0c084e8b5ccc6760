' Shows a modal donation filter dialog and turns its choices into SQL WHERE fragments. ShowDialog
' clears the inputs, fills six dropdowns with active rows over a connection built for that call,
' and then blocks in MyBase.ShowDialog. But_OK_Click checks the two date boxes and builds two
' filters before closing. One is a contact filter made of ID IN subqueries on Spenden and
' Sonstigedaten, kept in m_ReturnText. The other is a donation filter matched by display text,
' written to MainForm1.DFilter1. ShowDialog returns the contact filter through EnteredText once
' the modal loop ends; But_Cancel_Click leaves both filters empty.
Imports Devart.Data.MySql
Imports Telerik.WinControls
Public Class FilterBox
    Protected m_BlankValid As Boolean = True
    Protected m_ReturnText As String = ""
    ''' <summary>
    ''' Starts empty on each ShowDialog call, and But_OK_Click treats it staying empty as "no date,
    ''' Einrichtung or remarks-only branch fired".
    ''' </summary>
    Private Filtertext As String
    Dim oDBClasses As New DBClasses
    Private oleConn1 As MySqlConnection


    Public Overloads Function ShowDialog(ByVal TitleText As String, ByVal PromptText As String, ByVal DefaultText As String, ByRef EnteredText As String, ByVal BlankValid As Boolean) As DialogResult
        oleConn1 = Nothing
        ' Each call builds its own connection by replacing the XXX, YYY, ZZZ and PPP
        ' placeholders in the configured string with the server, database, port and password from
        ' the login form.
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        ' Cleared first, so after this call it holds a value only if But_OK_Click ran to its end.
        MainForm1.DFilter1 = ""
        RadTextBox1.Text = ""
        RadTextBox1.Refresh()
        RadTextBox2.Text = ""
        RadTextBox2.Refresh()
        RadTextBox3.Text = ""
        RadTextBox3.Refresh()
        Dim MySQLstring As String = "Select * from Spendenart" & _
                                    " WHERE Spendenart.Status='aktiv' Order By Spendenart.Spendenart "
        ' But_OK_Click reads this list's SelectedValue as a Spenden.SpendenartID and its item text
        ' for the Spendenart condition in MainForm1.DFilter1.
        Call oDBClasses.Load_ComboboxMySQL(MySQLstring, RadDropDownList1, oleConn1, "Spendenart", "id")
        ' Contains mode suggests items whose text holds the typed characters anywhere, not just at
        ' the start.
        RadDropDownList1.DropDownListElement.AutoCompleteSuggest.SuggestMode = Telerik.WinControls.UI.SuggestMode.Contains
        ' With no row selected, SelectedValue is Nothing, which But_OK_Click reads as "do not
        ' filter on this list". NullText then shows the placeholder.
        RadDropDownList1.SelectedIndex = -1
        RadDropDownList1.NullText = "--- Auswahl ---"
        RadDropDownList1.Text = "--- Auswahl ---"
        RadDropDownList1.Refresh()

        MySQLstring = "Select * from Einrichtung" & _
                        " WHERE Einrichtung.Status='aktiv' Order By Einrichtung.Name "
        Call oDBClasses.Load_ComboboxMySQL(MySQLstring, RadDropDownList2, oleConn1, "Name", "id")
        RadDropDownList2.DropDownListElement.AutoCompleteSuggest.SuggestMode = Telerik.WinControls.UI.SuggestMode.Contains
        RadDropDownList2.SelectedIndex = -1
        RadDropDownList2.NullText = "--- Auswahl ---"
        RadDropDownList2.Text = "--- Auswahl ---"
        RadDropDownList2.Refresh()

        MySQLstring = "Select * from Spendenzweck" & _
                        " WHERE Spendenzweck.Status='aktiv' Order By Spendenzweck.Zweck "
        Call oDBClasses.Load_ComboboxMySQL(MySQLstring, RadDropDownList3, oleConn1, "Zweck", "id")
        RadDropDownList3.DropDownListElement.AutoCompleteSuggest.SuggestMode = Telerik.WinControls.UI.SuggestMode.Contains
        RadDropDownList3.SelectedIndex = -1
        RadDropDownList3.NullText = "--- Auswahl ---"
        RadDropDownList3.Text = "--- Auswahl ---"
        RadDropDownList3.Refresh()

        MySQLstring = "Select * from Kampagnen" & _
                        " WHERE Kampagnen.Status='aktiv' Order By Kampagnen.Bezeichnung "
        Call oDBClasses.Load_ComboboxMySQL(MySQLstring, RadDropDownList4, oleConn1, "Bezeichnung", "id")
        RadDropDownList4.DropDownListElement.AutoCompleteSuggest.SuggestMode = Telerik.WinControls.UI.SuggestMode.Contains
        RadDropDownList4.SelectedIndex = -1
        RadDropDownList4.NullText = "--- Auswahl ---"
        RadDropDownList4.Text = "--- Auswahl ---"
        RadDropDownList4.Refresh()

        ' For the TORSATEC licence both extra lists come from Einrichtung, split by whether
        ' Beschreibung is 'LV'; for any other licence both lists show the same Kategorie rows,
        ' minus those whose description contains UPLOADNAME.
        If MainForm1.Lizname = "TORSATEC" Then
            RadLabel8.Text = "Landesverband"

            MySQLstring = "SELECT * FROM Einrichtung" & _
               " WHERE LTRIM_ORACLE(RTRIM_ORACLE(Beschreibung))='LV' and Status='aktiv' ORDER BY Name "
        Else
            RadLabel8.Text = "Kategorie 1"
            ' UPPER makes the UPLOADNAME test case-insensitive, and LOCATE gives 0 when it is
            ' absent. The explicit "is Null" test keeps rows with no Beschreibung, since LOCATE on
            ' NULL yields NULL and the row would otherwise drop out.
            MySQLstring = "SELECT * FROM Kategorie WHERE  Status='aktiv' And (LOCATE('UPLOADNAME',UPPER(Beschreibung))=0 or Beschreibung is Null) ORDER BY Name "

        End If
        Call oDBClasses.Load_ComboboxMySQL(MySQLstring, RadDropDownList5, oleConn1, "Name", "id")
        RadDropDownList5.DropDownListElement.AutoCompleteSuggest.SuggestMode = Telerik.WinControls.UI.SuggestMode.Contains
        RadDropDownList5.SelectedIndex = -1
        RadDropDownList5.NullText = "--- Auswahl ---"
        RadDropDownList5.Text = "--- Auswahl ---"
        RadDropDownList5.Refresh()

        If MainForm1.Lizname = "TORSATEC" Then
            RadLabel9.Text = "Arbeitskreis"

            MySQLstring = "SELECT * FROM Einrichtung" & _
              " WHERE LTRIM_ORACLE(RTRIM_ORACLE(Beschreibung))<>'LV' and Status='aktiv' ORDER BY Name "
        Else
            RadLabel9.Text = "Kategorie 2"
            MySQLstring = "SELECT * FROM Kategorie WHERE Status='aktiv' And (LOCATE('UPLOADNAME',UPPER(Beschreibung))=0 or Beschreibung is Null) ORDER BY Name "

        End If
        Call oDBClasses.Load_ComboboxMySQL(MySQLstring, RadDropDownList6, oleConn1, "Name", "id")
        RadDropDownList6.DropDownListElement.AutoCompleteSuggest.SuggestMode = Telerik.WinControls.UI.SuggestMode.Contains
        RadDropDownList6.SelectedIndex = -1
        RadDropDownList6.NullText = "--- Auswahl ---"
        RadDropDownList6.Text = "--- Auswahl ---"
        RadDropDownList6.Refresh()


        ' Only stored here. Lbl_Prompt and the caption come from the caller, while the fixed
        ' filter controls are reset above.
        m_BlankValid = BlankValid
        Lbl_Prompt.Text = PromptText
        Me.Text = TitleText
        Filtertext = ""
        ' Blocks until one of the button handlers calls Me.Close; those handlers set m_ReturnText
        ' and DialogResult, which the next two lines read.
        MyBase.ShowDialog()

        EnteredText = m_ReturnText
        ShowDialog = Me.DialogResult

    End Function

    ''' <summary>
    ''' Doubles each backslash and then each single quote, so a value such as O'Neil becomes O''Neil
    ''' inside a quoted SQL literal. It is used for text placed in the contact subqueries.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Replace(Value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Same replacements as SqlText; this one is used for text that goes into the donation filter
    ''' in MainForm1.DFilter1.
    ''' </summary>
    Private Function FilterValue(ByVal Value As String) As String
        Return Replace(Replace(Value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Any failed date check exits before DialogResult is set, so the dialog stays open for
    ''' correction.
    ''' </summary>
    Private Sub But_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles But_OK.Click
        If Trim(RadTextBox1.Text) <> "" Then
            ' Only the form is checked: ten characters after trimming, with dots at positions 3
            ' and 6. For example, 05.03.2021 passes and 5.3.2021 fails on length.
            If Len(Trim(RadTextBox1.Text)) <> 10 Then
                RadMessageBox.Show("Datum 'Tag der Zuwendung von' fehlerhaft, nicht 'tt.mm.jjjj'", "Information")
                RadTextBox1.Focus()
                Exit Sub
            Else
                If Mid(Trim(RadTextBox1.Text), 3, 1) <> "." Or Mid(Trim(RadTextBox1.Text), 6, 1) <> "." Then
                    RadMessageBox.Show("Datum 'Tag der Zuwendung von' fehlerhaft, nicht 'tt.mm.jjjj'", "Information")
                    RadTextBox1.Focus()
                    Exit Sub
                End If
            End If
        End If

        If Trim(RadTextBox2.Text) <> "" Then
            If Len(Trim(RadTextBox2.Text)) <> 10 Then
                RadMessageBox.Show("Datum 'Tag der Zuwendung bis' fehlerhaft, nicht 'tt.mm.jjjj'", "Information")
                RadTextBox2.Focus()
                Exit Sub
            Else
                If Mid(Trim(RadTextBox2.Text), 3, 1) <> "." Or Mid(Trim(RadTextBox2.Text), 6, 1) <> "." Then
                    RadMessageBox.Show("Datum 'Tag der Zuwendung bis' fehlerhaft, nicht 'tt.mm.jjjj'", "Information")
                    RadTextBox2.Focus()
                    Exit Sub
                End If
            End If

        End If
        ' SF3 holds extra conditions for the Spenden subquery in the contact filter, matched by
        ' id. SF2 is the donation filter, matched by display text. SF4 holds the conditions on
        ' the contact's own data from lists 5 and 6.
        Dim SF3 As String = ""
        Dim SF2 As String = ""
        Dim SF4 As String = ""
        If Not RadDropDownList1.SelectedValue Is Nothing Then
            SF3 = " AND Spenden.SpendenartID=" & RadDropDownList1.SelectedValue.ToString & " "
            ' The pattern has a leading wildcard only, so it matches Spendenart values that end
            ' with the selected text.
            SF2 = " AND Spendenart like '%" & FilterValue(RadDropDownList1.SelectedItem.Text) & "' "

        End If
        If Not RadDropDownList3.SelectedValue Is Nothing Then
            SF3 = SF3 & " AND Spenden.SpendenzweckID=" & RadDropDownList3.SelectedValue.ToString & " "
            SF2 = SF2 & " AND Zweck like '%" & FilterValue(RadDropDownList3.SelectedItem.Text) & "' "
        End If
        If Not RadDropDownList4.SelectedValue Is Nothing Then
            SF3 = SF3 & " AND Spenden.KampagnenID=" & RadDropDownList4.SelectedValue.ToString & " "
            SF2 = SF2 & " AND Kampagne like '%" & FilterValue(RadDropDownList4.SelectedItem.Text) & "' "
        End If
        If RadTextBox3.Text <> "" Then
            SF3 = SF3 & " AND UPPER(Spenden.Bemerkungen) like '%" & SqlText(UCase(RadTextBox3.Text)) & "%' "
            SF2 = SF2 & " AND Bemerkungen like '%" & FilterValue(RadTextBox3.Text) & "%' "
        End If

        ' The date and Einrichtung branches below each assign Filtertext rather than append to it,
        ' so a later match replaces an earlier one. Example: Einrichtung id 7 with both dates
        ' gives a subquery on EinrichtungID=7 AND Tag_der_Zuwendung BETWEEN the two values from
        ' Datum_english, followed by SF3. SF2 gets the dates as typed.
        If Not RadDropDownList2.SelectedValue Is Nothing And Trim(RadTextBox1.Text) <> "" And Trim(RadTextBox2.Text) <> "" Then
            Filtertext = " (ID IN(Select Spenden.KontaktID from Spenden Where Spenden.EinrichtungID=" & RadDropDownList2.SelectedValue.ToString & " AND Spenden.Tag_der_Zuwendung BETWEEN '" & SqlText(oDBClasses.Datum_english(Trim(RadTextBox1.Text))) & "' AND '" & SqlText(oDBClasses.Datum_english(Trim(RadTextBox2.Text))) & "' " & SF3 & ")) "
            ' Einrichtung is compared with LIKE without wildcards, so the value has to match the
            ' whole item text.
            SF2 = SF2 & " AND Einrichtung like '" & FilterValue(RadDropDownList2.SelectedItem.Text) & "' AND (Tag_der_Zuwendung BETWEEN '" & FilterValue(Trim(RadTextBox1.Text)) & "' AND '" & FilterValue(Trim(RadTextBox2.Text)) & "')) "
        End If
        If Not RadDropDownList2.SelectedValue Is Nothing And Trim(RadTextBox1.Text) <> "" And Trim(RadTextBox2.Text) = "" Then
            Filtertext = " (ID IN(Select Spenden.KontaktID from Spenden Where Spenden.EinrichtungID=" & RadDropDownList2.SelectedValue.ToString & " AND Spenden.Tag_der_Zuwendung >= '" & SqlText(oDBClasses.Datum_english(Trim(RadTextBox1.Text))) & "' " & SF3 & ")) "
            SF2 = SF2 & "  AND Einrichtung like '" & FilterValue(RadDropDownList2.SelectedItem.Text) & "' AND Tag_der_Zuwendung >= '" & FilterValue(Trim(RadTextBox1.Text)) & "') "
        End If
        ' With an Einrichtung chosen but no start date, an end date in RadTextBox2 is not used in
        ' either filter.
        If Not RadDropDownList2.SelectedValue Is Nothing And Trim(RadTextBox1.Text) = "" Then
            Filtertext = " (ID IN(Select Spenden.KontaktID from Spenden Where Spenden.EinrichtungID=" & RadDropDownList2.SelectedValue.ToString & " " & SF3 & ")) "
            SF2 = SF2 & " AND Einrichtung like '" & FilterValue(RadDropDownList2.SelectedItem.Text) & "') "
        End If
        ' These two branches do not look at lists 1, 3 and 4, so SF3 still carries their id
        ' conditions into the subquery.
        If RadDropDownList2.SelectedValue Is Nothing And Trim(RadTextBox1.Text) <> "" And Trim(RadTextBox2.Text) <> "" Then
            Filtertext = " (ID IN(Select Spenden.KontaktID from Spenden Where Spenden.Tag_der_Zuwendung BETWEEN '" & SqlText(oDBClasses.Datum_english(Trim(RadTextBox1.Text))) & "' AND '" & SqlText(oDBClasses.Datum_english(Trim(RadTextBox2.Text))) & "' " & SF3 & ")) "
            SF2 = SF2 & " AND (Tag_der_Zuwendung BETWEEN '" & FilterValue(Trim(RadTextBox1.Text)) & "' AND '" & FilterValue(Trim(RadTextBox2.Text)) & "')) "
        End If
        If RadDropDownList2.SelectedValue Is Nothing And Trim(RadTextBox1.Text) <> "" And Trim(RadTextBox2.Text) = "" Then
            Filtertext = " (ID IN(Select Spenden.KontaktID from Spenden Where Spenden.Tag_der_Zuwendung >= '" & SqlText(oDBClasses.Datum_english(Trim(RadTextBox1.Text))) & "' " & SF3 & ")) "
            SF2 = SF2 & " AND Tag_der_Zuwendung >= '" & FilterValue(Trim(RadTextBox1.Text)) & "') "
        End If
        ' SF2 is reassigned rather than appended here. With all four lists empty, SF2 already
        ' holds only the remarks condition from above, which would otherwise appear twice.
        If RadDropDownList1.SelectedValue Is Nothing And RadDropDownList2.SelectedValue Is Nothing And RadDropDownList3.SelectedValue Is Nothing And RadDropDownList4.SelectedValue Is Nothing And Trim(RadTextBox1.Text) = "" And Trim(RadTextBox2.Text) = "" And Trim(RadTextBox3.Text) <> "" Then
            Filtertext = " (ID IN(Select Spenden.KontaktID from Spenden Where UPPER(Spenden.Bemerkungen) like '%" & SqlText(UCase(RadTextBox3.Text)) & "%')) "
            SF2 = " AND Bemerkungen like '%" & FilterValue(RadTextBox3.Text) & "%') "
        End If
        ' Same inputs as the start-date-only branch above plus remarks. This runs later, so it
        ' replaces that branch's Filtertext and writes SF2 fresh, for the same reason as the
        ' branch before.
        If RadDropDownList1.SelectedValue Is Nothing And RadDropDownList2.SelectedValue Is Nothing And RadDropDownList3.SelectedValue Is Nothing And RadDropDownList4.SelectedValue Is Nothing And Trim(RadTextBox1.Text) <> "" And Trim(RadTextBox2.Text) = "" And Trim(RadTextBox3.Text) <> "" Then
            Filtertext = " (ID IN(Select Spenden.KontaktID from Spenden Where Spenden.Tag_der_Zuwendung >= '" & SqlText(oDBClasses.Datum_english(Trim(RadTextBox1.Text))) & "' AND UPPER(Spenden.Bemerkungen) like '%" & SqlText(UCase(RadTextBox3.Text)) & "%')) "
            SF2 = " AND Tag_der_Zuwendung >= '" & FilterValue(Trim(RadTextBox1.Text)) & "' AND Bemerkungen like '%" & FilterValue(RadTextBox3.Text) & "%') "
        End If
        ' Replaces what the two-date branch above built. Filtertext leaves out SF3 because, with
        ' all lists empty, SF3 holds nothing but the remarks condition written here.
        If RadDropDownList1.SelectedValue Is Nothing And RadDropDownList2.SelectedValue Is Nothing And RadDropDownList3.SelectedValue Is Nothing And RadDropDownList4.SelectedValue Is Nothing And Trim(RadTextBox1.Text) <> "" And Trim(RadTextBox2.Text) <> "" And Trim(RadTextBox3.Text) <> "" Then
            Filtertext = " (ID IN(Select Spenden.KontaktID from Spenden Where Spenden.Tag_der_Zuwendung BETWEEN '" & SqlText(oDBClasses.Datum_english(Trim(RadTextBox1.Text))) & "' AND '" & SqlText(oDBClasses.Datum_english(Trim(RadTextBox2.Text))) & "'    AND UPPER(Spenden.Bemerkungen) like '%" & SqlText(UCase(RadTextBox3.Text)) & "%')) "
            SF2 = " AND Tag_der_Zuwendung >= '" & FilterValue(Trim(RadTextBox1.Text)) & "' AND Tag_der_Zuwendung <= '" & FilterValue(Trim(RadTextBox2.Text)) & "' AND Bemerkungen like '%" & FilterValue(RadTextBox3.Text) & "%') "
        End If

        ' Also replaces the two-date branch's output when no remarks are given. SF2 writes the
        ' range as >= and <= instead of BETWEEN.
        If RadDropDownList1.SelectedValue Is Nothing And RadDropDownList2.SelectedValue Is Nothing And RadDropDownList3.SelectedValue Is Nothing And RadDropDownList4.SelectedValue Is Nothing And Trim(RadTextBox1.Text) <> "" And Trim(RadTextBox2.Text) <> "" And Trim(RadTextBox3.Text) = "" Then
            Filtertext = " (ID IN(Select Spenden.KontaktID from Spenden Where Spenden.Tag_der_Zuwendung BETWEEN '" & SqlText(oDBClasses.Datum_english(Trim(RadTextBox1.Text))) & "' AND '" & SqlText(oDBClasses.Datum_english(Trim(RadTextBox2.Text))) & "')) "
            SF2 = " AND Tag_der_Zuwendung >= '" & FilterValue(Trim(RadTextBox1.Text)) & "' AND Tag_der_Zuwendung <= '" & FilterValue(Trim(RadTextBox2.Text)) & "') "
        End If

        ' These are appended to the returned filter after the donation conditions. They match on
        ' the upper-cased, trimmed display text, not the id.
        If Not RadDropDownList5.SelectedValue Is Nothing Then
            ' List 5 is always matched against Sonstigedaten.Landesverband and list 6 against
            ' Arbeitskreis, whatever label the licence gave them in ShowDialog.
            SF4 = SF4 & " AND (ID IN(Select Sonstigedaten.KontaktID from Sonstigedaten Where UPPER(Sonstigedaten.Landesverband)='" & SqlText(LTrim(RTrim(UCase(RadDropDownList5.SelectedItem.Text)))) & "')) "
        End If
        If Not RadDropDownList6.SelectedValue Is Nothing Then
            SF4 = SF4 & " AND (ID IN(Select Sonstigedaten.KontaktID from Sonstigedaten Where UPPER(Sonstigedaten.Arbeitskreis)='" & SqlText(LTrim(RTrim(UCase(RadDropDownList6.SelectedItem.Text)))) & "')) "
        End If


        ' Every branch that sets Filtertext ends SF2 with one unmatched closing parenthesis. The
        ' extra ")" here keeps MainForm1.DFilter1 ending with exactly one unmatched ")" whether or
        ' not a branch fired.
        If Filtertext = "" Then
            MainForm1.DFilter1 = SF2 & ")"
        Else
            MainForm1.DFilter1 = SF2

        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        If Filtertext = "" And SF3 <> "" Then
            ' Spenden.ID <> 0 gives the subquery's WHERE a first condition, so that SF3's leading
            ' AND stays valid when only lists 1, 3 and 4 or the remarks were used.
            Filtertext = " (ID IN(Select Spenden.KontaktID from Spenden Where Spenden.ID <> 0 " & SF3 & ")) "
        ElseIf Filtertext = "" Then
            ' Gives SF4's leading AND a left operand. With nothing selected the contact filter is
            ' just ID <> 0.
            Filtertext = "ID <> 0 "
        End If
        ' SF4 is appended last, so conditions on lists 5 and 6 apply in every case, including when
        ' no donation conditions were chosen.
        m_ReturnText = Filtertext & SF4
        Me.Close()

    End Sub

    Private Sub But_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles But_Cancel.Click
        ' Cancel leaves both filters empty and ShowDialog returns DialogResult.Cancel with an
        ' empty EnteredText.
        MainForm1.DFilter1 = ""
        Filtertext = ""
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        m_ReturnText = ""
        Me.Close()
    End Sub


End Class
