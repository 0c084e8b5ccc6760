' Manages a contact's attachment folders and its single personnel-data record inside the Kontakte
' form. Selecting a tree node stores that node's DirectoryInfo in the shared field nodeDirInfo and
' lists the folder's files. The file-opening and scan-import handlers later read nodeDirInfo.
' Folder creation and scan import write to disk and then rebuild the tree through
' PopulateTreeView, selecting the first root node. The personnel buttons insert or delete the
' Personaldaten row for MainForm1.KontaktNr through oDBClasses and then show or hide the panel
' controls. Several handlers pass values to other forms through shared MainForm1 fields.
Imports System.IO
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.Charting
Imports Telerik.WinControls.UI
Imports Microsoft.Office.Interop

Partial Public Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Lists only the files of the chosen folder, not its subfolders, with a fixed type column
    ''' "Datei" and the last access date and time. The node's Tag must hold a DirectoryInfo. The
    ''' value is kept in nodeDirInfo because the double-click and import handlers build their paths
    ''' from it.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

        Dim nodeSelected As TreeNode = e.Node
        ' Clears the list first so rows from the previously selected folder don't stay in it.
        Me.ListView1.Items.Clear()

        nodeDirInfo = CType(nodeSelected.Tag, DirectoryInfo)

        Dim lvi As ListViewItem = Nothing
        Dim lvsi() As ListViewItem.ListViewSubItem
        For Each fleInfo As FileInfo In nodeDirInfo.GetFiles()
            lvi = New ListViewItem(fleInfo.Name, 1)
            lvsi = New ListViewItem.ListViewSubItem() {New ListViewItem.ListViewSubItem(lvi, "Datei"),
                                                       New ListViewItem.ListViewSubItem(lvi, fleInfo.LastAccessTime.ToShortDateString & " " & fleInfo.LastAccessTime.ToShortTimeString)}
            lvi.SubItems.AddRange(lvsi)
            lvi.Font = New Font("Segoe UI", 10, FontStyle.Regular, GraphicsUnit.Point, 0)
            Me.ListView1.Items.Add(lvi)
        Next


    End Sub

    ''' <summary>
    ''' Rebuilds the tree and selects Nodes(0), which raises AfterSelect and refills the file list.
    ''' This needs PopulateTreeView to add at least one root node, or the index lookup fails.
    ''' </summary>
    Private Sub RadButton4_Click(sender As System.Object, e As System.EventArgs) Handles RadButton4.Click
        Me.TreeView1.Nodes.Clear()
        PopulateTreeView()
        Me.TreeView1.SelectedNode = Me.TreeView1.Nodes(0)
        Me.TreeView1.Select()
        Me.SplitContainer1.Refresh()

    End Sub

    ''' <summary>
    ''' Keeps the text of the first selected row in delfilename. It relies on a row being selected
    ''' when the click happens.
    ''' </summary>
    Private Sub ListView1_Click(sender As System.Object, e As System.EventArgs) Handles ListView1.Click
        Dim filename As String
        filename = ListView1.SelectedItems.Item(0).Text

        delfilename = filename.ToString
    End Sub

    ''' <summary>
    ''' Creates a folder below the path made from MainForm1.anlagenpath and the trimmed RadTextBox22
    ''' text. Only the entered value is checked, not the dialog result, so an empty entry leaves
    ''' without refreshing. An existing folder is left as it is, and the tree is reloaded in either
    ''' case.
    ''' </summary>
    Private Sub RadButton5_Click(sender As System.Object, e As System.EventArgs) Handles RadButton5.Click
        Dim value As String = ""
        Dim title As String = "Ordnername"
        Dim prompt As String = "Bitte den Ordnernamen eingeben:"
        Dim returnValuee As DialogResult
        Dim returnValue As String
        returnValuee = InputBox.ShowDialog(title, prompt, "", value, True)

        returnValue = value

        If returnValue = "" Then
            Exit Sub
        Else
            If Not System.IO.Directory.Exists(MainForm1.anlagenpath & Trim(RadTextBox22.Text) & "\" & returnValue) Then
                System.IO.Directory.CreateDirectory(MainForm1.anlagenpath & Trim(RadTextBox22.Text) & "\" & returnValue)
            End If
        End If
        Me.TreeView1.Nodes.Clear()
        PopulateTreeView()
        Me.TreeView1.SelectedNode = Me.TreeView1.Nodes(0)
        Me.TreeView1.Select()
        Me.SplitContainer1.Refresh()

    End Sub

    ''' <summary>
    ''' The message depends only on whether Aerr is still empty after Autospeichern3 has run.
    ''' </summary>
    Private Sub CommandBarButton18_Click(sender As Object, e As EventArgs) Handles CommandBarButton18.Click
        Dim Aerr As String
        Aerr = ""
        Autospeichern3(Aerr)
        If Aerr = "" Then
            RadMessageBox.Show("Ihre Personaldatenänderungen wurden gespeichert!", "Information")
        Else
            RadMessageBox.Show("Ihre Personaldatenänderungen wurden  n i c h t  gespeichert!", "Information")
        End If
    End Sub

    ''' <summary>
    ''' Allows at most one Personaldaten row per contact. If feldreadMySQL already finds an id for
    ''' this KontaktID, nothing is inserted.
    ''' </summary>
    Private Sub CommandBarButton16_Click(sender As Object, e As EventArgs) Handles CommandBarButton16.Click
        Dim sql As String
        Dim AErr As String
        Dim Amsg As String
        Dim DataAdapter As New Devart.Data.MySql.MySqlDataAdapter
        Dim Pruefds As New DataSet
        Dim Dt As New DataTable
        Dim Builder As New Devart.Data.MySql.MySqlCommandBuilder

        'Prüfen ob schon Personaldaten Datensatz existiert, dann return
        If oDBClasses.feldreadMySQL("Personaldaten", "KontaktID", MainForm1.KontaktNr, "id") <> Nothing Then
            RadMessageBox.Show("Es ist nur 1 Personaldatensatz pro Person zulässig! ", "Information")
            Exit Sub
        End If
        oleConn1 = Nothing
        Amsg = ""
        ' Inserts default values: NULL for the date and choice columns, 0 for the numeric ones and
        ' an empty text for Weitere_Infos. KontaktNr is joined into the SQL without quotes, so it
        ' must be numeric text.
        sql = "INSERT Personaldaten (KontaktID,Geschlecht,Familienstand,Familienstand_seit,Vertragsform,Stellung_Beruf,Arbeitnehmerueberlassung,Ausgeuebte_Taetigkeit,Schulabschluss,Ausbildungsabschluss,Weitere_Infos,Praktikum_vom,Praktikum_bis) Values(" & MainForm1.KontaktNr & ",Null,Null,Null,Null,0,Null,0,0,0,'',Null,Null)"
        AErr = oDBClasses.ExecSQLSQLMySql(sql)
        If AErr <> "" Then
            RadMessageBox.Show(AErr, "Information")
        Else
            ' The personnel page is opened and refreshed before Feld_DataBindings3 binds
            ' Datafields3 to PersonaldatenBindingSource1, so the new row is shown on the visible
            ' panel.
            RadMenuItem7.PerformClick() 'Personaldatenseite öffnen
            CommandBarButton15.PerformClick()
            Feld_DataBindings3(Datafields3, Field_Tablebindings3, PersonaldatenBindingSource1)


            RadPanel3.Visible = True
            RadBindingNavigator3.Visible = True
            RadPanel3.Refresh()
        End If


    End Sub

    ''' <summary>
    ''' Deletes only when the answer is "J" in either case, because of UCase. Any other answer,
    ''' including an empty one, leaves without changes.
    ''' </summary>
    Private Sub CommandBarButton17_Click(sender As Object, e As EventArgs) Handles CommandBarButton17.Click
        Dim sql As String
        Dim AErr As String
        Dim DataAdapter As New Devart.Data.MySql.MySqlDataAdapter
        Dim Pruefds As New DataSet
        Dim Dt As New DataTable
        Dim Builder As New Devart.Data.MySql.MySqlCommandBuilder
        Dim value As String = ""
        Dim title As String
        Dim prompt As String
        Dim returnValuee As DialogResult
        Dim returnValue As String


        title = "Personaldaten löschen"
        prompt = "Sollen die Personaldaten für den Kontakt mit der Nr. " & MainForm1.KontaktNr & " wirklich gelöscht werden?"
        returnValuee = JNInputBox.ShowDialog(title, prompt, "", value, True)

        returnValue = value


        If UCase(returnValue) = "J" Then
            ' Removes every row with this KontaktID. The insert guard normally keeps that to at
            ' most one row.
            sql = "DELETE From Personaldaten WHERE KontaktID=" & MainForm1.KontaktNr
            AErr = oDBClasses.ExecSQLSQLMySql(sql)
            If AErr <> "" Then
                RadMessageBox.Show(AErr, "Information")
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        ' After a successful delete, the input labels, fields, pickers and the job-title button
        ' are hidden, so only the navigator and the empty panel stay visible.
        RadLabel36.Visible = False
        RadLabel37.Visible = False
        RadLabel39.Visible = False
        RadLabel40.Visible = False
        RadLabel41.Visible = False
        RadLabel42.Visible = False
        RadLabel43.Visible = False
        RadLabel44.Visible = False
        RadLabel45.Visible = False
        RadLabel46.Visible = False
        RadLabel47.Visible = False
        RadLabel48.Visible = False

        RadTextBox3_1.Visible = False
        RadTextBox3_2.Visible = False
        RadTextBox3_3.Visible = False
        RadTextBox3_4.Visible = False
        RadDropDownList3_1.Visible = False
        RadDropDownList3_2.Visible = False
        RadDropDownList3_3.Visible = False
        RadDropDownList3_4.Visible = False
        RadDropDownList3_5.Visible = False
        RadDropDownList3_6.Visible = False
        RadDropDownList3_7.Visible = False
        RadTextBox3_6.Visible = False
        RadButton6.Visible = False


        RadDateTimePicker3_1.Visible = False
        RadDateTimePicker3_2.Visible = False
        RadDateTimePicker3_3.Visible = False

        RadBindingNavigator3.Visible = True
        RadPanel3.Visible = True
        RadPanel3.Refresh()

    End Sub

    ''' <summary>
    ''' These four toolbar buttons only repaint RadPanel3. The insert handler also triggers
    ''' CommandBarButton15.
    ''' </summary>
    Private Sub CommandBarButton12_Click(sender As Object, e As EventArgs) Handles CommandBarButton12.Click
        RadPanel3.Refresh()
    End Sub

    Private Sub CommandBarButton13_Click(sender As Object, e As EventArgs) Handles CommandBarButton13.Click
        RadPanel3.Refresh()
    End Sub

    Private Sub CommandBarButton14_Click(sender As Object, e As EventArgs) Handles CommandBarButton14.Click
        RadPanel3.Refresh()
    End Sub

    Private Sub CommandBarButton15_Click(sender As Object, e As EventArgs) Handles CommandBarButton15.Click
        RadPanel3.Refresh()
    End Sub

    ''' <summary>
    ''' Builds the full path from nodeDirInfo, so the tree must have a selected folder. Any name
    ''' containing ".DOC" in any case, such as .doc, .docx or .docm, opens in a new visible Word
    ''' instance through COM. Other files go to xdg-open on Unix, or else to the shell's default
    ''' program.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Dim filename As String
        Dim AFileName As String
        filename = ListView1.SelectedItems.Item(0).Text
        AFileName = nodeDirInfo.FullName & "\" & filename.ToString
        If InStr(UCase(AFileName), ".DOC") <> 0 Then 'Word dokumente
            Dim myApp As Word.Application
            myApp = CreateObject("Word.Application")
            Dim Docs As Word.Documents
            Docs = myApp.Documents
            Dim wordDoc As Word.Document
            wordDoc = Docs.Open(AFileName)
            myApp.Visible = True
        ElseIf Environment.OSVersion.Platform = PlatformID.Unix Then
            ' The path is joined with backslashes, so they are turned into slashes for Unix. The
            ' path is quoted so that spaces survive.
            Process.Start("xdg-open", Chr(34) & Replace(AFileName, "\", "/") & Chr(34))
        Else
            Dim fname As New ProcessStartInfo(AFileName)
            Process.Start(fname)
        End If
    End Sub

    Private Sub RadPictureBox1_ToolTipTextNeeded(sender As Object, e As ToolTipTextNeededEventArgs) Handles RadPictureBox1.ToolTipTextNeeded
        e.ToolTipText = "Bild ändern -> rechte Maustaste, 100x150px, jpg-Format"
    End Sub

    ''' <summary>
    ''' Passes the table, field and current value to Listenauswahl through MainForm1 fields, then
    ''' reads the chosen value back from MainForm1.Listausw_wert after the modal dialog closes.
    ''' </summary>
    Private Sub RadButton6_Click(sender As Object, e As EventArgs) Handles RadButton6.Click
        MainForm1.Listausw_tabfeld = "Berufsbenennungen"
        MainForm1.Listausw_tab = "Berufsbenennungen"
        MainForm1.Listausw_wert = RadTextBox3_6.Text
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Listenauswahl.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        RadTextBox3_6.Text = MainForm1.Listausw_wert
        RadTextBox3_6.Refresh()
    End Sub

    ''' <summary>
    ''' When MainForm1.docdigital is False, the user must pick a .docx template, and its path goes
    ''' to MainForm1.docpath. Cancelling stops here. When it is True, WordForm1 opens with whatever
    ''' docpath already holds.
    ''' </summary>
    Private Sub CommandBarButton20_Click(sender As Object, e As EventArgs) Handles CommandBarButton20.Click
        Dim ofd As New OpenFileDialog()
        Dim result As DialogResult
        ofd.FileName = ""
        ofd.Filter = "Alle Dateien(*.docx)|*.docx"
        ofd.InitialDirectory = MainForm1.vorlagenpath
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        If Not MainForm1.docdigital Then
            result = ofd.ShowDialog()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            If result = DialogResult.OK Then
                MainForm1.docpath = ofd.FileName
            Else
                Exit Sub
            End If
        End If
        WordForm1.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Imports a scanned jpg or pdf into the selected folder. The file is first copied under its
    ''' original name and then renamed to the user's name plus a timestamp.
    ''' </summary>
    Private Sub RadButton7_Click(sender As Object, e As EventArgs) Handles RadButton7.Click
        Dim ofd As New OpenFileDialog()
        Dim SpeicherPfad As String
        Dim Pdf As String
        Dim Original As String
        Dim Komplette_Dateiname As String
        Dim Verzeichnis As String = ""
        Dim Arr
        Dim Datei As String
        Dim result As DialogResult
        Dim value As String
        Dim title As String
        Dim prompt As String
        Dim returnValuee As DialogResult
        Dim returnValue As String
        Dim Suchpfad As String

        ofd.FileName = ""
        ofd.Filter = "Alle Dateien(*.jpg,*.pdf)|*.jpg;*.pdf"
        If MainForm1.Personal Then ofd.Filter = "Alle Dateien(*.jpg, *.pdf)|*.jpg;*.pdf"
        ofd.InitialDirectory = MainForm1.scanpath
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        result = ofd.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        If result = DialogResult.OK Then
            Pdf = ofd.FileName
            Original = ofd.FileName


            title = "Dokumentenname eingeben"
            ' Uppercases the path and strips the scan folder and the extension to get the bare
            ' scan name. For example, "C:\SCAN\" with "C:\Scan\brief1.pdf" gives "BRIEF1". This
            ' works only when the file lies directly in scanpath.
            Suchpfad = Replace(Replace(Replace(UCase(Pdf), UCase(MainForm1.scanpath), ""), ".PDF", ""), ".JPG", "")
            value = ""
            prompt = "Bitte geben Sie den Namen für das Dokument ein:"


            returnValuee = Dokname_vb.ShowDialog(title, prompt, "", value, True)

            returnValue = value
            ' Replaces that name inside the uppercased path, so "C:\SCAN\BRIEF1.PDF" with the
            ' value "Vertrag" becomes "C:\SCAN\Vertrag.PDF". The extension stays uppercase.
            Pdf = Replace(UCase(Pdf), UCase(Suchpfad), value)

            ' Nothing has been copied yet, so leaving here leaves no file behind.
            If returnValue = "" Then
                RadMessageBox.Show("Kein Dokumentenname eingegeben! Das Speichern wird abgebrochen.", "Information")
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        ' A trailing backslash is added so that the file name is the second-to-last split part.
        ' "C:\Scan\brief1.pdf\" splits into C:, Scan, brief1.pdf and an empty string, so
        ' Arr(Length-2) is "brief1.pdf".
        SpeicherPfad = Original
        Komplette_Dateiname = ""
        If SpeicherPfad <> "" Then
            SpeicherPfad = SpeicherPfad & "\"
            Arr = SpeicherPfad.Split("\")
            Komplette_Dateiname = Arr(Arr.Length - 2)
        End If
        Verzeichnis = nodeDirInfo.FullName

        Try
            ' CopyFile without overwrite fails when the target name already exists, and that
            ' failure ends the import.
            My.Computer.FileSystem.CopyFile(Original, Verzeichnis & "\" & Komplette_Dateiname)
        Catch
            RadMessageBox.Show("Datei konnte nicht kopiert werden. Bereits vorhanden?", "Information")
            Exit Sub
        End Try

        Datei = Verzeichnis & "\" & Komplette_Dateiname
        SpeicherPfad = Pdf
        Komplette_Dateiname = ""
        If SpeicherPfad <> "" Then
            SpeicherPfad = SpeicherPfad & "\"
            Arr = SpeicherPfad.Split("\")
            Komplette_Dateiname = Arr(Arr.Length - 2)
        End If

        Komplette_Dateiname = Replace(Komplette_Dateiname, ".pdf", "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".pdf")
        Komplette_Dateiname = Replace(Komplette_Dateiname, ".PDF", "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".pdf")
        Komplette_Dateiname = Replace(Komplette_Dateiname, ".jpg", "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".jpg")
        Komplette_Dateiname = Replace(Komplette_Dateiname, ".JPG", "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".jpg")

        Try
            ' RenameFile takes only the new file name, not a path. If it fails, the copy is
            ' deleted so the folder keeps no half-imported file.
            My.Computer.FileSystem.RenameFile(Datei, Komplette_Dateiname)
        Catch
            My.Computer.FileSystem.DeleteFile(Datei)
            RadMessageBox.Show("Datei konnte nicht umbenannt werden. Bereits vorhanden oder ungültiger Name?", "Information")
            Exit Sub
        End Try

        ' Rebuilds the tree so the renamed file shows after the first root node is reselected.
        Me.TreeView1.Nodes.Clear()
        PopulateTreeView()
        Me.TreeView1.SelectedNode = Me.TreeView1.Nodes(0)
        Me.TreeView1.Select()
        Me.SplitContainer1.Refresh()

    End Sub


    ''' <summary>
    ''' Copies the picked date into the text box through VB's implicit Date-to-String conversion.
    ''' </summary>
    Private Sub RadDateTimePicker3_1_ValueChanged(sender As Object, e As EventArgs) Handles RadDateTimePicker3_1.ValueChanged
        RadTextBox3_1.Text = RadDateTimePicker3_1.Value
        RadTextBox3_1.Refresh()
    End Sub

    Private Sub RadButton8_Click(sender As Object, e As EventArgs) Handles RadButton8.Click
        Form1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Mirrors the second picker into its text box the same way as the first.
    ''' </summary>
    Private Sub RadDateTimePicker3_2_ValueChanged(sender As Object, e As EventArgs) Handles RadDateTimePicker3_2.ValueChanged
        RadTextBox3_2.Text = RadDateTimePicker3_2.Value
        RadTextBox3_2.Refresh()
    End Sub

End Class
