Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.Data
Imports System.IO
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.Data
Imports TelerikExport
Imports TelerikExport.Export
Imports TelerikExport.Export.hc


Imports System.Net.Mail
Imports System.IO.Compression
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports Telerik.Windows.Documents.Flow.Model
Imports Telerik.Windows.Documents.Flow.Model.Styles
Imports Telerik.Windows.Documents.Flow.FormatProviders.Pdf
Imports Telerik.ReportViewer.WinForms.Layout.Viewer
Imports Telerik.WinControls.Layouts

Partial Public Class Kontaktsingle
    Inherits Telerik.WinControls.UI.RadForm

    'Wird vom Windows Form-Designer benötigt.

    Private Sub Duplizieren()
        ' Copies every stored position of the current invoice or offer to another contact under a
        ' newly drawn number. The number is drawn from the Verwaltung row with id 1, which also
        ' serves the new-row click handler. Afterwards the current contact's document list is
        ' reloaded.
        Dim Txt As String
        Dim KontaktNr As String
        Dim KontaktNrZahl As Integer
        Dim Meldung As String
        Dim ATxt As String
        Dim Ergebnis As Windows.Forms.DialogResult
        Dim dTable1 As New DataTable
        Dim RenrTxt, ANrTxt As String
        Dim Art As Integer
        Dim Duplik As String
        Dim SqlTxt2 As String
        Dim Reid As String
        Dim Fehler As String
        Dim debitorTX1 As String
        Dim debitorTX2 As String
        Dim MGLJ As Integer
        Dim MGLTX As String
        Dim MGLOK As String
        Dim REOK As String
        Dim SqlTxt3 As String
        Dim rnr1 As Integer
        Dim anr1 As Integer
        Dim posnr As String
        Dim Fehlertxt As String
        Dim SqlTxt5 As String
        Dim SqlTxt4 As String

        Dim oleDapt As New Devart.Data.MySql.MySqlDataAdapter()
        Dim oDS As New DataSet
        Dim grid1 As New DataTable
        Dim oDTable As New DataTable
        Dim SuchTable As New DataTable
        Dim grid11 As New DataTable
        Dim cb As New Devart.Data.MySql.MySqlCommandBuilder

        debitorTX1 = ""
        debitorTX2 = ""
        Txt = ""
        ATxt = "Bitte die Kontakt-Nr. und den Projektnamen eingeben, zu der die Datensätze von der aktuelle Kontakt-Nr. " & RadTextBox22.Text & " dupliziert werden sollen:"
        ' The dialog returns "number|project" in one string. For example "123|Bau A" puts "123"
        ' into KontaktNr and "Bau A" into debitorTX2. Without a "|" the whole text is the number
        ' and the project stays empty.
        Ergebnis = InputBoxKontakt.ShowDialog("Kontakt-Nr. eingeben", ATxt, "", Txt, True)
        If InStr(Txt, "|") > 0 Then
            KontaktNr = Microsoft.VisualBasic.Left(Txt, InStr(Txt, "|") - 1)
            debitorTX2 = Microsoft.VisualBasic.Right(Txt, Len(Txt) - InStr(Txt, "|"))
        Else
            KontaktNr = Txt
        End If
        ' This escapes the project name for a single-quoted MySQL literal, the same doubling that
        ' SqlText performs.
        debitorTX2 = Replace(Replace(debitorTX2, "\", "\\"), "'", "''")

        If KontaktNr = "" Then
            RadMessageBox.Show("Keine Kontakt-Nr. eingegeben!", "Information")
            Me.Cursor = Cursors.Default

            Exit Sub
        End If

        If KontaktNr <> "" Then
            ' The target must parse as an integer, and its Kontaktliste status, trimmed and
            ' upper-cased, must equal AKTIV. KontaktNrZahl then becomes the KontaktID of every
            ' copied row.
            If Not Integer.TryParse(KontaktNr, KontaktNrZahl) OrElse UCase(Trim(UCase(oDBClasses.feldreadMySQL("Kontaktliste", "id", KontaktNr, "Status")))) <> "AKTIV" Then
                RadMessageBox.Show("Falsche/fehlerhafte Kontakt-Nr. eingegeben!", "Information")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

        End If

        Me.Cursor = Cursors.WaitCursor


        Fehler = ""

        oleConn1 = Nothing

        'Read the tables - starting with main table

        If MainForm1.AktReNr <> "0" Then
            ' Rows are matched by invoice number when AktReNr is not "0", otherwise by offer
            ' number. They are sorted by PosNR so that the copies keep their position order.
            RenrTxt = "SELECT * FROM Rechnungen Where KontaktID=" & MainForm1.KontaktNr & " AND RENR=" & Trim(MainForm1.AktReNr) & " ORDER BY PosNR"
        Else
            RenrTxt = "SELECT * FROM Rechnungen Where KontaktID=" & MainForm1.KontaktNr & " AND ANR=" & Trim(MainForm1.AktANr) & " ORDER BY PosNR"
        End If
        oDBClasses.Load_TabledataMySql(RenrTxt, grid11, oleConn1, Fehler)

        ' The procedure stops here when there is nothing to copy, so no counter is raised.
        If grid11.Rows.Count = 0 Then
            RadMessageBox.Show("Keine Datensätze zum Duplizieren vorhanden!", "Information")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Both numbers start as "0". The one that is not drawn below is inserted as 0.
        ANrTxt = 0
        RenrTxt = 0

        ' The three listed licence names draw an offer number from ANR. Every other licence draws
        ' an invoice number from RNR.
        If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "PELDATEC" Or MainForm1.Lizname = "BDPFAKT" Then

            Duplik = "N"
        Else
            Duplik = "J"
        End If
        Fehler = ""
        SqlTxt2 = "SELECT * from Verwaltung WHERE id=1 "
        oDBClasses.Load_TabledataMySql(SqlTxt2, dTable1, oleConn1, Fehler)
        If UCase(Duplik) = "J" Then
            ' The invoice number is a two-digit year, a two-digit month and a four-digit counter.
            ' For example, RNR 41 in March gives 42 and year digits followed by "030042".
            rnr1 = Int(dTable1.Rows(0)("RNR").ToString)
            rnr1 = rnr1 + 1
            RenrTxt = Trim(rnr1)
            If Month(Now) < 10 Then
                RenrTxt = Microsoft.VisualBasic.Right(Year(Now), 2) & "0" & Month(Now)
            Else
                RenrTxt = Microsoft.VisualBasic.Right(Year(Now), 2) & Month(Now)
            End If
            If rnr1 <= 9 Then
                RenrTxt = RenrTxt & "000" & rnr1
            End If
            If rnr1 > 9 And rnr1 <= 99 Then
                RenrTxt = RenrTxt & "00" & rnr1
            End If
            If rnr1 > 99 And rnr1 <= 999 Then
                RenrTxt = RenrTxt & "0" & rnr1
            End If
            ' Counters above 9999 keep only their last four digits.
            If rnr1 > 999 Then
                RenrTxt = RenrTxt & Microsoft.VisualBasic.Right(rnr1, 4)
            End If
            SqlTxt2 = "UPDATE Verwaltung SET RNR=" & rnr1 & " WHERE id=1 "
        Else   ' Automatisch hochzählen über Agenturnummer
            anr1 = Int(dTable1.Rows(0)("ANR").ToString)
            anr1 = anr1 + 1
            ANrTxt = Trim(anr1)
            ' The offer number is a two-digit year, "00" and a four-digit counter. For example,
            ' ANR 7 gives 8 and year digits followed by "000008". Invoice months are never 00, so
            ' the two kinds of number stay apart.
            ANrTxt = Microsoft.VisualBasic.Right(Year(Now), 2) & "00"
            If anr1 <= 9 Then
                ANrTxt = ANrTxt & "000" & anr1
            End If
            If anr1 > 9 And anr1 <= 99 Then
                ANrTxt = ANrTxt & "00" & anr1
            End If
            If anr1 > 99 And anr1 <= 999 Then
                ANrTxt = ANrTxt & "0" & anr1
            End If
            If anr1 > 999 Then
                ANrTxt = ANrTxt & Microsoft.VisualBasic.Right(anr1, 4)
            End If

            SqlTxt2 = "UPDATE Verwaltung SET ANR=" & anr1 & " WHERE id=1 "
        End If
        '*** Vergebene Rechnungsnummer übergeben

        Fehler = oDBClasses.ExecSQLSQLMySql(SqlTxt2)

        ' The counter is written before any row is copied. If that update fails, nothing is
        ' copied; if a later insert fails, the drawn number is still used up.
        If Fehler <> "" Then
            Me.Cursor = Cursors.Default
            RadMessageBox.Show(Fehler, "Information")
            Exit Sub
        End If

        dTable1 = New DataTable
        Fehler = ""

        ' The main form's current invoice and offer numbers are switched to the new document
        ' before the inserts, which read them back.
        If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
            MainForm1.AktReNr = RenrTxt
            MainForm1.AktANr = ANrTxt

            For i = 0 To grid11.Rows.Count - 1

                ' Each copy gets today's date, MGLNr_alt '0', Bezahlt 0, Bezahlt_am Null and the
                ' entered project name. Double quotes in the article texts become Chr(148) and
                ' apostrophes are dropped before escaping. Numeric columns lose their thousands
                ' dots and get a decimal point, so "1.234,50" becomes "1234.50".
                SqlTxt4 = "INSERT RECHNUNGEN (KontaktID,MGLNr_alt,RENR,ANR,PosNR,`Artikel-Nr`,Datum,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe,Bezahlt,Bezahlt_am,Projekt) VALUES(" & KontaktNrZahl & "," & "'0'," & MainForm1.AktReNr & "," & MainForm1.AktANr & "," & Int(grid11.Rows(i).Item("PosNR").ToString) & ",'" & SqlText(grid11.Rows(i).Item("Artikel-Nr").ToString) & "'," & "'" & oDBClasses.Datum_english(Microsoft.VisualBasic.Left(Now, 10)) & "','" & SqlText(Replace(Replace(grid11.Rows(i).Item("Artikeltext").ToString, """", Chr(148)), "'", "")) & "','" & SqlText(Replace(Replace(grid11.Rows(i).Item("Artikeltext2").ToString, """", Chr(148)), "'", "")) & "','" & SqlText(grid11.Rows(i).Item("Einheit").ToString) & "'," & Replace(Replace(grid11.Rows(i).Item("Anzahl").ToString, ".", ""), ",", ".") & "," & Replace(Replace(grid11.Rows(i).Item("Einzelpreis").ToString, ".", ""), ",", ".") & "," & Replace(Replace(grid11.Rows(i).Item("MWST").ToString, ".", ""), ",", ".") & "," & Replace(Replace(grid11.Rows(i).Item("Nettobetrag").ToString, ".", ""), ",", ".") & "," & Replace(Replace(grid11.Rows(i).Item("Bruttobetrag").ToString, ".", ""), ",", ".") & ",'" & SqlText(grid11.Rows(i).Item("Preisgruppe").ToString) & "'" & ",0,Null,'" & debitorTX2 & "')"
                Fehler = oDBClasses.ExecSQLSQLMySql(SqlTxt4)


                ' A failed insert stops the loop, and the rows already inserted stay in the table.
                If Fehler <> "" Then
                    RadMessageBox.Show(Fehler, "Information")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

            Next i
        Else
            MainForm1.AktReNr = RenrTxt
            MainForm1.AktANr = ANrTxt
            For i = 0 To grid11.Rows.Count - 1
                SqlTxt4 = "INSERT RECHNUNGEN (KontaktID,MGLNr_alt,RENR,ANR,PosNR,`Artikel-Nr`,Datum,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe,Bezahlt,Bezahlt_am,Projekt) VALUES(" & KontaktNrZahl & "," & "'0'," & MainForm1.AktReNr & "," & MainForm1.AktANr & "," & Int(grid11.Rows(i).Item("PosNR").ToString) & ",'" & SqlText(grid11.Rows(i).Item("Artikel-Nr").ToString) & "'," & "'" & oDBClasses.Datum_english(Microsoft.VisualBasic.Left(Now, 10)) & "','" & SqlText(Replace(Replace(grid11.Rows(i).Item("Artikeltext").ToString, """", Chr(148)), "'", "")) & "','" & SqlText(Replace(Replace(grid11.Rows(i).Item("Artikeltext2").ToString, """", Chr(148)), "'", "")) & "','" & SqlText(grid11.Rows(i).Item("Einheit").ToString) & "'," & Replace(Replace(grid11.Rows(i).Item("Anzahl").ToString, ".", ""), ",", ".") & "," & Replace(Replace(grid11.Rows(i).Item("Einzelpreis").ToString, ".", ""), ",", ".") & "," & Replace(Replace(grid11.Rows(i).Item("MWST").ToString, ".", ""), ",", ".") & "," & Replace(Replace(grid11.Rows(i).Item("Nettobetrag").ToString, ".", ""), ",", ".") & "," & Replace(Replace(grid11.Rows(i).Item("Bruttobetrag").ToString, ".", ""), ",", ".") & ",'" & SqlText(grid11.Rows(i).Item("Preisgruppe").ToString) & "'" & ",0,Null,'" & debitorTX2 & "')"
                Fehler = oDBClasses.ExecSQLSQLMySql(SqlTxt4)
                If Fehler <> "" Then
                    RadMessageBox.Show(Fehler, "Information")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

            Next i

        End If

        oleConn1 = Nothing
        Fehler = ""
        grid1 = New DataTable

        ' The list is reloaded for the contact shown in RadTextBox22, highest RENR first and
        ' passed through InvoiceListQuery. Copies made for a different contact therefore do not
        ' appear in it.
        SqlTxt5 = "SELECT * FROM Rechnungsliste Where KontaktID='" & RadTextBox22.Text.Replace("\", "\\").Replace("'", "''") & "' ORDER BY RENR DESC "
        SqlTxt5 = Report5OutputEnvironment.InvoiceListQuery(SqlTxt5)


        oDBClasses.Load_RadDatagridMySql(SqlTxt5, RadGridView19, grid1, oDS, oleConn1, oleDapt, Fehler, cb, RechnungslisteBindingSource)

        RadGridView19.Refresh()
        Me.Cursor = Cursors.Default
        Exit Sub


    End Sub

    ''' <summary>
    ''' Backslashes and single quotes are doubled so the text fits inside a single-quoted MySQL
    ''' literal.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    Private Sub Kontaktsingle_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The form is disposed as soon as it has closed.
        Dispose()

    End Sub


    ''' <summary>
    ''' Builds the folder tree for the current contact from anlagenpath plus the trimmed contact
    ''' number. When that folder does not exist, no root node is added.
    ''' </summary>
    Private Sub PopulateTreeView()
        Dim rootNode As TreeNode
        Dim nodeDirInfo As DirectoryInfo

        nodeDirInfo = New DirectoryInfo(MainForm1.anlagenpath & Trim(MainForm1.KontaktNr.ToString))
        delfilename = ""
        If nodeDirInfo.Exists Then
            rootNode = New TreeNode(nodeDirInfo.Name)
            rootNode.Tag = nodeDirInfo
            GetDirectories(nodeDirInfo.GetDirectories(), rootNode)
            TreeView1.Nodes.Add(rootNode)
        End If

        ' An image list one pixel wide and 22 pixels high gives tree and list rows a height of 22
        ' pixels without showing a visible picture.
        Dim imageList1 As Object = New ImageList(components)
        With imageList1
            .ImageSize = New Size(1, 22)
            .TransparentColor = Color.Transparent
        End With

        ListView1.SmallImageList = imageList1
        TreeView1.ImageList = imageList1

        TreeView1.ExpandAll()

    End Sub
    ''' <summary>
    ''' Walks the folders depth-first. Each node's subtree is filled before the node is attached,
    ''' and Tag keeps the DirectoryInfo for later use.
    ''' </summary>
    Private Sub GetDirectories(ByVal subDirs() As DirectoryInfo, ByVal nodeToAddTo As TreeNode)

        Dim aNode As TreeNode
        Dim subSubDirs() As DirectoryInfo
        Dim subDir As DirectoryInfo
        For Each subDir In subDirs
            aNode = New TreeNode(subDir.Name, 0, 0)
            aNode.Tag = subDir
            aNode.ImageKey = "folder"
            subSubDirs = subDir.GetDirectories
            If subSubDirs.Length <> 0 Then
                GetDirectories(subSubDirs, aNode)
            End If
            aNode.NodeFont = New System.Drawing.Font("Segoe UI", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            nodeToAddTo.Nodes.Add(aNode)
        Next subDir

    End Sub

    ' Delete button

    Private Sub RadButton3_Click(sender As System.Object, e As System.EventArgs) Handles RadButton3.Click

        Dim Filepath As String
        Dim ATxt As String
        Dim Ergebnis As Windows.Forms.DialogResult
        Dim Antwort As String

        ' The target path is the folder held in nodeDirInfo joined with delfilename. Only the
        ' answer J, in either case, goes on to delete.
        Filepath = nodeDirInfo.FullName & "\" & delfilename

        ATxt = ""
        Antwort = Filepath & " wirklich löschen?"
        Ergebnis = JNInputBox.ShowDialog("Briefbogen", Antwort, "", ATxt, True)

        If UCase(ATxt) = "J" Then
            ' A folder is removed together with everything inside it. A file is removed unless it
            ' is the contact picture, named after the contact number with ".jpg" in the contact's
            ' own folder.
            If My.Computer.FileSystem.DirectoryExists(Filepath) Then
                My.Computer.FileSystem.DeleteDirectory(Filepath, FileIO.DeleteDirectoryOption.DeleteAllContents)
            Else
                If My.Computer.FileSystem.FileExists(Filepath) Then
                    If Filepath <> MainForm1.anlagenpath & Trim(RadTextBox22.Text) & "\" & Trim(RadTextBox22.Text) & ".jpg" Then
                        My.Computer.FileSystem.DeleteFile(Filepath)
                    End If
                End If
            End If
        Else
            Exit Sub

        End If

        ' The tree is rebuilt from disk so that deleted entries disappear, and the first root is
        ' selected when one exists.
        TreeView1.Nodes.Clear()
        PopulateTreeView()
        If TreeView1.Nodes.Count > 0 Then TreeView1.SelectedNode = TreeView1.Nodes(0)
        TreeView1.Select()
        SplitContainer1.Refresh()
    End Sub
    ''' <summary>
    ''' Copies a file chosen by the user, starting from the template folder, into the folder held in
    ''' nodeDirInfo, keeping the file's name.
    ''' </summary>
    Private Sub RadButton2_Click(sender As System.Object, e As System.EventArgs) Handles RadButton2.Click

        Dim filetext As String
        Dim strippedfilename As String
        Dim newFile As String
        Dim SplitArray As Object
        Dim strippedDirectory As String
        Dim myTXFileDia As OpenFileDialog = New OpenFileDialog

        myTXFileDia.FileName = ""
        myTXFileDia.Filter = "Alle Dateien(*.docx,*.pdf)|*.docx;*.pdf"
        ' With Personal set, JPG files can be chosen as well.
        If MainForm1.Personal Then
            myTXFileDia.Filter = "Alle Dateien(*.docx, *.jpg, *.pdf)|*.docx;*.jpg;*.pdf"

        End If

        myTXFileDia.InitialDirectory = MainForm1.vorlagenpath

        Me.Cursor = Cursors.WaitCursor
        Dim myTXFile As DialogResult = myTXFileDia.ShowDialog()
        Me.Cursor = Cursors.Default


        If myTXFile <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        filetext = myTXFileDia.FileName
        strippedfilename = filetext

        strippedDirectory = ""
        ' Appending "\" before splitting makes the second-to-last element the file name. For
        ' example "C:\V\a.pdf\" splits into C:, V, a.pdf and an empty string, so element 2 gives
        ' "a.pdf".
        If strippedfilename <> "" Then
            strippedfilename = strippedfilename & "\"

            SplitArray = strippedfilename.Split("\")

            strippedDirectory = SplitArray(SplitArray.length - 2)
        End If
        newFile = nodeDirInfo.FullName
        Try
            ' CopyFile does not overwrite here, so an existing file of the same name raises an
            ' IOException. Its message is shown and the tree is left as it was.
            My.Computer.FileSystem.CopyFile(filetext, newFile & "\" & strippedDirectory)
        Catch ex As IOException
            RadMessageBox.Show(ex.Message, "Information")
            Exit Sub
        End Try

        TreeView1.Nodes.Clear()
        PopulateTreeView()
        ' After the reload the first root node is selected, so that the contact's folder is shown
        ' again.
        TreeView1.SelectedNode = TreeView1.Nodes(0)
        TreeView1.Select()
        SplitContainer1.Refresh()

        Exit Sub

    End Sub

End Class
