Imports Telerik.WinControls.UI

''' <summary>
''' Selection box with the prompt contract of InputBox. What it lists depends on the title:
''' "Filtername auswählen" lists the saved Benutzerfilter of the link alias passed as DefaultText
''' (saved as alias &amp; " - " &amp; name) and returns the filter's id; "Vorlagenauswahl" lists
''' the stored templates and returns the template name; "Kurs-Nr." lists the courses and returns
''' the course number. Cancel, or OK without a selection, returns "".
''' </summary>
Public Class InputBoxFilter
    Protected m_BlankValid As Boolean = True
    Protected m_ReturnText As String = ""
    Dim oleConn1 As Devart.Data.MySql.MySqlConnection

    Public Overloads Function ShowDialog(ByVal TitleText As String, ByVal PromptText As String,
    ByVal DefaultText As String, ByRef EnteredText As String,
    ByVal BlankValid As Boolean) As DialogResult

        Dim command As New Devart.Data.MySql.MySqlCommand()
        Dim list As New DataTable()

        m_BlankValid = BlankValid
        m_ReturnText = ""

        ' The stored connection string holds placeholders that are filled from the login values.
        oleConn1 = New Devart.Data.MySql.MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()
        command.Connection = oleConn1

        Select Case TitleText
            Case "Vorlagenauswahl"
                command.CommandText = "SELECT Dokumentname AS Wert, Dokumentname AS Anzeige FROM Vorlagen WHERE Status='aktiv' ORDER BY Dokumentname"
            Case "Kurs-Nr."
                command.CommandText = "SELECT TRIM(KursNr) AS Wert, CONCAT_WS(' - ', TRIM(KursNr), Veranstaltung) AS Anzeige FROM Veranstaltungen WHERE Status='aktiv' AND TRIM(KursNr) <> '' ORDER BY KursNr"
            Case Else
                ' Saved filters of the alias only; the list shows the name without the alias.
                Dim prefix As String = DefaultText & " - "
                command.CommandText = "SELECT id AS Wert, SUBSTRING(Filtername, CHAR_LENGTH(@prefix) + 1) AS Anzeige FROM Benutzerfilter WHERE LEFT(Filtername, CHAR_LENGTH(@prefix)) = @prefix AND Status='aktiv' ORDER BY Filtername"
                command.Parameters.AddWithValue("@prefix", prefix)
        End Select
        Dim adapter As New Devart.Data.MySql.MySqlDataAdapter(command)
        adapter.Fill(list)
        oleConn1.Close()

        RadDropDownList1.DataSource = Nothing
        RadDropDownList1.DataSource = list
        RadDropDownList1.DisplayMember = "Anzeige"
        RadDropDownList1.ValueMember = "Wert"
        RadDropDownList1.SelectedIndex = -1
        RadDropDownList1.NullText = "--- Auswahl ---"
        RadDropDownList1.Refresh()
        But_OK.Enabled = m_BlankValid

        Lbl_Prompt.Text = PromptText
        Me.Text = TitleText

        Me.ShowDialog()

        EnteredText = m_ReturnText
        Return Me.DialogResult
    End Function

    Private Sub RadDropDownList1_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles RadDropDownList1.SelectedIndexChanged
        If RadDropDownList1.SelectedIndex >= 0 Then
            But_OK.Enabled = True
        Else
            But_OK.Enabled = m_BlankValid
        End If
    End Sub

    Private Sub But_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_OK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        If RadDropDownList1.SelectedIndex >= 0 AndAlso RadDropDownList1.SelectedValue IsNot Nothing Then
            m_ReturnText = RadDropDownList1.SelectedValue.ToString
        Else
            m_ReturnText = ""
        End If
        Me.Close()
    End Sub

    Private Sub But_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        m_ReturnText = ""
        Me.Close()
    End Sub
End Class
