' Shows a modal dialog that asks for a text value, offers a searchable contact list to fill it,
' and hands back the entered text. ShowDialog builds a MySQL connection from the login values,
' loads active and blocked contacts into the drop-down, sets the prompt and default text, and then
' blocks on the form. Picking a contact writes its id into the text box. The OK or Cancel handler
' stores the result in m_ReturnText, and ShowDialog returns it through EnteredText once the form
' closes.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class InputBoxKontakt
    Protected m_BlankValid As Boolean = True
    Protected m_ReturnText As String = ""
    Dim oDBClasses As New DBClasses
    Dim oleConn1 As Devart.Data.MySql.MySqlConnection

    Public Overloads Function ShowDialog(ByVal TitleText As String, ByVal PromptText As String,
    ByVal DefaultText As String, ByRef EnteredText As String,
    ByVal BlankValid As Boolean) As DialogResult


        oleConn1 = Nothing
        Dim ConString As String

        ' Each Replace swaps every occurrence of its placeholder for the matching login value.
        ConString = Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername)
        ConString = Replace(ConString, "YYY", LoginForm1.DBPeldaTecName)
        ConString = Replace(ConString, "ZZZ", LoginForm1.Port)
        ConString = Replace(ConString, "PPP", LoginForm1.PWRenverelMgtuser)
        oleConn1 = New Devart.Data.MySql.MySqlConnection(ConString)

        VTextBox1.Text = ""
        VTextBox1.Refresh()
        RadTextBox1.Text = ""
        RadTextBox1.Refresh()
        Dim SQLStr As String
        ' Contacts with a non-empty Firma are labelled by company, and all others by first and
        ' last name. The TORSATEC variant also appends CuraPatNr in parentheses.
        If MainForm1.Lizname = "TORSATEC" Then
            SQLStr = "SELECT id, Case When Firma<>'' then LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Firma,Firma_Zusatz,'(',CuraPatNr,')'))) ELSE LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Vorname,' ',NAME,' (',CuraPatNr,')'))) END AS KontaktCode FROM Kontaktliste WHERE (Status='aktiv' or Status='gesperrt') ORDER BY id,Name,Vorname,Firma"
        Else
            SQLStr = "SELECT id, Case When Firma<>'' then LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Firma,Firma_Zusatz))) ELSE LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Vorname,' ',NAME))) END AS KontaktCode FROM Kontaktliste WHERE (Status='aktiv' or Status='gesperrt') ORDER BY id,Name,Vorname,Firma"
        End If
        oDBClasses.Load_ComboboxMySQL(SQLStr, RadDropDownList1, oleConn1, "KontaktCode", "id")
        RadDropDownList1.DropDownListElement.AutoCompleteSuggest.SuggestMode = Telerik.WinControls.UI.SuggestMode.Contains
        ' Clearing the selection means no contact is preselected, so the drop-down shows the
        ' placeholder text.
        RadDropDownList1.SelectedIndex = -1
        RadDropDownList1.NullText = "--- Auswahl ---"
        RadDropDownList1.Text = "--- Auswahl ---"
        RadDropDownList1.Refresh()

        If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
            RadTextBox1.Visible = True
            RadLabel1.Visible = True
        Else
            RadTextBox1.Visible = False
            RadLabel1.Visible = False
        End If

        ' This is set before the default text is assigned, so a TextChanged raised by that
        ' assignment uses this call's flag.
        m_BlankValid = BlankValid

        Lbl_Prompt.Text = PromptText
        Me.Text = TitleText
        VTextBox1.Text = DefaultText

        ' The call blocks until a button handler closes the form, and m_ReturnText then holds the
        ' result.
        Me.ShowDialog()

        EnteredText = m_ReturnText

        Return Me.DialogResult

    End Function

    Private Sub VTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VTextBox1.TextChanged

        If VTextBox1.Text = "" Then
            But_OK.Enabled = m_BlankValid
        Else
            But_OK.Enabled = True
        End If

    End Sub

    Private Sub But_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_OK.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' For example, "42" and "abc" return "42|abc". Second text made only of whitespace is
        ' dropped, but non-blank text is appended untrimmed.
        If Trim(RadTextBox1.Text) <> "" Then

            m_ReturnText = VTextBox1.Text & "|" & RadTextBox1.Text
        Else
            m_ReturnText = VTextBox1.Text
        End If
        Me.Close()

    End Sub

    Private Sub But_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Cancel.Click

        Me.VTextBox1.Focus()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ' Cancel returns empty text, so callers must check DialogResult to tell it apart from a
        ' blank OK.
        m_ReturnText = ""

        Me.Close()

    End Sub
    Private Sub VTextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles VTextBox1.KeyPress
        ' Wenn ENTER gedrueckt wurde
        If e.KeyChar = ChrW(13) Then
            e.Handled = True ' ja .. dann Windows-sound verhindern.
            ' Enter only moves focus to OK; it does not confirm the dialog.
            Me.But_OK.Focus()
        End If
    End Sub

    Private Sub RadDropDownList1_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles RadDropDownList1.SelectedIndexChanged
        ' SelectedValue is the id column, so the text box receives the contact id, such as "42".
        If (Not RadDropDownList1.SelectedValue Is Nothing) Then
            VTextBox1.Text = RadDropDownList1.SelectedValue.ToString
            VTextBox1.Refresh()
        End If
    End Sub
End Class
