Namespace GridViewEditDialog
    ''' <summary>
    ''' Edits the two text lines of an invoice position (Artikeltext, Artikeltext2). The invoice
    ''' editor puts them into Rechnungserfassung.Textfeld/Textfeld1 before it shows this dialog and
    ''' reads them back afterwards; "OK" writes the edited texts there, "Abbrechen" leaves them.
    ''' </summary>
    Public Class EditForm
        Inherits Telerik.WinControls.UI.RadForm

        ''' <summary>
        ''' The controls are created and placed by the constructor; RadTextBox1 carries Artikeltext,
        ''' RadTextBox2 Artikeltext2.
        ''' </summary>
        Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
        Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
        Friend WithEvents RadTextBox1 As Telerik.WinControls.UI.RadTextBox
        Friend WithEvents RadTextBox2 As Telerik.WinControls.UI.RadTextBox
        Friend WithEvents But_OK As Telerik.WinControls.UI.RadButton
        Friend WithEvents But_Cancel As Telerik.WinControls.UI.RadButton

        ''' <summary>
        ''' Builds the dialog in code. SuspendLayout keeps the form from laying out after each
        ''' property change until ResumeLayout(False) at the end, and all positions are fixed pixels
        ''' in a 584 by 342 client area.
        ''' </summary>
        Public Sub New()
            Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
            Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
            Me.RadTextBox1 = New Telerik.WinControls.UI.RadTextBox()
            Me.RadTextBox2 = New Telerik.WinControls.UI.RadTextBox()
            Me.But_OK = New Telerik.WinControls.UI.RadButton()
            Me.But_Cancel = New Telerik.WinControls.UI.RadButton()
            Me.SuspendLayout()
            Me.RadLabel1.Location = New System.Drawing.Point(12, 12)
            Me.RadLabel1.Text = "Artikeltext"
            Me.RadTextBox1.Location = New System.Drawing.Point(12, 36)
            Me.RadTextBox1.Size = New System.Drawing.Size(560, 60)
            Me.RadTextBox1.Multiline = True
            Me.RadLabel2.Location = New System.Drawing.Point(12, 104)
            Me.RadLabel2.Text = "Artikeltext 2"
            Me.RadTextBox2.Location = New System.Drawing.Point(12, 128)
            Me.RadTextBox2.Size = New System.Drawing.Size(560, 160)
            Me.RadTextBox2.Multiline = True
            Me.But_OK.Location = New System.Drawing.Point(352, 300)
            Me.But_OK.Size = New System.Drawing.Size(106, 30)
            Me.But_OK.Text = "OK"
            Me.But_Cancel.Location = New System.Drawing.Point(466, 300)
            Me.But_Cancel.Size = New System.Drawing.Size(106, 30)
            Me.But_Cancel.Text = "Abbrechen"
            Me.ClientSize = New System.Drawing.Size(584, 342)
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadLabel1, Me.RadTextBox1, Me.RadLabel2, Me.RadTextBox2, Me.But_OK, Me.But_Cancel})
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.Text = "Position bearbeiten"
            ' AcceptButton and CancelButton tie the form's Enter and Esc keys to these two
            ' buttons, so keyboard use goes through the same click handlers as the mouse.
            Me.AcceptButton = Me.But_OK
            Me.CancelButton = Me.But_Cancel
            Me.ResumeLayout(False)
        End Sub

        ''' <summary>
        ''' Prefills both boxes from Rechnungserfassung.Textfeld and Textfeld1. The invoice editor
        ''' has to set these before ShowDialog, because otherwise the values left from an earlier
        ''' position would show.
        ''' </summary>
        Private Sub EditForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            RadTextBox1.Text = Rechnungserfassung.Textfeld
            RadTextBox2.Text = Rechnungserfassung.Textfeld1
        End Sub

        ''' <summary>
        ''' The edited texts are written back before DialogResult is set and the form closes, so
        ''' they are in place when the caller's ShowDialog returns OK.
        ''' </summary>
        Private Sub But_OK_Click(sender As Object, e As EventArgs) Handles But_OK.Click
            Rechnungserfassung.Textfeld = RadTextBox1.Text
            Rechnungserfassung.Textfeld1 = RadTextBox2.Text
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End Sub

        ''' <summary>
        ''' Leaves Textfeld and Textfeld1 as they were; the caller tells the two outcomes apart only
        ''' by DialogResult.Cancel.
        ''' </summary>
        Private Sub But_Cancel_Click(sender As Object, e As EventArgs) Handles But_Cancel.Click
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Sub
    End Class
End Namespace
