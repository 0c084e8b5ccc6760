''' <summary>
''' Free-text prompt: the caller passes title, prompt and default text and gets back the text that
''' was entered, or "" when the dialog was cancelled.
''' </summary>
Public Class InputBox
    Protected m_BlankValid As Boolean = True
    Protected m_ReturnText As String = ""

    ''' <summary>
    ''' Shows the prompt modally. EnteredText receives the text on OK and "" on Abbruch; with
    ''' BlankValid False an empty entry cannot be confirmed.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal TitleText As String, ByVal PromptText As String, ByVal DefaultText As String, ByRef EnteredText As String, ByVal BlankValid As Boolean) As DialogResult
        m_BlankValid = BlankValid
        m_ReturnText = ""
        Lbl_Prompt.Text = PromptText
        Me.Text = TitleText
        ' Set after m_BlankValid, so the TextChanged handler enables OK by the current flag.
        VTextBox1.Text = DefaultText
        But_OK.Enabled = (VTextBox1.Text <> "" Or m_BlankValid)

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
        m_ReturnText = VTextBox1.Text
        Me.Close()
    End Sub

    Private Sub But_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        m_ReturnText = ""
        Me.Close()
    End Sub

    Private Sub VTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles VTextBox1.KeyPress
        ' Enter confirms like OK, when OK is enabled.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            If But_OK.Enabled Then But_OK.PerformClick()
        End If
    End Sub
End Class
