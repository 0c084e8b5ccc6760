' Handles the attachments and personnel-data parts of a contact form. A folder tree of the
' contact's attachment directory feeds a file list, from which files are opened, and scans are
' imported into the selected folder under a user-given name plus a timestamp. The DirectoryInfo of
' the last selected node is kept in nodeDirInfo and read later by the double-click opener and the
' scan import, so a node must be selected before those run. Toolbar buttons insert, delete and
' save the Personaldaten row tied to MainForm1.KontaktNr.
Imports System.IO
Imports System.Web.UI
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports System.Data.OleDb
Imports Telerik.WinControls
Imports Telerik.WinControls.Primitives
Imports Devart.Data.MySql
Imports System.Net.Mail
Imports WellaRia.FacturX
Imports Telerik.Windows.Documents.Flow.Model
Imports Word = Microsoft.Office.Interop.Word
Partial Public Class Kontaktsingle
    Inherits Telerik.WinControls.UI.RadForm

    '########################################################################################################################################################################Multimedia#####################################################################
    Private Sub TreeView1_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        ' Fills the list with the files directly inside the clicked node's folder; subfolders are
        ' not listed. The node's Tag must hold a DirectoryInfo or the CType fails. AfterSelect
        ' runs the same body, so a click that also changes the selection fills the list twice, the
        ' second Clear discarding the first result.
        Dim clickedNode As TreeNode = e.Node
        Dim fi As FileInfo
        Dim lvItem As ListViewItem = Nothing
        ListView1.Items.Clear()
        ' nodeDirInfo lives at form level; ListView1_DoubleClick and RadButton7_Click build their
        ' paths from it.
        nodeDirInfo = CType(clickedNode.Tag, DirectoryInfo)
        For Each fi In nodeDirInfo.GetFiles()
            lvItem = New ListViewItem(fi.Name, 1)
            ' Each row shows the name with image index 1, the fixed type text "Datei", and the
            ' last access time as short date plus short time in the current culture.
            Dim subItems As ListViewItem.ListViewSubItem() = {New ListViewItem.ListViewSubItem(lvItem, "Datei"), New ListViewItem.ListViewSubItem(lvItem, fi.LastAccessTime.ToShortDateString & " " & fi.LastAccessTime.ToShortTimeString)}
            lvItem.SubItems.AddRange(subItems)
            lvItem.Font = New System.Drawing.Font("Segoe UI", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            ListView1.Items.Add(lvItem)
        Next

    End Sub

    Private Sub RadButton4_Click(sender As Object, e As EventArgs) Handles RadButton4.Click
        ' Rebuilds the tree and selects the first root node, which raises AfterSelect and refills
        ' the file list. Nodes(0) throws if PopulateTreeView added no node.
        TreeView1.Nodes.Clear()
        PopulateTreeView()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
        TreeView1.Select()

        SplitContainer1.Refresh()
    End Sub

    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim clickedNode As TreeNode = e.Node
        Dim fi As FileInfo
        Dim lvItem As ListViewItem = Nothing
        ListView1.Items.Clear()
        nodeDirInfo = CType(clickedNode.Tag, DirectoryInfo)
        For Each fi In nodeDirInfo.GetFiles()
            lvItem = New ListViewItem(fi.Name, 1)
            Dim subItems As ListViewItem.ListViewSubItem() = {New ListViewItem.ListViewSubItem(lvItem, "Datei"), New ListViewItem.ListViewSubItem(lvItem, fi.LastAccessTime.ToShortDateString & " " & fi.LastAccessTime.ToShortTimeString)}
            lvItem.SubItems.AddRange(subItems)
            lvItem.Font = New System.Drawing.Font("Segoe UI", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            ListView1.Items.Add(lvItem)
        Next
    End Sub

    ''' <summary>
    ''' Lets the user pick a jpg from vorlagenpath, copies it as &lt;RadTextBox22&gt;.jpg into the
    ''' folder of the same name under anlagenpath and shows it. Cancelling the dialog leaves the
    ''' picture and the files unchanged.
    ''' </summary>
    Private Sub RadPictureBox1_ImageLoaded(sender As Object, e As EventArgs) Handles RadPictureBox1.ImageLoaded
        Dim dateiname As String
        Dim dr As DialogResult
        Dim OFD1 As New OpenFileDialog()
        OFD1.FileName = ""
        OFD1.Filter = "Alle Dateien(*.jpg)|*.jpg"
        OFD1.InitialDirectory = MainForm1.vorlagenpath
        Me.Cursor = Cursors.WaitCursor
        dr = OFD1.ShowDialog()
        Me.Cursor = Cursors.Default
        If dr = DialogResult.OK Then
            dateiname = OFD1.FileName
        Else
            Exit Sub
        End If
        If Directory.Exists(MainForm1.anlagenpath & Trim(MainForm1.KontaktNr.ToString)) = False Then
            Directory.CreateDirectory(MainForm1.anlagenpath & Trim(MainForm1.KontaktNr.ToString))
        End If
        ' CopyFile overwrites this jpg if it already exists. The target folder is built
        ' from RadTextBox22, while the folder created above is built from KontaktNr.
        Dim altesBild As System.Drawing.Image = RadPictureBox1.Image
        ' The current image is detached from the picture box before it is disposed, so the box
        ' never holds a disposed image.
        RadPictureBox1.Image = Nothing
        If altesBild IsNot Nothing Then
            altesBild.Dispose()
        End If
        My.Computer.FileSystem.CopyFile(dateiname, MainForm1.anlagenpath & Trim(RadTextBox22.Text) & "\" & Trim(RadTextBox22.Text) & ".jpg", True)

        ' CopyFile throws when it fails, so after a normal return the file exists; the Else branch
        ' only clears the picture.
        If File.Exists(MainForm1.anlagenpath & Trim(RadTextBox22.Text) & "\" & Trim(RadTextBox22.Text) & ".jpg") Then
            ' The jpg is copied into a Bitmap, so the file is not kept open while the image is shown.
            Using geladen As System.Drawing.Image = System.Drawing.Image.FromFile(MainForm1.anlagenpath & Trim(RadTextBox22.Text) & "\" & Trim(RadTextBox22.Text) & ".jpg")
                RadPictureBox1.Image = New System.Drawing.Bitmap(geladen)
            End Using
        Else
            RadPictureBox1.Image = Nothing

        End If
        RadPictureBox1.Refresh()
    End Sub

    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click
        ' Remembers the selected file name in the form-level delfilename for use outside this
        ' handler.
        Dim dname As String = ListView1.SelectedItems(0).Text

        delfilename = dname.ToString
    End Sub

    Private Sub RadButton5_Click(sender As Object, e As EventArgs) Handles RadButton5.Click

        Dim suchbegriff As String = ""
        Dim Strcap As String = "Bitte den Ordnernamen eingeben:"
        ' The typed name comes back in suchbegriff; an empty answer ends the handler without
        ' creating anything.
        Dim sc As System.Windows.Forms.DialogResult = InputBox.ShowDialog("Ordnername", Strcap, "", suchbegriff, True)
        Dim oname As String = suchbegriff
        If oname = "" Then
            Exit Sub
        End If
        ' The new folder goes under anlagenpath\<RadTextBox22>\; an existing folder is left as it
        ' is, and the tree is then rebuilt as in RadButton4_Click.
        If Directory.Exists(MainForm1.anlagenpath & Trim(RadTextBox22.Text) & "\" & oname) = False Then
            Directory.CreateDirectory(MainForm1.anlagenpath & Trim(RadTextBox22.Text) & "\" & oname)
        End If
        TreeView1.Nodes.Clear()
        PopulateTreeView()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
        TreeView1.Select()

        SplitContainer1.Refresh()
    End Sub
    '####################################################################################################################################################ToolBar_Info######################################################################################
    Private Sub CommandBarButton18_Click(sender As Object, e As EventArgs) Handles CommandBarButton18.Click
        Dim Strmessage As String = ""
        ' Autospeichern3 reports through Strmessage; an empty string is taken as a successful
        ' save.
        Call Autospeichern3(Strmessage)
        If Strmessage = "" Then
            RadMessageBox.Show("Ihre Personaldatenänderungen wurden gespeichert!", "Information")
        Else
            RadMessageBox.Show("Ihre Personaldatenänderungen wurden  n i c h t  gespeichert!", "Information")
        End If
    End Sub


    Private Sub CommandBarButton16_Click(sender As Object, e As EventArgs) Handles CommandBarButton16.Click

        Dim oda As New MySqlDataAdapter
        Dim dts As New DataSet
        Dim dta As New DataTable
        Dim cbl As New MySqlCommandBuilder
        ' Any non-Nothing id found for this KontaktID blocks the insert, which keeps one personnel
        ' row per contact.
        If oDBClasses.feldreadMySQL("Personaldaten", "KontaktID", MainForm1.KontaktNr, "id") <> Nothing Then
            RadMessageBox.Show("Es ist nur 1 Personaldatensatz pro Person zulässig! ", "Information")
            Exit Sub
        End If
        oleConn1 = Nothing
        Dim sender1 As String = ""
        Dim strSQL As String
        Dim strResult As String
        ' Creates the row with KontaktID and defaults: Null for most fields, 0 for Stellung_Beruf,
        ' Ausgeuebte_Taetigkeit, Schulabschluss and Ausbildungsabschluss, and an empty
        ' Weitere_Infos. Val reads the leading number, so KontaktNr "12" gives 12 and non-numeric
        ' text gives 0.
        strSQL = "INSERT Personaldaten (KontaktID,Geschlecht,Familienstand,Familienstand_seit,Vertragsform,Stellung_Beruf,Arbeitnehmerueberlassung,Ausgeuebte_Taetigkeit,Schulabschluss,Ausbildungsabschluss,Weitere_Infos,Praktikum_vom,Praktikum_bis) Values(" & Val(MainForm1.KontaktNr) & ",Null,Null,Null,Null,0,Null,0,0,0,'',Null,Null)"
        strResult = oDBClasses.ExecSQLSQLMySql(strSQL)
        ' ExecSQLSQLMySql returns an empty string on success; any other text is its message and
        ' stops the handler before the panel is rebound.
        If strResult <> "" Then
            RadMessageBox.Show(strResult, "Information")
            Exit Sub
        End If

        ' After the insert the menu item and CommandBarButton15 are clicked in code and the fields
        ' are rebound to PersonaldatenBindingSource1, so the new row is shown in RadPanel3.
        RadMenuItem7.PerformClick()
        CommandBarButton15.PerformClick()
        Feld_DataBindings3(Datafields3, Field_Tablebindings3, PersonaldatenBindingSource1)
        RadPanel3.Visible = True
        RadBindingNavigator3.Visible = True
        RadPanel3.Refresh()
    End Sub

    Private Sub CommandBarButton17_Click(sender As Object, e As EventArgs) Handles CommandBarButton17.Click

        Dim oda As New MySqlDataAdapter
        Dim dts As New DataSet
        Dim dta As New DataTable
        Dim cbl As New MySqlCommandBuilder
        Dim Suchfeld As String = ""           'Variable für die Suche
        Dim Strcap As String = "Sollen die Personaldaten für den Kontakt mit der Nr. " & MainForm1.KontaktNr & " wirklich gelöscht werden?"
        ' JNInputBox returns the typed answer in Suchfeld; UCase makes "j" and "J" both confirm,
        ' and any other answer cancels.
        Dim sc As System.Windows.Forms.DialogResult = JNInputBox.ShowDialog("Personaldaten löschen", Strcap, "", Suchfeld, True)
        Select Case UCase(Suchfeld)
            Case "J"
                ' Removes every Personaldaten row with this KontaktID.
                Dim propsql As String = "DELETE From Personaldaten WHERE KontaktID=" & Val(MainForm1.KontaktNr)
                Dim result As String = oDBClasses.ExecSQLSQLMySql(propsql)
                If result <> "" Then
                    RadMessageBox.Show(result, "Information")
                    Exit Sub
                End If
            Case Else
                Exit Sub
        End Select

        ' With the row gone, the labels, text boxes, drop-down lists, date pickers and list button
        ' of the personnel panel are hidden, while the panel and its navigator stay visible.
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
    ''' These four toolbar handlers only repaint RadPanel3.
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

    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Dim dname As String = ListView1.SelectedItems(0).Text
        ' The full path joins the folder of the last selected node with the item text, so a node
        ' must have been selected first.
        Dim pfad As String = nodeDirInfo.FullName & "\" & dname.ToString
        ' InStr on the upper-cased path matches ".DOC" anywhere, so .doc and .docx files and any
        ' path containing ".doc" open in Word through late-bound COM, with the Word window made
        ' visible.
        If InStr(UCase(pfad), ".DOC") <> 0 Then     'Word-Document
            Dim APP As Word.Application = CType(CreateObject("Word.Application"), Word.Application)
            Dim DOCs As Word.Documents
            Dim doc As Word.Document
            DOCs = APP.Documents
            doc = DOCs.Open(pfad)
            APP.Visible = True
        ElseIf Environment.OSVersion.Platform = PlatformID.Unix Then
            ' On Unix the path is handed to xdg-open with backslashes turned into slashes and
            ' wrapped in quotes, so spaces survive; elsewhere the path goes to Process.Start
            ' unchanged.
            Process.Start("xdg-open", Chr(34) & Replace(pfad, "\", "/") & Chr(34))
        Else                                      'Pdf-Document
            Dim p As New ProcessStartInfo(pfad)
            Process.Start(p)
        End If
    End Sub

    Private Sub RadPictureBox1_ToolTipTextNeeded(sender As Object, e As ToolTipTextNeededEventArgs) Handles RadPictureBox1.ToolTipTextNeeded
        e.ToolTipText = "Bild ändern -> rechte Maustaste, 200x200px, jpg-Format"
    End Sub

    Private Sub RadDateTimePicker3_1_ValueChanged(sender As Object, e As EventArgs) Handles RadDateTimePicker3_1.ValueChanged
        ' The Date value is converted implicitly to text in the current culture, so the text box
        ' receives date and time.
        RadTextBox3_1.Text = RadDateTimePicker3_1.Value
        RadTextBox3_1.Refresh()
    End Sub

    ''' <summary>
    ''' When docdigital is False the user must pick a .docx template from vorlagenpath, stored in
    ''' MainForm1.docpath, and cancelling returns before WordForm1 opens; when True, WordForm1 opens
    ''' with no dialog.
    ''' </summary>
    Private Sub CommandBarButton1_Click(sender As Object, e As EventArgs) Handles CommandBarButton1.Click        'Vorlage geöffnet

        Dim OFD1 As New OpenFileDialog()
        Dim dr As DialogResult
        OFD1.FileName = ""
        OFD1.Filter = "Alle Dateien(*.docx)|*.docx"
        OFD1.InitialDirectory = MainForm1.vorlagenpath
        Me.Cursor = Cursors.WaitCursor
        If MainForm1.docdigital = False Then       'Erstellung nicht über Vorlage, sondern rein digital
            dr = OFD1.ShowDialog()
            Me.Cursor = Cursors.Default
            If dr = DialogResult.OK Then
                MainForm1.docpath = OFD1.FileName
            Else
                Exit Sub
            End If
        End If

        WordForm1.Show()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Picks a jpg or pdf from scanpath, asks for a document name, copies the file into the
    ''' selected folder under its original name, then renames that copy to the given name plus a
    ''' timestamp.
    ''' </summary>
    Private Sub RadButton7_Click(sender As Object, e As EventArgs) Handles RadButton7.Click             'Import von Scan
        Dim dname, pfad, npfad, sname, oname, onames, snames, snamev As String
        Dim dname1 As String
        Dim OFD1 As New OpenFileDialog()
        Dim dr As DialogResult
        OFD1.FileName = ""
        OFD1.Filter = "Alle Dateien(*.jpg,*.pdf)|*.jpg;*.pdf"
        If MainForm1.Personal = True Then
            OFD1.Filter = "Alle Dateien(*.jpg, *.pdf)|*.jpg;*.pdf"
        End If
        OFD1.InitialDirectory = MainForm1.scanpath
        Me.Cursor = Cursors.WaitCursor
        dr = OFD1.ShowDialog()
        Me.Cursor = Cursors.Default
        If dr = DialogResult.OK Then
            dname = OFD1.FileName
            npfad = OFD1.FileName
            ' Yields the bare file name in upper case. Example: scanpath "C:\Scan\" and file
            ' "C:\Scan\brief.pdf" give "C:\SCAN\BRIEF.PDF", then "BRIEF.PDF", then "BRIEF".
            dname1 = Replace(Replace(Replace(UCase(dname), UCase(MainForm1.scanpath), ""), ".PDF", ""), ".JPG", "")
            oname = ""
            Dim Strcap As String = "Bitte geben Sie den Namen für das Dokument ein:"
            dr = Dokname_vb.ShowDialog("Dokumentenname eingeben", Strcap, "", oname, True)
            sname = oname
            ' Swaps the bare name in the upper-cased path for the entered name:
            ' "C:\SCAN\BRIEF.PDF" with "Vertrag" becomes "C:\SCAN\Vertrag.PDF".
            dname = Replace(UCase(dname), UCase(dname1), oname)
            If sname = "" Then
                RadMessageBox.Show("Kein Dokumentenname eingegeben! Das Speichern wird abgebrochen.", "Information")
                Exit Sub
            End If
        Else
            Exit Sub
        End If
        pfad = npfad                'Vorlage
        oname = ""
        If pfad <> "" Then
            ' Appending "\" makes the last split element empty, so split(length - 2) is the file
            ' name: "C:\Scan\brief.pdf\" gives "brief.pdf".
            pfad = pfad & "\"
            Dim split = pfad.Split("\")
            oname = split(split.length - 2)
        End If
        Dim tname As String = nodeDirInfo.FullName
        Try
            ' CopyFile without the overwrite flag throws when a file of that name is already in
            ' the target folder, which ends the import.
            My.Computer.FileSystem.CopyFile(npfad, tname & "\" & oname)
        Catch
            RadMessageBox.Show("Datei konnte nicht kopiert werden. Bereits vorhanden?", "Information")
            Exit Sub
        End Try
        snamev = tname & "\" & oname

        pfad = dname                'Vorlage
        oname = ""
        If pfad <> "" Then
            pfad = pfad & "\"
            Dim split = pfad.Split("\")
            oname = split(split.length - 2)
        End If
        ' The timestamp comes from Now.ToString with spaces and slashes turned into "_" and dots
        ' and colons removed, so a German "dd.MM.yyyy HH:mm:ss" becomes "ddMMyyyy_HHmmss" and
        ' "Vertrag.PDF" becomes "Vertrag_ddMMyyyy_HHmmss.pdf". The four lines cover both extension
        ' cases and always write a lower-case extension.
        oname = Replace(oname, ".pdf", "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") & ".pdf")
        oname = Replace(oname, ".PDF", "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") & ".pdf")
        oname = Replace(oname, ".jpg", "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") & ".jpg")
        oname = Replace(oname, ".JPG", "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") & ".jpg")
        Try
            ' RenameFile takes only the new name, not a path. If the rename fails, the copy is
            ' deleted so no file under the scan's original name stays behind.
            My.Computer.FileSystem.RenameFile(snamev, oname)
        Catch
            My.Computer.FileSystem.DeleteFile(snamev)
            RadMessageBox.Show("Datei konnte nicht umbenannt werden. Bereits vorhanden oder ungültiger Name?", "Information")
            Exit Sub
        End Try
        TreeView1.Nodes.Clear()
        PopulateTreeView()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
        TreeView1.Select()

        SplitContainer1.Refresh()
    End Sub

    Private Sub RadButton6_Click(sender As Object, e As EventArgs) Handles RadButton6.Click        'Aufruf der Listenauswahl
        ' The table, field and current value are passed through MainForm1 fields to the modal
        ' Listenauswahl, and Listausw_wert is read back into RadTextBox3_6 after the dialog
        ' closes.
        MainForm1.Listausw_tabfeld = "Berufsbenennungen"        'Tab-Feldname
        MainForm1.Listausw_tab = "dbo.Berufsbennenungen"        'Tabellen-Kennzeichnung
        MainForm1.Listausw_wert = RadTextBox3_6.Text    'Übergabewert (wenn vorhanden)
        Me.Cursor = Cursors.WaitCursor
        Listenauswahl.ShowDialog()
        Me.Cursor = Cursors.Default
        RadTextBox3_6.Text = MainForm1.Listausw_wert
        RadTextBox3_6.Refresh()
    End Sub

    Private Sub RadButton8_Click(sender As Object, e As EventArgs) Handles RadButton8.Click 'Add_Feld
        ' Opens the personnel field definition form modally.
        Form1.ShowDialog()      'Felddefinition Personaldaten
    End Sub

    Private Sub RadDateTimePicker3_2_ValueChanged(sender As Object, e As EventArgs) Handles RadDateTimePicker3_2.ValueChanged
        ' As with RadDateTimePicker3_1, the value reaches the text box as culture-formatted date
        ' and time text.
        RadTextBox3_2.Text = RadDateTimePicker3_2.Value
        RadTextBox3_2.Refresh()
    End Sub
End Class
