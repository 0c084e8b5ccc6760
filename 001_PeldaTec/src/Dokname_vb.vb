Imports Telerik.WinControls.UI.Data

''' <summary>
''' Prompts the user for a document name, typed in (TextBox) or taken from a category selection (DropDownList).
''' </summary>
Public Class Dokname_vb

    ''' <summary>
    ''' Prompts the user for a document name and returns the entered text in EnteredText.
    ''' </summary>
    ''' <param name="TitleText">The title for the InputBox</param>
    ''' <param name="PromptText">The user prompt</param>
    ''' <param name="DefaultText">Not used.</param>
    ''' <param name="EnteredText"> The text entered by the user</param>
    ''' <param name="BlankValid">Whether an empty string will be permitted</param>
    Public Overloads Function ShowDialog(ByVal TitleText As String,
                                         ByVal PromptText As String,
                                         ByVal DefaultText As String,
                                         ByRef EnteredText As String,
                                         ByVal BlankValid As Boolean) _
                                         As Windows.Forms.DialogResult


        oleConn1 = Nothing
        oleConn1 = New Devart.Data.MySql.MySqlConnection(Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        m_BlankValid = BlankValid


        ' Categories whose description contains UPLOADNAME in any case are left out. The explicit
        ' NULL test keeps rows without a description, because LOCATE on NULL gives NULL and would
        ' fail the "=0" test.
        Dim strSql As String = "SELECT * FROM Kategorie WHERE  Status='aktiv' And (LOCATE('UPLOADNAME',UPPER(Beschreibung))=0 or Beschreibung is Null) ORDER BY Name "

        oDBClasses.Load_ComboboxMySQL(strSql, RadDropDownList1, oleConn1, "NAME", "id")

        RadDropDownList1.DropDownListElement.AutoCompleteSuggest.SuggestMode = Telerik.WinControls.UI.SuggestMode.Contains
        ' Start with no category selected. The handler ignores the Nothing value this produces.
        RadDropDownList1.SelectedIndex = -1
        RadDropDownList1.Text = "--- Auswahl ---"
        RadDropDownList1.Refresh()

        Lbl_Prompt.Text = PromptText
        Me.Text = TitleText
        Me.ShowDialog()
        ' Closing without OK leaves m_ReturnText unchanged, which is empty for a new instance.
        EnteredText = m_ReturnText
        Return Me.DialogResult
    End Function


    Private Sub But_OK_Click(sender As System.Object, e As EventArgs) Handles But_OK.Click
        If Not m_BlankValid AndAlso RadTextBox1.Text = "" Then Exit Sub
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' The name always comes from the text box. A dropdown pick counts only through the copy
        ' placed there.
        m_ReturnText = RadTextBox1.Text

        Me.Close()
    End Sub


    Private Sub RadDropDownList1_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) Handles RadDropDownList1.SelectedIndexChanged
        If Not IsNothing(RadDropDownList1.SelectedValue) Then
            ' Values whose text is the DataRowView type name are skipped, so the text box is
            ' filled only from a real selection.
            If InStr(RadDropDownList1.SelectedValue.ToString, "System.Data.DataRowView") = 0 Then
                RadTextBox1.Text = RadDropDownList1.SelectedItem.Text
                RadTextBox1.Refresh()
            End If
        End If
    End Sub

    Protected m_BlankValid As Boolean = True
    Protected m_ReturnText As String = ""
    Private oDBClasses As New DBClasses
    Private oleConn1 As Devart.Data.MySql.MySqlConnection
End Class
