' Creates a new contact before the prompt is shown: it inserts a Kontaktliste row, then a
' Sonstigedaten row that references whichever Kontaktliste row has the highest ID. Errors from
' either insert appear in a message box, but the dialog still opens. The text comes back through
' EnteredText as "OK" once the OK button has been clicked.
Imports Devart.Data.MySql
Imports Telerik.WinControls
Public Class KontaktAdd
    Inherits Telerik.WinControls.UI.RadForm

    Protected m_BlankValid As Boolean = True
    Protected m_ReturnText As String = ""
    Private oDBClasses As New DBClasses
    Private oleConn1 As MySqlConnection

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Overloads Function ShowDialog(ByVal TitleText As String, ByVal PromptText As String, ByVal DefaultText As String, ByRef EnteredText As String, ByVal BlankValid As Boolean) As System.Windows.Forms.DialogResult

        Dim strupd As String
        strupd = "INSERT Kontaktliste (CuraPatNr,Status) Values('0','aktiv')"
        Dim errstr = oDBClasses.ExecSQLSQLMySql(strupd)

        If errstr <> "" Then
            Me.Cursor = Cursors.Default
            RadMessageBox.Show(errstr, "Information")
        End If

        ' The Sonstigedaten insert runs only if the Kontaktliste insert reported no error.
        If errstr = "" Then
            strupd = "INSERT Sonstigedaten (KontaktID, Zeitung) Values((SELECT id  FROM Kontaktliste order by ID DESC LIMIT 1),0)"
            ' When Lizname is TORSATEC and Bereich is not ALLGEMEIN, the row also gets Landesverband
            ' and Arbeitskreis.
            If MainForm1.Lizname = "TORSATEC" Then

                Dim ok = UCase(MainForm1.Bereich)


                If ok <> "ALLGEMEIN" Then
                    ' Looks up Bereich by Name in einrichtung and compares its Beschreibung in
                    ' upper case. For example, Bereich "Nord" with Beschreibung "lv" gives
                    ' Landesverband "Nord" and an empty Arbeitskreis. Any other Beschreibung puts
                    ' Bereich into Arbeitskreis and the upper-cased Beschreibung into
                    ' Landesverband.
                    Dim lb = UCase(oDBClasses.feldreadMySQL("einrichtung", "Name", "'" & SqlText(Trim(MainForm1.Bereich)) & "'", "Beschreibung"))

                    Dim AK As String

                    If lb = "LV" Then
                        AK = ""
                        lb = MainForm1.Bereich
                    Else
                        AK = MainForm1.Bereich
                    End If
                    strupd = "INSERT Sonstigedaten (KontaktID, Zeitung,Landesverband,Arbeitskreis) Values((SELECT id  FROM Kontaktliste order by ID DESC LIMIT 1),0,'" & SqlText(lb) & "','" & SqlText(AK) & "')"

                End If
            End If
            errstr = oDBClasses.ExecSQLSQLMySql(strupd)

            If errstr <> "" Then
                Me.Cursor = Cursors.Default
                RadMessageBox.Show(errstr, "Information")
            End If

        End If

        m_BlankValid = BlankValid
        Lbl_Prompt.Text = PromptText
        Me.Text = TitleText
        Me.ShowDialog()
        ' m_ReturnText is set only by the OK handler and is never cleared in this class.
        EnteredText = m_ReturnText
        Return Me.DialogResult
    End Function

    ''' <summary>
    ''' Doubles backslashes and single quotes so a value can sit inside a '...' SQL literal, for
    ''' example O'Brien becomes O''Brien and a\b becomes a\\b.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    Private Sub But_OK_Click(sender As Object, e As EventArgs) Handles But_OK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        m_ReturnText = "OK"
        Me.Close()
    End Sub


End Class
