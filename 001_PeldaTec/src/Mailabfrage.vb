''' <summary>
''' Modal dialog that asks for two texts. The ShowDialog overload sets the prompt, the title and
''' both text boxes, then blocks until a button closes the form. It then returns the texts stored by
''' the button handlers through the ByRef parameters, along with the dialog result. BlankValid
''' decides whether OK stays enabled while the first box is empty.
''' </summary>
Public Class Mailabfrage
    Protected m_BlankValid As Boolean = True
    Protected m_ReturnText As String = ""
    Protected m_ReturnText2 As String = ""

    Public Overloads Function ShowDialog(ByVal TitleText As String _
                                         , ByVal PromptText As String _
                                         , ByVal DefaultText As String _
                                         , ByVal DefaultText2 As String _
                                         , ByRef EnteredText As String _
                                         , ByRef EnteredText2 As String _
                                         , ByVal BlankValid As Boolean) As DialogResult

        m_BlankValid = BlankValid

        Lbl_Prompt.Text = PromptText
        Me.Text = TitleText
        ' DefaultText2 goes into VTextBox1, whose text comes back as EnteredText. DefaultText goes
        ' into VTextBox2, which comes back as EnteredText2.
        VTextBox1.Text = DefaultText2
        ' Setting Text to the value it already holds raises no TextChanged event, so the handler
        ' is called directly to apply BlankValid to OK.
        VTextBox1_TextChanged(VTextBox1, EventArgs.Empty)
        VTextBox1.Refresh()
        VTextBox2.Text = DefaultText
        VTextBox2.Refresh()
        Me.ShowDialog()

        ' These fields are written only by the OK and Cancel handlers.
        EnteredText = m_ReturnText
        EnteredText2 = m_ReturnText2

        Return Me.DialogResult
    End Function

    Private Sub VTextBox1_TextChanged(sender As Object, e As EventArgs) Handles VTextBox1.TextChanged

        If VTextBox1.Text = "" Then
            OK_Button.Enabled = m_BlankValid
        Else
            OK_Button.Enabled = True
        End If
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        'Wenn der OK-Button geklickt wird, Rückgabewert festlegen, bevor das Formular wieder ausgeblendet wird
        Me.DialogResult = DialogResult.OK
        m_ReturnText = VTextBox1.Text
        m_ReturnText2 = VTextBox2.Text
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        'Wenn der Abbrechen-Button geklickt wird, wieder leeren String zurückgeben
        VTextBox1.Focus()
        Me.DialogResult = DialogResult.Cancel
        ' Cancel gives back empty strings for both texts, whatever was typed.
        m_ReturnText = ""
        m_ReturnText2 = ""
        Me.Close()
    End Sub

End Class
