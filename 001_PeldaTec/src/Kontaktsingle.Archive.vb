Imports PeldaTec.PublicClass
Imports Devart.Data.MySql
Imports System.IO
Imports System.Windows.Forms
Imports System.Xml
Imports Telerik.WinControls

Partial Public Class Kontaktsingle
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Archives one or more chosen documents for the contact in RadTextBox22. It first checks each
    ''' file for a similarly named archive entry, then, per file, extracts plain text by format,
    ''' stores the raw bytes as a document row, and inserts an Archiv row that links that document
    ''' id to the contact with the uppercased text. It finally reloads the archive grid. Any
    ''' database error stops the loop at once, so files before it stay archived and later ones are
    ''' skipped.
    ''' </summary>
    Private Sub RadButton14_Click(sender As Object, e As EventArgs) Handles RadButton14.Click
        Dim oDocxFormatProvider As New Telerik.Windows.Documents.Flow.FormatProviders.Docx.DocxFormatProvider
        Dim oRtfFormatProvider As New Telerik.Windows.Documents.Flow.FormatProviders.Rtf.RtfFormatProvider
        Dim oHtmlFormatProvider As New Telerik.Windows.Documents.Flow.FormatProviders.Html.HtmlFormatProvider
        Dim oTxtFormatProvider As New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
        Dim oPdfFormatProvider As New Telerik.Windows.Documents.Fixed.FormatProviders.Pdf.PdfFormatProvider


        Dim JCStart As DialogResult
        Dim sContent As String = ""
        Dim GlobalParamArray(1) As Object
        Dim bytImage1() As Byte
        Dim sql As String
        Dim sql1 As String
        Dim cmd As Devart.Data.MySql.MySqlCommand
        Dim objDA As New Devart.Data.MySql.MySqlDataAdapter
        Dim ds1 As New DataSet
        Dim dt1 As New DataTable
        Dim builder As New Devart.Data.MySql.MySqlCommandBuilder
        Dim conn1 As MySqlConnection
        Dim bsGrid As New BindingSource
        Dim Searchstring As String
        Dim newFile As String
        Dim newFileName As String
        Dim Dateiname As String
        Dim fileName As String
        Dim kunde As String
        Dim ordnerdatum As String
        Dim regex As String
        Dim vorlage As String
        Dim absend As String
        Dim im, i As Integer
        ' mandant holds slots 0 to 255, which is why more than 255 selected files are refused
        ' below.
        Dim mandant(255) As String
        Dim approw As Object
        Dim openFile As New OpenFileDialog()
        openFile.FileName = ""
        openFile.Filter = "Office Dateien|*.doc;*.docx;*.htm;*.html;*.pdf;*.rtf;*.txt;*.xml"
        openFile.InitialDirectory = MainForm1.scanpath
        openFile.Multiselect = True
        openFile.Title = "Dateien auswählen"
        i = 0

        Me.Cursor = Cursors.WaitCursor
        ' When the dialog is cancelled FileNames is empty, so i stays 0 and the method leaves
        ' through the Else branch further down without storing anything.
        JCStart = openFile.ShowDialog()

        Me.Cursor = Cursors.Default
        If openFile.FileNames.Length > 255 Then
            RadMessageBox.Show(Me, "Mehr als 255 Dateien ausgewählt.", "Fehler")
            Exit Sub
        Else
            Dim f As Integer
            Dim Datumstring As String

            For f = 0 To openFile.FileNames.Length - 1
                mandant(f) = openFile.FileNames(f).ToString
            Next
            i = openFile.FileNames.Length
            ' Month comes back as a number without padding, so a single digit gets a leading zero:
            ' month 3 gives "03". Searchstring is then year-03-15 00:00:00, the fifteenth of the
            ' current month. It is used for the duplicate lookup and stored as Ordnerdatum.
            Datumstring = Month(DateAndTime.Now)
            If Len(Datumstring) = 1 Then Datumstring = "0" + Datumstring
            Searchstring = Year(DateAndTime.Now) & "-" & Datumstring & "-15" & " 00:00:00"
            Dim y As Integer
            For y = 0 To i - 1
                Dim dateiname1 As String
                ' A non-empty return is the name of an existing archive entry similar to this
                ' file. The user is asked once per such file before anything is written.
                dateiname1 = oDBClasses.LookFilesMySQL(mandant(y), Searchstring, RadTextBox22.Text)

                If dateiname1 <> "" Then
                    Dim Docnumber As String
                    Dim message As String
                    Dim JCAntwort As DialogResult
                    Docnumber = ""

                    message = "Für '" & mandant(y) & "' gibt es bereits eine Archivierung mit ähnlichem Namen '" & dateiname1 & "'. Fortfahren?"
                    JCAntwort = JNInputBox.ShowDialog("Trotzdem fortfahren?", message, "", Docnumber, True)

                    ' The answer is compared without UCase, so only an uppercase "J" continues.
                    ' Any other answer cancels the whole import, including files that had no
                    ' match.
                    If Docnumber <> "J" Then Exit Sub

                End If
            Next

        End If


        vorlage = ""
        absend = ""
        im = 0
        Dim x As Integer
        If i > 0 Then
            For x = 0 To i - 1
                Dim hs As String
                hs = mandant(x)
                Me.Cursor = Cursors.WaitCursor
                newFileName = "_" & Replace(Replace(Replace(DateAndTime.Now.ToString, " ", "_"), ".", ""), ":", "")
                Dim emlok As Boolean
                ' Each test finds the extension anywhere in the uppercased path and then rewrites
                ' the path's last characters with the lowercase extension, so "Brief.PDF" becomes
                ' "Brief.pdf". .DOCX is tested before .DOC and .HTML before .HTM because the
                ' shorter extension is contained in the longer one.
                If InStr(UCase(hs), ".PDF") > 0 Then
                    hs = Strings.Left(hs, Len(hs) - 4) + ".pdf"
                    emlok = True
                Else
                    If InStr(UCase(hs), ".DOCX") > 0 Then
                        hs = Strings.Left(hs, Len(hs) - 5) + ".docx"
                        emlok = True
                    Else
                        If InStr(UCase(hs), ".DOC") > 0 Then
                            hs = Strings.Left(hs, Len(hs) - 4) + ".doc"
                            emlok = True
                        Else
                            If InStr(UCase(hs), ".HTML") > 0 Then
                                hs = Strings.Left(hs, Len(hs) - 5) + ".html"
                                emlok = True
                            Else
                                If InStr(UCase(hs), ".HTM") > 0 Then
                                    hs = Strings.Left(hs, Len(hs) - 4) + ".htm"
                                    emlok = True
                                Else
                                    If InStr(UCase(hs), ".RTF") > 0 Then
                                        hs = Strings.Left(hs, Len(hs) - 4) + ".rtf"
                                        emlok = True
                                    Else
                                        If InStr(UCase(hs), ".TXT") > 0 Then
                                            hs = Strings.Left(hs, Len(hs) - 4) + ".txt"
                                            emlok = True
                                        Else

                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                newFile = hs
                fileName = ""
                kunde = ""
                ' A trailing backslash is appended before splitting, so the last element is empty
                ' and the second to last is the file name. "C:\Scan\Brief.pdf\" gives kunde =
                ' "Brief.pdf".
                If newFile <> "" Then
                    newFile = newFile + "\"
                    Dim outputs = newFile.Split(New Char() {"\"c})
                    kunde = outputs(outputs.length - 2)


                End If
                vorlage = newFile
                ordnerdatum = kunde
                ' Removing "Brief.pdf\" leaves the folder "C:\Scan\", and Path.Combine joins it
                ' back with the file name, so Dateiname and pfad end up as the full path of the
                ' chosen file.
                vorlage = Replace(vorlage, kunde + "\", "")

                Dateiname = System.IO.Path.Combine(vorlage, ordnerdatum)
                Dim fil As String
                fil = Dateiname
                Dim pfad As String
                pfad = fil
                Dim sContent1 As String
                sContent1 = ""
                ' The PDF is parsed into a fixed document and exported as plain text. Each import
                ' and export is limited to 60 seconds.
                If InStr(kunde, ".pdf") > 0 Or InStr(kunde, ".PDF") > 0 Then
                    Dim doc As Telerik.Windows.Documents.Fixed.Model.RadFixedDocument
                    Using stream As Stream = File.OpenRead(pfad)
                        Dim oPdfFormatProvider1 As New Telerik.Windows.Documents.Fixed.FormatProviders.Pdf.PdfFormatProvider
                        doc = oPdfFormatProvider1.Import(stream, TimeSpan.FromSeconds(60))
                    End Using
                    Dim oTextFormatProvider As New Telerik.Windows.Documents.Fixed.FormatProviders.Text.TextFormatProvider
                    sContent1 = oTextFormatProvider.Export(doc, TimeSpan.FromSeconds(60))

                End If

                ' .docx must be checked before .doc, since InStr finds ".doc" inside ".docx" and
                ' the Doc provider would then be given a docx file.
                If InStr(kunde, ".docx") > 0 Or InStr(kunde, ".DOCX") > 0 Then
                    Dim oFlowDocxFormatProvider As New Telerik.Windows.Documents.Flow.FormatProviders.Docx.DocxFormatProvider
                    Dim Doc2 As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
                    Using stream As Stream = File.OpenRead(Dateiname)
                        Doc2 = oFlowDocxFormatProvider.Import(stream, TimeSpan.FromSeconds(60))
                    End Using
                    Dim oFlowtxtFormatProvider As New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                    Dim sb1 As String = oFlowtxtFormatProvider.Export(Doc2, TimeSpan.FromSeconds(60))
                    sContent1 = sb1

                Else
                    If InStr(kunde, ".doc") > 0 Or InStr(kunde, ".DOC") > 0 Then
                        Dim oFlowDocFormatProvider As New Telerik.Windows.Documents.Flow.FormatProviders.Doc.DocFormatProvider
                        Dim Doc3 As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
                        Using stream As Stream = File.OpenRead(Dateiname)
                            Doc3 = oFlowDocFormatProvider.Import(stream, TimeSpan.FromSeconds(60))
                        End Using
                        Dim oFlowtxtFormatProvider As New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                        Dim sb1 As String = oFlowtxtFormatProvider.Export(Doc3, TimeSpan.FromSeconds(60))
                        sContent1 = sb1
                    Else
                        If InStr(kunde, ".rtf") > 0 Or InStr(kunde, ".RTF") > 0 Then
                            Dim oFlowRtfFormatProvider As New Telerik.Windows.Documents.Flow.FormatProviders.Rtf.RtfFormatProvider
                            Dim Doc3 As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
                            Using stream As Stream = File.OpenRead(Dateiname)
                                Doc3 = oFlowRtfFormatProvider.Import(stream, TimeSpan.FromSeconds(60))
                            End Using
                            Dim oFlowtxtFormatProvider As New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                            Dim sb1 As String = oFlowtxtFormatProvider.Export(Doc3, TimeSpan.FromSeconds(60))
                            sContent1 = sb1
                        Else
                            If InStr(kunde, ".html") > 0 Or InStr(kunde, ".HTML") > 0 Or InStr(kunde, ".htm") > 0 Or InStr(kunde, ".HTM") > 0 Then

                                Dim oFlowhtmlFormatProvider As New Telerik.Windows.Documents.Flow.FormatProviders.Html.HtmlFormatProvider
                                Dim Doc3 As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
                                Using stream As Stream = File.OpenRead(Dateiname)
                                    Doc3 = oFlowhtmlFormatProvider.Import(stream, TimeSpan.FromSeconds(60))
                                End Using
                                Dim oFlowtxtFormatProvider As New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                                Dim sb1 As String = oFlowtxtFormatProvider.Export(Doc3, TimeSpan.FromSeconds(60))
                                sContent1 = sb1
                            Else
                                ' The XML text is built without a flow document: the reader walks
                                ' every node, and each non-blank value is trimmed and appended
                                ' after a space.
                                If InStr(kunde, ".xml") > 0 Or InStr(kunde, ".XML") > 0 Then

                                    Dim oXmlReader As XmlTextReader
                                    oXmlReader = New XmlTextReader(Dateiname)
                                    ' With no resolver, references to external DTDs or entities in
                                    ' the file are not fetched while reading.
                                    oXmlReader.XmlResolver = Nothing

                                    ' Do not return whitespace nodes
                                    oXmlReader.WhitespaceHandling = WhitespaceHandling.None

                                    Try
                                        Do While oXmlReader.Read
                                            If Trim(oXmlReader.Value) <> "" Then
                                                sContent1 = sContent1 + " " + Trim(oXmlReader.Value)
                                            End If
                                        Loop
                                    Finally
                                        oXmlReader.Close()
                                    End Try
                                Else
                                    If InStr(kunde, ".txt") > 0 Or InStr(kunde, ".TXT") > 0 Then
                                        Dim oFlowtxtFormatProvider As New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                                        Dim Doc3 As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
                                        Using stream As Stream = File.OpenRead(Dateiname)
                                            Doc3 = oFlowtxtFormatProvider.Import(stream, TimeSpan.FromSeconds(60))
                                        End Using
                                        Dim oFlowtxt2FormatProvider As New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider
                                        Dim sb1 As String = oFlowtxt2FormatProvider.Export(Doc3, TimeSpan.FromSeconds(60))
                                        sContent1 = sb1
                                    Else

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                ' The raw file bytes are stored regardless of whether text could be extracted, so
                ' files in other formats are archived with empty content.
                bytImage1 = oDBClasses.getFileBytes(pfad)

                ' A non-empty return is treated as error text. Leaving here skips the Archiv
                ' insert for this file, so no Archiv row points to a document that was not stored.
                regex = oDBClasses.DocExecSQLSQLMySql(bytImage1)

                If regex <> "" Then
                    RadMessageBox.Show(Me, regex, "Fehler")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                ' LastDocid supplies the id of the document row just written; it becomes the link
                ' from the Archiv row to the stored bytes.
                Docid = oDBClasses.LastDocid
                ' Tabs, line feeds and form feeds become spaces and the text is uppercased, so the
                ' stored content is a single uppercase line.
                sContent1 = UCase(Replace(Replace(Replace(sContent1, vbTab, " "), vbLf, " "), vbFormFeed, " "))
                Dim Schlagworte As String
                Dim drfStr As String
                Dim TArr As Object
                Schlagworte = "Allgemein"
                ' Forward slashes are normalised to backslashes and a leading backslash is added,
                ' so splitting always yields at least two parts. The last part is the bare file
                ' name stored in Dateiname.
                drfStr = ("\" + Replace(pfad, "/", "\"))
                ' Splitten:
                TArr = Split(drfStr, "\")
                ' The current date-time text is split: its first ten characters go through
                ' Datum_english and its last nine are appended unchanged, giving the Datum value
                ' of the archive row.
                ordnerdatum = oDBClasses.Datum_english(Strings.Left(DateAndTime.Now, 10)) & Strings.Right(DateAndTime.Now, 9)

                ' Single quotes are doubled in the file name and contact id, but replaced by
                ' spaces in the content. Docid is inserted unquoted as a number.
                sql1 = "INSERT Archiv (Datum, Ordnerdatum, Docgruppe, Dateiname, docid, KontaktID, Inhalt) " &
                                      "VALUES('" & ordnerdatum & "','" & Searchstring & "','" & Schlagworte & "','" & Replace(Trim(TArr(TArr.length - 1)), "'", "''") & "'," & Docid & ",'" & Replace(RadTextBox22.Text, "'", "''") & "','" & UCase(Replace(sContent1, "'", " ")) & "')"

                ' Backslashes are doubled across the finished statement, after the quote handling,
                ' so MySQL reads each path backslash literally.
                sql1 = Replace(sql1, "\", "\\")

                regex = oDBClasses.ExecSQLSQLMySql(sql1)

                If regex <> "" Then
                    RadMessageBox.Show(Me, regex, "Fehler")
                    Me.Cursor = Cursors.Default
                    Exit Sub


                End If


            Next


        Else
            Me.Cursor = Cursors.Default
            Me.Refresh()
            Exit Sub
        End If


        If im <> 0 Then

            RadMessageBox.Show(x - im & " Datei(en) verarbeitet/archiviert (Fehler: " & im & ")", "Information")
        End If
        Me.Cursor = Cursors.Default
        Dim filterstr As String
        filterstr = ""
        conn1 = Nothing

        ' Backslashes are doubled before quotes so that the doubling of quotes is not itself
        ' altered. The grid is reloaded newest first so the new entries appear at the top.
        sql1 = "Select id, Docid, Datum, Dateiname from Archiv WHERE KontaktID='" & Replace(Replace(RadTextBox22.Text, "\", "\\"), "'", "''") & "' order by Datum Desc"

        oDBClasses.Load_RadDatagridMySql(sql1, RadGridView2, dt1, ds1, conn1, objDA, filterstr, builder, bsGrid)
        RadGridView2.Refresh()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Deletes the archive entry selected in RadGridView2 together with its stored document, after
    ''' asking for confirmation, then reloads the grid.
    ''' </summary>
    Private Sub RadButton13_Click(sender As Object, e As EventArgs) Handles RadButton13.Click
        Dim sql As String
        Dim objDA As New Devart.Data.MySql.MySqlDataAdapter
        Dim ds1 As New DataSet
        Dim dt1 As New DataTable
        Dim builder As New Devart.Data.MySql.MySqlCommandBuilder
        Dim conn As MySqlConnection
        Dim bsGrid As New BindingSource
        If RadGridView2.MasterTemplate.CurrentRow IsNot Nothing Then
            ' Docid is taken from the grid's Docid column, not its id column, so every Archiv row
            ' sharing that document id is removed below.
            Docid = RadGridView2.MasterTemplate.CurrentRow.Cells("Docid").Value
        Else
            Exit Sub
        End If
        Dim Auswahl As String = ""
        Dim message As String = "Dokument mit Docid " & Docid & " wirklich löschen?"
        Dim antwort As String
        Dim antwort1 As String
        Dim JCAntwort As DialogResult
        JCAntwort = JNInputBox.ShowDialog("Dokument löschen", message, "", Auswahl, True)
        antwort = Auswahl
        ' UCase lets "j" and "J" both confirm. "N" and any other answer leave without deleting.
        Select Case UCase(antwort)
            Case "J"
                ' Archiv rows go first, and the dokumente row is deleted only if that succeeded. A
                ' failure therefore leaves the stored bytes in place rather than an archive row
                ' without its document.
                sql = "DELETE FROM Archiv WHERE (Docid=" & Trim(Docid) & ")"
                antwort = oDBClasses.ExecSQLSQLMySql(sql)
                sql = "DELETE FROM dokumente WHERE (id=" & Trim(Docid) & ")"
                ' antwort1 is set only on this path, and it is read only when antwort is empty,
                ' which is exactly when this line ran.
                If antwort = "" Then antwort1 = oDBClasses.ExecSQLSQLMySql(sql)
                If antwort <> "" Then
                    RadMessageBox.Show(Me, antwort, "Fehler")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Else
                    If antwort1 <> "" Then
                        RadMessageBox.Show(Me, antwort1, "Fehler")
                        Me.Cursor = Cursors.Default
                        Exit Sub

                    End If

                End If
                Dim filterstr As String
                filterstr = ""
                conn = Nothing

                sql = "Select id, Docid, Datum, Dateiname from Archiv WHERE KontaktID='" & Replace(Replace(RadTextBox22.Text, "\", "\\"), "'", "''") & "' order by Datum Desc"

                oDBClasses.Load_RadDatagridMySql(sql, RadGridView2, dt1, ds1, conn, objDA, filterstr, builder, bsGrid)
                RadGridView2.Refresh()
                Me.Refresh()
            Case "N"
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Archives one scanned .jpg or .pdf under a name the user types, passing the grid so
    ''' AddDoc2Archiv can work with it for this contact.
    ''' </summary>
    Private Sub RadButton10_Click(sender As Object, e As EventArgs) Handles RadButton10.Click

        Dim openF As New OpenFileDialog()
        Dim pfadfile, file, Inhalt, Dateiname As String
        Dim JCStart As DialogResult

        openF.FileName = ""
        openF.Filter = "Alle Dateien(*.jpg,*.pdf)|*.jpg;*.pdf"
        If MainForm1.Personal Then openF.filter = "Alle Dateien(*.jpg, *.pdf)|*.jpg;*.pdf"
        openF.InitialDirectory = MainForm1.scanpath

        Me.Cursor = Cursors.WaitCursor
        JCStart = openF.ShowDialog()

        Me.Cursor = Cursors.Default
        ' Cancelling the dialog ends the method before any name is requested.
        If JCStart = DialogResult.OK Then

            pfadfile = openF.FileName
            file = openF.FileName
            Inhalt = Replace(Replace(Replace(UCase(pfadfile), UCase(MainForm1.scanpath), ""), ".PDF", ""), ".JPG", "")
            Dim message As String
            Dim Auswahl As String
            Dim JCAntwort1 As DialogResult
            Auswahl = ""
            message = "Bitte geben Sie den Namen für das Dokument ein:"
            JCAntwort1 = InputBox.ShowDialog("Dokumentenname eingeben", message, "", Auswahl, True)
            Dateiname = Auswahl
            ' An empty name cancels the save with a message, so AddDoc2Archiv is never called
            ' without a file name.
            If Dateiname = "" Then
                RadMessageBox.Show("Kein Dokumentenname eingegeben! Das Speichern wird abgebrochen.", "Information")
                Exit Sub
            End If

        Else
            Exit Sub
        End If
        oDBClasses.AddDoc2Archiv(RadGridView2, RadTextBox22.Text, Dateiname, pfadfile)

    End Sub
End Class
