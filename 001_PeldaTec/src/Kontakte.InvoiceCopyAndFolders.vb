Imports System.IO
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Partial Public Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' Copies the positions of the invoice or quote picked in the command-cell handler to another
    ''' contact under a newly drawn number, then reloads RadGridView19 for the current contact.
    ''' </summary>
    Private Sub Duplizieren()
        Dim apFirmaName As String = ""
        Dim StrSQL As String
        Dim Errmsg As String = ""
        Dim Message As String = ""
        Dim strid As String
        Dim strANr As String
        Dim strfile As String
        Dim oDBRechnungen As New DataTable
        Dim Rnr As Integer
        Dim Anr As Integer
        Dim r As DialogResult
        Dim StrInput As String = ""
        Dim oDBBriefAnrede As New DataTable
        Dim oDBBrief As New DataTable
        Dim oDBRechnung As New DataTable
        Dim olead2 As New Devart.Data.MySql.MySqlDataAdapter
        Dim Ds2 As New DataSet
        Dim da1 As New Devart.Data.MySql.MySqlCommandBuilder
        Dim strKopfDaten As String = ""

        strKopfDaten = ""
        StrInput = "Bitte die Kontakt-Nr. und den Projektnamen eingeben, zu der die Datensätze von der aktuelle Kontakt-Nr. " & RadTextBox22.Text & " dupliziert werden sollen:"
        ' The dialog returns its text in apFirmaName. The part before the first "|" is the target
        ' contact ID, and the rest becomes the Projekt value of every copied row. For example,
        ' "1234|Neubau" gives strid "1234" and strKopfDaten "Neubau". Without a "|", the whole
        ' input is the ID and the project stays empty.
        r = InputBoxKontakt.ShowDialog("Kontakt-Nr. eingeben", StrInput, "", apFirmaName, True)

        If InStr(apFirmaName, "|") > 0 Then
            strid = Microsoft.VisualBasic.Left(apFirmaName, InStr(apFirmaName, "|") - 1)
            strKopfDaten = Microsoft.VisualBasic.Right(apFirmaName, Len(apFirmaName) - InStr(apFirmaName, "|"))
        Else
            strid = apFirmaName
        End If
        If strid = "" Then
            RadMessageBox.Show("Keine Kontakt-Nr. eingegeben!", "Information")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If strid <> "" Then
            ' OrElse skips the database lookup for non-numeric input. A numeric ID passes only if
            ' its Kontaktliste Status, trimmed, reads "AKTIV" in any case.
            If Not IsNumeric(strid) OrElse UCase(Trim(UCase(oDBClasses.feldreadMySQL("Kontaktliste", "id", strid, "Status")))) <> "AKTIV" Then
                RadMessageBox.Show("Falsche/fehlerhafte Kontakt-Nr. eingegeben!", "Information")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        Errmsg = ""
        oleConn1 = Nothing
        ' An AktReNr of "0" means the click set a quote number, so the source rows are found by
        ' ANR, otherwise by RENR. Ordering by PosNR keeps the copies in position order.
        If MainForm1.AktReNr <> "0" Then
            StrSQL = "SELECT * FROM Rechnungen Where KontaktID=" & MainForm1.KontaktNr & " AND RENR=" & Microsoft.VisualBasic.Trim(MainForm1.AktReNr) & " ORDER BY PosNR"
        Else
            StrSQL = "SELECT * FROM Rechnungen Where KontaktID=" & MainForm1.KontaktNr & " AND ANR=" & Microsoft.VisualBasic.Trim(MainForm1.AktANr) & " ORDER BY PosNR"
        End If

        oDBClasses.Load_TabledataMySql(StrSQL, oDBRechnungen, oleConn1, Errmsg)
        ' Stopping here, before the counters in Verwaltung are touched, means an empty source uses
        ' up no number.
        If oDBRechnungen.Rows.Count = 0 Then
            RadMessageBox.Show("Keine Datensätze zum Duplizieren vorhanden!", "Information")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        strANr = 0
        strfile = 0
        Dim strRngesperrt As String
        ' RENVEREL and BDPFAKT get "N" and therefore draw a new quote number in the Else branch.
        ' Every other licence gets "J" and draws a new invoice number.
        If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
            strRngesperrt = "N"
        Else
            strRngesperrt = "J"
        End If
        Errmsg = ""
        StrSQL = "SELECT * from Verwaltung WHERE id=1 "
        ' The Verwaltung row with id 1 holds the running counters RNR and ANR, and Rows(0) expects
        ' that row to exist.
        oDBClasses.Load_TabledataMySql(StrSQL, oDBBriefAnrede, oleConn1, Errmsg)
        If UCase(strRngesperrt) = "J" Then
            ' The invoice number is the two-digit year, the two-digit month, then the counter
            ' padded to four digits. For example, counter 41 becomes 42, and with year digits YY
            ' in month 3 strfile becomes "YY030042". A counter above 999 keeps only its last four
            ' digits, so 12345 gives "2345".
            Rnr = Int(oDBBriefAnrede.Rows(0).Item("RNR").ToString)
            Rnr += 1
            strfile = Trim(CStr(Rnr))
            If Microsoft.VisualBasic.Month(Microsoft.VisualBasic.Now) < 10 Then
                strfile = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Year(Microsoft.VisualBasic.Now), 2) & "" & "0" & "" & Microsoft.VisualBasic.Month(Microsoft.VisualBasic.Now)
            Else
                strfile = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Year(Microsoft.VisualBasic.Now), 2) & "" & Microsoft.VisualBasic.Month(Microsoft.VisualBasic.Now)
            End If
            If Rnr <= 9 Then
                strfile = strfile & "000" & Rnr
            End If

            If Rnr > 9 And Rnr <= 99 Then
                strfile = strfile & "00" & Rnr
            End If
            If Rnr > 99 And Rnr <= 999 Then
                strfile = strfile & "0" & Rnr
            End If
            If Rnr > 999 Then
                strfile = strfile & Microsoft.VisualBasic.Right(Rnr, 4)
            End If
            ' The incremented counter is written back before any row is inserted, so a failed
            ' update below stops the copy with nothing inserted.
            StrSQL = "UPDATE Verwaltung SET RNR=" & Rnr & " WHERE id=1 "
        Else
            Anr = Int(oDBBriefAnrede.Rows(0).Item("ANR").ToString)
            Anr += 1
            strANr = Microsoft.VisualBasic.Trim(CStr(Anr))
            ' The quote number is the two-digit year, then "00", then the padded counter. For
            ' example, counter 7 becomes 8 and gives "YY000008". The "00" in characters 3 and 4 is
            ' what the command-cell handler tests to tell a quote from an invoice.
            strANr = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Year(Microsoft.VisualBasic.Now), 2) & "" & "00"
            If Anr <= 9 Then
                strANr = strANr & "000" & Anr
            End If
            If Anr > 9 And Anr <= 99 Then
                strANr = strANr & "00" & Anr
            End If
            If Anr > 99 And Anr <= 999 Then
                strANr = strANr & "0" & Anr
            End If
            If Anr > 999 Then
                strANr = strANr & Microsoft.VisualBasic.Right(Anr, 4)
            End If
            StrSQL = "UPDATE Verwaltung SET ANR=" & Anr & " WHERE id=1 "
        End If
        ' ExecSQLSQLMySql signals success with an empty string. Any text returned is shown and
        ' ends the copy.
        Message = oDBClasses.ExecSQLSQLMySql(StrSQL)
        If Message <> "" Then
            Me.Cursor = Cursors.Default
            RadMessageBox.Show(Message, "Information")
            Exit Sub
        End If
        oDBBriefAnrede = New DataTable()
        Errmsg = ""
        ' Both branches store the new numbers in MainForm1 and run the same insert. The number
        ' that was not drawn keeps its initial "0".
        If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
            MainForm1.AktReNr = strfile
            MainForm1.AktANr = strANr
            ' Each source row becomes a new row for contact strid with today's date, MGLNr_alt
            ' '0', Bezahlt 0, Bezahlt_am Null and strKopfDaten as Projekt. In the article texts,
            ' double quotes become Chr(148) and single quotes are dropped. In the numeric fields,
            ' dots are removed and commas become dots, so "1.234,50" is written as 1234.50. A
            ' failing insert stops the loop, and the rows already inserted remain.
            For i = 0 To oDBRechnungen.Rows.Count - 1
                StrSQL = "INSERT RECHNUNGEN (KontaktID,MGLNr_alt,RENR,ANR,PosNR,`Artikel-Nr`,Datum,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe,Bezahlt,Bezahlt_am,Projekt) VALUES(" & strid & ",'" & "0" & "'," & MainForm1.AktReNr & "," & MainForm1.AktANr & "," & Int(oDBRechnungen.Rows(i).Item("PosNR").ToString) & ",'" & EscapeSqlText(oDBRechnungen.Rows(i).Item("Artikel-Nr").ToString) & "','" & oDBClasses.Datum_english(Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Now, 10)) & "','" & Replace(Replace(oDBRechnungen.Rows(i).Item("Artikeltext").ToString, Chr(34), Chr(148)), "'", "") & "','" & Replace(Replace(oDBRechnungen.Rows(i).Item("Artikeltext2").ToString, Chr(34), Chr(148)), "'", "") & "','" & EscapeSqlText(oDBRechnungen.Rows(i).Item("Einheit").ToString) & "'," & Replace(Replace(oDBRechnungen.Rows(i).Item("Anzahl").ToString, ".", ""), ",", ".") & "," & Replace(Replace(oDBRechnungen.Rows(i).Item("Einzelpreis").ToString, ".", ""), ",", ".") & "," & Replace(Replace(oDBRechnungen.Rows(i).Item("MWST").ToString, ".", ""), ",", ".") & "," & Replace(Replace(oDBRechnungen.Rows(i).Item("Nettobetrag").ToString, ".", ""), ",", ".") & "," & Replace(Replace(oDBRechnungen.Rows(i).Item("Bruttobetrag").ToString, ".", ""), ",", ".") & ",'" & EscapeSqlText(oDBRechnungen.Rows(i).Item("Preisgruppe").ToString) & "',0," & "Null" & ",'" & Replace(Replace(strKopfDaten, "\", "\\"), "'", "''") & "')"
                Message = oDBClasses.ExecSQLSQLMySql(StrSQL)
                If Message <> "" Then
                    RadMessageBox.Show(Message, "Information")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Next
        Else
            MainForm1.AktReNr = strfile
            MainForm1.AktANr = strANr
            ' Same insert as in the RENVEREL/BDPFAKT branch. Keep the two statements in step when
            ' columns change.
            For i = 0 To oDBRechnungen.Rows.Count - 1
                StrSQL = "INSERT RECHNUNGEN (KontaktID,MGLNr_alt,RENR,ANR,PosNR,`Artikel-Nr`,Datum,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe,Bezahlt,Bezahlt_am,Projekt) VALUES(" & strid & ",'" & "0" & "'," & MainForm1.AktReNr & "," & MainForm1.AktANr & "," & Int(oDBRechnungen.Rows(i).Item("PosNR").ToString) & ",'" & EscapeSqlText(oDBRechnungen.Rows(i).Item("Artikel-Nr").ToString) & "','" & oDBClasses.Datum_english(Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Now, 10)) & "','" & Replace(Replace(oDBRechnungen.Rows(i).Item("Artikeltext").ToString, Chr(34), Chr(148)), "'", "") & "','" & Replace(Replace(oDBRechnungen.Rows(i).Item("Artikeltext2").ToString, Chr(34), Chr(148)), "'", "") & "','" & EscapeSqlText(oDBRechnungen.Rows(i).Item("Einheit").ToString) & "'," & Replace(Replace(oDBRechnungen.Rows(i).Item("Anzahl").ToString, ".", ""), ",", ".") & "," & Replace(Replace(oDBRechnungen.Rows(i).Item("Einzelpreis").ToString, ".", ""), ",", ".") & "," & Replace(Replace(oDBRechnungen.Rows(i).Item("MWST").ToString, ".", ""), ",", ".") & "," & Replace(Replace(oDBRechnungen.Rows(i).Item("Nettobetrag").ToString, ".", ""), ",", ".") & "," & Replace(Replace(oDBRechnungen.Rows(i).Item("Bruttobetrag").ToString, ".", ""), ",", ".") & ",'" & EscapeSqlText(oDBRechnungen.Rows(i).Item("Preisgruppe").ToString) & "',0," & "Null" & ",'" & Replace(Replace(strKopfDaten, "\", "\\"), "'", "''") & "')"
                Message = oDBClasses.ExecSQLSQLMySql(StrSQL)
                If Message <> "" Then
                    RadMessageBox.Show(Message, "Information")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Next
        End If
        oleConn1 = Nothing
        Errmsg = ""
        oDBRechnung = New DataTable()
        ' The reload uses the contact in RadTextBox22, not the target contact, and goes through
        ' InvoiceListQuery like the click handler's list query.
        StrSQL = "SELECT * FROM Rechnungsliste Where KontaktID='" & EscapeSqlText(RadTextBox22.Text) & "' ORDER BY RENR DESC "
        StrSQL = Report5OutputEnvironment.InvoiceListQuery(StrSQL)
        oDBClasses.Load_RadDatagridMySql(StrSQL, RadGridView19, oDBRechnung, Ds2, oleConn1, olead2, Errmsg, da1, RechnungslisteBindingSource)
        RadGridView19.Refresh()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Backslashes are doubled first, then single quotes, so O'Neil\x becomes O''Neil\\x inside a
    ''' quoted SQL literal.
    ''' </summary>
    Private Shared Function EscapeSqlText(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Builds the folder tree for the contact's attachments folder, anlagenpath followed by
    ''' KontaktNr. If that folder does not exist, no root node is added and the tree stays empty.
    ''' delfilename is cleared so that no earlier file name carries over to the delete button.
    ''' </summary>
    Private Sub PopulateTreeView()
        Dim rootNode As TreeNode
        Dim nodeDirInfo As DirectoryInfo = New DirectoryInfo(MainForm1.anlagenpath & Microsoft.VisualBasic.Trim(MainForm1.KontaktNr.ToString))
        delfilename = ""
        If nodeDirInfo.Exists Then
            rootNode = New TreeNode(nodeDirInfo.Name)
            rootNode.Tag = nodeDirInfo
            GetDirectories(nodeDirInfo.GetDirectories(), rootNode)
            Me.TreeView1.Nodes.Add(rootNode)
        End If

        ' The image list holds no images. Its 1 by 22 pixel image size is what both controls take
        ' as row size.
        Dim imglist As New ImageList(components)
        imglist.ImageSize = New Size(1, 22)
        imglist.TransparentColor = Color.Transparent
        ListView1.SmallImageList = imglist
        TreeView1.ImageList = imglist
        TreeView1.ExpandAll()
    End Sub
    ''' <summary>
    ''' Recursively adds one node per subfolder, each tagged with its DirectoryInfo. A node's own
    ''' subfolders are attached before the node joins its parent, so the whole depth is loaded at
    ''' once.
    ''' </summary>
    Private Sub GetDirectories(ByVal subDirs() As DirectoryInfo, ByVal nodeToAddTo As TreeNode)
        Dim aNode As TreeNode
        Dim subSubDirs() As DirectoryInfo
        Dim subDir As DirectoryInfo
        For Each subDir In subDirs

            aNode = New TreeNode(subDir.Name, 0, 0)
            aNode.Tag = subDir
            aNode.ImageKey = "folder"
            subSubDirs = subDir.GetDirectories()
            If subSubDirs.Length <> 0 Then
                GetDirectories(subSubDirs, aNode)
            End If
            aNode.NodeFont = New System.Drawing.Font("Segoe UI", 10.0!, Drawing.FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            nodeToAddTo.Nodes.Add(aNode)
        Next
    End Sub
    Private Sub RadButton3_Click(sender As Object, e As EventArgs) Handles RadButton3.Click
        Dim strfile As String
        ' The target is the folder last clicked in TreeView1 plus delfilename.
        strfile = nodeDirInfo.FullName & "\" & delfilename
        Dim strInput As String = ""
        Dim r As DialogResult
        Dim msg As String
        msg = strfile & " wirklich löschen?"
        r = JNInputBox.ShowDialog("Briefbogen", msg, "", strInput, True)
        ' Only "J", in any case, deletes. A directory is removed with all its content, otherwise a
        ' matching file is deleted if it exists. Any other answer leaves without rebuilding the
        ' tree.
        Select Case UCase(strInput)
            Case "J"
                If My.Computer.FileSystem.DirectoryExists(strfile) Then
                    My.Computer.FileSystem.DeleteDirectory(strfile, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Else
                    If My.Computer.FileSystem.FileExists(strfile) Then
                        My.Computer.FileSystem.DeleteFile(strfile)
                    End If
                End If
            Case Else
                Exit Sub
        End Select
        ' The tree is rebuilt from disk so the deleted entry disappears, and the first node is
        ' selected again when one exists.
        TreeView1.Nodes.Clear()
        PopulateTreeView()
        If TreeView1.Nodes.Count > 0 Then TreeView1.SelectedNode = TreeView1.Nodes.Item(0)
        TreeView1.Select()
        SplitContainer1.Refresh()
    End Sub
    Private Sub RadButton2_Click(sender As Object, e As EventArgs) Handles RadButton2.Click
        Dim res As DialogResult
        Dim fi As New OpenFileDialog()
        Dim filepath As String = ""
        fi.FileName = ""
        ' The picker offers .docx and .pdf, and also .jpg when MainForm1.Personal is set. It
        ' starts in vorlagenpath.
        fi.Filter = "Alle Dateien(*.docx,*.pdf)|*.docx;*.pdf"
        If MainForm1.Personal = True Then
            fi.Filter = "Alle Dateien(*.docx, *.jpg, *.pdf)|*.docx;*.jpg;*.pdf"
        End If

        fi.InitialDirectory = MainForm1.vorlagenpath
        Me.Cursor = Cursors.WaitCursor
        res = fi.ShowDialog
        Me.Cursor = Cursors.Default
        If res = Windows.Forms.DialogResult.OK Then
            filepath = fi.FileName
        Else
            Exit Sub
        End If
        Dim aFilePath As String = filepath
        Dim FirmaName As String = ""
        ' A trailing "\" is added before splitting, so the second-to-last piece is the file name.
        ' For example, "C:\Vorlagen\brief.docx" splits into pieces ending with "brief.docx" and
        ' "", giving "brief.docx". Forward slashes are turned into backslashes first.
        If aFilePath <> "" Then
            aFilePath = aFilePath & "\"
            Dim Splits() = Replace(aFilePath, "/", "\").Split("\")
            FirmaName = Splits(Splits.length - 2)
        End If
        Dim Ziel As String = nodeDirInfo.FullName
        ' CopyFile without the overwrite flag raises an IOException when the target file already
        ' exists. The message is shown and the tree is left as it was.
        Try
            My.Computer.FileSystem.CopyFile(filepath, Ziel & "\" & FirmaName)
        Catch ex As IOException
            RadMessageBox.Show(ex.Message, "Information")
            Exit Sub
        End Try
        TreeView1.Nodes.Clear()
        PopulateTreeView()
        TreeView1.SelectedNode = TreeView1.Nodes.Item(0)
        TreeView1.Select()
        SplitContainer1.Refresh()
    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        ' Handles the NodeMouseClick event for the TreeView control.
        Dim newSelected As TreeNode = e.Node
        ' The clicked node's DirectoryInfo becomes nodeDirInfo, the folder that the delete and
        ' copy buttons work in. Only files are listed here, not subfolders, each with the text
        ' "Datei" and its last access date and time.
        ListView1.Items.Clear()

        nodeDirInfo = CType(newSelected.Tag, DirectoryInfo)
        Dim subItems() As ListViewItem.ListViewSubItem
        Dim item As ListViewItem = Nothing

        Dim file As FileInfo
        For Each file In nodeDirInfo.GetFiles()
            item = New ListViewItem(file.Name, 1)
            subItems = New ListViewItem.ListViewSubItem() { _
                New ListViewItem.ListViewSubItem(item, "Datei"), _
                New ListViewItem.ListViewSubItem(item, _
                file.LastAccessTime.ToShortDateString _
                & " " & file.LastAccessTime.ToShortTimeString) _
            }
            item.SubItems.AddRange(subItems)
            item.Font = New System.Drawing.Font("Segoe UI", 10.0!, Drawing.FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            ListView1.Items.Add(item)
        Next file
    End Sub

End Class
