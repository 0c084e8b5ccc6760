Imports sevSoft

''' <summary>
''' Licence registration. Shows the licence data of the ini section [Lizenz] and the PC id the
''' key is issued for. A licence key is stored only when it is the one the lock accepts for the
''' entered data on this PC, checked the same way as at login; otherwise nothing is written.
''' </summary>
Public Class FrmRegister
    Dim oDBClasses As New DBClasses

    Private Sub FrmRegister_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RadTextBox1.Text = oDBClasses.IniRead("Lizenz", "UserName")
        RadTextBox2.Text = oDBClasses.IniRead("Lizenz", "UserCompany")
        RadTextBox3.Text = oDBClasses.IniRead("Lizenz", "UserAddress")
        RadTextBox4.Text = oDBClasses.IniRead("Lizenz", "UserPostalcode")
        RadTextBox5.Text = oDBClasses.IniRead("Lizenz", "UserCity")
        RadTextBox6.Text = oDBClasses.IniRead("Lizenz", "UserLicenseKey")
        ' The demo placeholder is no key the user could keep.
        If RadTextBox6.Text = "DEMO-LICENSE-KEY-PLACEHOLDER" Then RadTextBox6.Text = ""
        RadTextBox7.Text = PcKennung()
    End Sub

    ''' <summary>The PC part of the licence data, as LoginForm1.Lizenztest sets it for a licensed installation.</summary>
    Private Function PcKennung() As String
        Dim Lock As New sevLock("YOUR_SEVLOCK_KEY")
        Dim Kennung As String = Lock.VolumeID("C:").ToString
        ' Without a server or a reachable database the digital edition cannot be told, as at login
        ' before the database is set up.
        Try
            If LoginForm1.Servername <> "" AndAlso oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Dokumentenmanagement'", "Status") = "aktiv" Then
                Kennung = Kennung & "digital"
            End If
        Catch ex As Exception
        End Try
        Return Kennung
    End Function

    Private Sub But_OK_Click(sender As Object, e As EventArgs) Handles But_OK.Click
        Dim Lock As New sevLock("YOUR_SEVLOCK_KEY")
        Dim Lizenzkey As String = Trim(RadTextBox6.Text)

        If Trim(RadTextBox1.Text) = "" Or Lizenzkey = "" Then
            Telerik.WinControls.RadMessageBox.Show(Me, "Bitte Name und Lizenzkey eingeben.", "Lizenzinformation")
            Exit Sub
        End If

        With Lock
            .UserMode = sevLock.sevLockUserMode.sevUserModeMultiple
            .AppId = "PeldaTec"
            .UserData(sevLock.sevLockUserData.sevUserData0) = RadTextBox1.Text
            .UserData(sevLock.sevLockUserData.sevUserData1) = RadTextBox2.Text
            .UserData(sevLock.sevLockUserData.sevUserData2) = RadTextBox3.Text
            .UserData(sevLock.sevLockUserData.sevUserData3) = RadTextBox4.Text
            .UserData(sevLock.sevLockUserData.sevUserData4) = RadTextBox5.Text
            .UserData(sevLock.sevLockUserData.sevUserData6) = RadTextBox7.Text

            If Lizenzkey <> .CreateNewKey("PeldaTec") Then
                Telerik.WinControls.RadMessageBox.Show(Me, "Der Lizenzkey ist für diese Angaben und diesen PC nicht gültig.", "Lizenzinformation")
                Exit Sub
            End If
        End With

        oDBClasses.IniWrite("Lizenz", "UserName", RadTextBox1.Text)
        oDBClasses.IniWrite("Lizenz", "UserCompany", RadTextBox2.Text)
        oDBClasses.IniWrite("Lizenz", "UserAddress", RadTextBox3.Text)
        oDBClasses.IniWrite("Lizenz", "UserPostalcode", RadTextBox4.Text)
        oDBClasses.IniWrite("Lizenz", "UserCity", RadTextBox5.Text)
        oDBClasses.IniWrite("Lizenz", "UserLicenseKey", Lizenzkey)
        Telerik.WinControls.RadMessageBox.Show(Me, "Die Lizenz wurde registriert. Sie gilt ab dem nächsten Start.", "Lizenzinformation")
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub But_Cancel_Click(sender As Object, e As EventArgs) Handles But_Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
