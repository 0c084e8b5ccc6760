Imports System.Windows.Forms
Imports Telerik.WinControls
Imports Devart.Data.MySql
Imports Devart.Data

''' <summary>
''' Modal password-change dialog: it checks the old password against the user entered in LoginForm1,
''' then writes the new one to the Benutzerverwaltung table.
''' </summary>
Public Class Passwort

#Region "Declarations"

    Dim oDBClasses As New DBClasses
    Protected m_BlankValid As Boolean = True

    ''' <summary>
    ''' These two fields are copied into ShowDialog's ByRef outputs after the form closes. Both
    ''' button handlers set them to "", so callers get empty strings back.
    ''' </summary>
    Protected m_ReturnText As String = ""
    Protected m_ReturnText2 As String = ""

#End Region

#Region "Procedures"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.But_OK.BackColor = Color.Transparent
        ' OK and Cancel get a rounded shape with radius 10 and a solid fill. The text boxes below
        ' use radius 5 with a white solid fill.
        Me.But_OK.ButtonElement.Shape = New RoundRectShape(10)
        Me.But_OK.ButtonElement.ButtonFillElement.GradientStyle = GradientStyles.Solid
        Me.But_OK.ButtonElement.ButtonFillElement.BackColor = Color.FromArgb(242, 252, 250)
        Me.But_Cancel.BackColor = Color.Transparent
        Me.But_Cancel.ButtonElement.Shape = New RoundRectShape(10)
        Me.But_Cancel.ButtonElement.ButtonFillElement.GradientStyle = GradientStyles.Solid
        Me.But_Cancel.ButtonElement.ButtonFillElement.BackColor = Color.FromArgb(242, 252, 250)

        'UI TextBoxes
        Me.altes_PW.BackColor = Color.Transparent
        Me.altes_PW.TextBoxElement.Shape = New RoundRectShape(5)
        Me.altes_PW.TextBoxElement.Fill.GradientStyle = GradientStyles.Solid
        Me.altes_PW.TextBoxElement.Fill.BackColor = Color.FromArgb(255, 255, 255)

        Me.VTextBox1.BackColor = Color.Transparent
        'UI TextBoxes
        Me.VTextBox1.TextBoxElement.Shape = New RoundRectShape(5)
        Me.VTextBox1.TextBoxElement.Fill.GradientStyle = GradientStyles.Solid
        Me.VTextBox1.TextBoxElement.Fill.BackColor = Color.FromArgb(255, 255, 255)

        Me.VTextBox2.BackColor = Color.Transparent
        'UI TextBoxes
        Me.VTextBox2.TextBoxElement.Shape = New RoundRectShape(5)
        Me.VTextBox2.TextBoxElement.Fill.GradientStyle = GradientStyles.Solid
        Me.VTextBox2.TextBoxElement.Fill.BackColor = Color.FromArgb(255, 255, 255)

    End Sub

    ''' <summary>
    ''' Sets the title and stores BlankValid, then blocks in the base ShowDialog until a button
    ''' handler sets DialogResult and closes the form. Only after that are the return texts copied
    ''' out.
    ''' </summary>
    Public Function ShowDialog(ByVal TitleText As String, ByVal PromptText As String, ByVal DefaultText As String, ByVal DefaultText2 As String, ByRef EnteredText As String, ByRef EnteredText2 As String, ByVal BlankValid As Boolean) As System.Windows.Forms.DialogResult


        m_BlankValid = BlankValid

        Me.Text = TitleText

        MyBase.ShowDialog()

        '-METHOD RETURNS DIALOG RESULT AND TEXT FIELDS

        EnteredText = m_ReturnText
        EnteredText2 = m_ReturnText2

        ' OK is returned only after a successful update; the Cancel button returns Cancel.
        Return MyBase.DialogResult

    End Function

    Private Sub But_OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles But_OK.Click
        Dim oConnection As MySqlConnection = New Devart.Data.MySql.MySqlConnection
        Dim UpdateString As String

        ' The new password is rejected if the two entries differ or if the first entry is empty.
        ' For example, "abc" against "abd" fails the match, and two empty fields fail the empty
        ' check.
        If Not VTextBox1.Text = VTextBox2.Text Or VTextBox1.Text = "" Then

            RadMessageBox.Show("Das neue Kennwort und die Kennwort-Wiederholung sind nicht identisch oder nicht zulässig!", "Information")
            Exit Sub

        Else

            ' The placeholders XXX, YYY, ZZZ and PPP in the stored connection string are replaced
            ' with the server, database, port and password values held by LoginForm1.
            oConnection = New MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
            ' The user name matches without regard to case because both sides are upper-cased, so
            ' "meier" finds "Meier". BINARY makes the password comparison exact and
            ' case-sensitive. Only rows with LKZ='N' are considered.
            Dim oCommand As MySqlCommand = New MySqlCommand("SELECT * FROM Benutzerverwaltung WHERE UPPER(Benutzername) = :Benutzername AND BINARY Passwort = :AltesPasswort AND LKZ='N'", oConnection)
            oCommand.Parameters.AddWithValue("Benutzername", UCase(LoginForm1.VTextBox1.Text))
            oCommand.Parameters.AddWithValue("AltesPasswort", altes_PW.Text)
            oConnection.Open()
            Dim oDataReader As MySqlDataReader = oCommand.ExecuteReader()

            ' A row is found only when both the user name and the old password match. That row is
            ' the condition for allowing the update.
            If oDataReader.Read Then
                oConnection.Close()

                ' The update repeats the full WHERE clause, so it changes only the row that passed
                ' the check above. If the old password was changed in between, no row is updated.
                UpdateString = "UPDATE Benutzerverwaltung SET Passwort=:NeuesPasswort WHERE UPPER(Benutzername) = :Benutzername AND BINARY Passwort = :AltesPasswort AND LKZ='N'"

                ' The first connection was closed above, so the update runs on a new connection
                ' built from the same string.
                oConnection = New MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
                oConnection.Open()
                oCommand = New MySqlCommand(UpdateString, oConnection)
                oCommand.Parameters.AddWithValue("NeuesPasswort", VTextBox1.Text)
                oCommand.Parameters.AddWithValue("Benutzername", UCase(LoginForm1.VTextBox1.Text))
                oCommand.Parameters.AddWithValue("AltesPasswort", altes_PW.Text)
                Try
                    oCommand.ExecuteNonQuery()
                Catch ex As MySqlException
                    ' On a database error, the error code, message and SQL text are shown. The
                    ' dialog then stays open, so the user can try again or cancel.
                    Telerik.WinControls.RadMessageBox.Show("Fehler " & ex.ErrorCode & ": " & ex.Message & " SQL: " & UpdateString, "Information")
                    oConnection.Close()
                    Exit Sub
                End Try
                oCommand = Nothing
                oConnection.Close()
                oConnection = Nothing


                m_ReturnText = ""
                m_ReturnText2 = ""

                Telerik.WinControls.RadMessageBox.Show("Das Kennwort wurde geändert!", "Information")

                ' Setting DialogResult ends the modal loop in ShowDialog, which then reads the
                ' return fields.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                oDataReader.Close()
                oConnection.Close()
                ' A wrong old password, or an unknown or filtered-out user, leaves the dialog open
                ' with only this message.
                Telerik.WinControls.RadMessageBox.Show("Das alte Kennwort stimmt nicht mit dem Benutzernamen überein!", "Information")
                Exit Sub
            End If

        End If

    End Sub

    Private Sub But_Cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles But_Cancel.Click

        altes_PW.Focus()
        Me.DialogResult = DialogResult.Cancel
        m_ReturnText = ""
        m_ReturnText2 = ""
        Me.Close()
    End Sub

    Private Sub altes_PW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles altes_PW.KeyPress
        ' Pressing Enter (character 13) is swallowed and moves focus along the chain: old
        ' password, then new password, then the repeat field, then the OK button.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.VTextBox1.Focus()
        End If
    End Sub

    Private Sub VTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles VTextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.VTextBox2.Focus()

        End If
    End Sub

    Private Sub VTextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles VTextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.But_OK.Focus()

        End If
    End Sub

#End Region


End Class
