''' <summary>
''' Shows a modal yes/no prompt whose button captions and extra controls are chosen by matching the
''' exact prompt text. The caller gets the DialogResult as the return value and a one-letter code in
''' EnteredText. The click handlers set that code before closing. ShowDialog resets the shared
''' MainForm1.groupfooter flag to False on each call, and the checkbox can then only set it to True,
''' so the flag reflects the checkbox state of the latest dialog.
''' </summary>
Public Class JNInputBox
	Inherits Telerik.WinControls.UI.RadForm

	Protected m_BlankValid As Boolean = True
	Protected m_ReturnText As String = ""

	Public Overloads Function ShowDialog(ByVal TitleText As String, ByVal PromptText As String, ByVal DefaultText As String, ByRef EnteredText As String, ByVal BlankValid As Boolean) As System.Windows.Forms.DialogResult
		m_BlankValid = BlankValid
		Lbl_Prompt.Text = PromptText
		But_OK.Text = "Ja"
		But_Cancel.Text = "Nein"
		RadButton1.Visible = False
		' Only this exact wording shows the third button, and any other prompt keeps Ja/Nein.
		If Lbl_Prompt.Text = "Serienbriefe erstellen für Privat, Firma oder Alle?" Then
			But_OK.Text = "Privat"
			But_Cancel.Text = "Firma"
			RadButton1.Visible = True
		End If
		If Lbl_Prompt.Text = "Angebot oder Rechnung erstellen?" Then
			But_OK.Text = "Rechnung"
			But_Cancel.Text = "Angebot"
            RadButton1.Visible = False
        End If
        MainForm1.groupfooter = False
        CheckBox1.Checked = False
        CheckBox1.Visible = False
        If Lbl_Prompt.Text = "Soll das Angebot mit Briefbogen gedruckt/anzeigt werden?" Then
            CheckBox1.Visible = True
        End If
        Me.Text = TitleText
        ' Cleared so that closing the form without a button click hands back "".
        m_ReturnText = ""
		Me.ShowDialog()
		EnteredText = m_ReturnText
		PromptText = ""
		Return Me.DialogResult
	End Function

	Private Sub But_OK_Click(sender As Object, e As EventArgs) Handles But_OK.Click
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
		m_ReturnText = "J"
		Me.Close()
	End Sub

	Private Sub But_Cancel_Click(sender As Object, e As EventArgs) Handles But_Cancel.Click
		But_OK.Focus()
		Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
		m_ReturnText = "N"
		Me.Close()
	End Sub

	Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
		RadButton1.Focus()
		' Returns Cancel just like the Firma button, so callers can tell the two apart only by
		' EnteredText being "A" or "N".
		Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
		m_ReturnText = "A"
		Me.Close()
	End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            MainForm1.groupfooter = True
        End If
    End Sub
End Class
