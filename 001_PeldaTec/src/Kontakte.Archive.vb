Option Strict Off
Option Explicit On

Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Enumerations
Imports System.Math
Imports System.IO
Imports System.Xml
Imports Telerik.WinControls.Export
Imports TelerikCommon
Imports Telerik.Reporting
Imports Telerik.WinControls.UI.Export
Imports TelerikDataProcessing
Imports Telerik.WinControls
Imports Telerik.Reporting.Processing
Imports System.Data.OleDb
Imports Devart.Data.MySql
Imports Telerik.WinControls.UI.Localization
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.RichTextEditor
Imports Telerik.Windows.Documents.Flow
Imports Telerik.Windows.Documents.Flow.FormatProviders
Imports Telerik.Windows.Documents.Flow.Model
Imports Telerik.WinControls.RichTextEditor.UI
Imports Telerik.Windows.Documents.Flow.FormatProviders.Html
Imports Telerik.WinControls.RichTextEditor.Layout
Imports Telerik.Windows.Documents.Fixed.FormatProviders.Pdf
Imports Telerik.Windows.Documents.Fixed.FormatProviders
Imports Telerik.Windows.Documents.Flow.FormatProviders.Txt
Imports Telerik.Windows.Documents.Flow.FormatProviders.Rtf
Imports Telerik.Windows.Documents.Fixed.Model
Imports Telerik.Windows.Documents.Fixed.Model.Fonts.FontProgram
Imports Telerik.Windows.Documents.FormatProviders
Imports Telerik.Windows.Documents.Flow.Model.Styles
Imports Telerik.Windows.Documents.Flow.FormatProviders.Docx
Imports Telerik.Windows.Documents.Flow.FormatProviders.Doc
Imports Telerik.Windows.Documents.Fixed.FormatProviders.Ps
Imports Telerik.Windows.Documents.Fixed.FormatProviders.Text
Imports Telerik.Windows.Documents.Fixed.FormatProviders.Docx
Imports Telerik.Windows.Documents.Fixed.Model.Editing

Partial Public Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Deletes the archive entry selected in RadGridView2 after a J/N question, then reloads the
    ''' contact's list on success. The adapter, dataset, table, builder and binding source created
    ''' here serve only that reload.
    ''' </summary>
    Private Sub RadButton13_Click(sender As Object, e As EventArgs) Handles RadButton13.Click

        Dim sSQL As String = ""
        Dim ErrText As String
        Dim ErrListe As String
        Dim Antwort As String
        Dim oDataAdapterListe = New MySqlDataAdapter
        Dim oDataSetListe = New DataSet
        Dim oDataTableListe = New DataTable
        Dim oCommandBuilderListe As New MySqlCommandBuilder
        Dim oConnectionListe As MySqlConnection
        Dim oBindingSourceListe As New BindingSource

        ' Without a current row there is nothing to delete. Docid is a member of the form, not a
        ' local, so this overwrites the value the import handler last set.
        If RadGridView2.MasterTemplate.CurrentRow IsNot Nothing Then
            Docid = RadGridView2.MasterTemplate.CurrentRow.Cells("Docid").Value
        Else
            Exit Sub
        End If

        Dim Prompt As String = "Dokument mit Docid " & Docid & " wirklich löschen?"
        Dim result As DialogResult
        Dim Value As String = ""

        ' JNInputBox follows the InputBox contract: Value gets the typed answer on OK and "" on
        ' cancel. The returned DialogResult is not used; only Value decides.
        result = JNInputBox.ShowDialog("Dokument löschen", Prompt, "", Value, True)

        ' UCase lets "j" and "J" both confirm; any other answer, including the "" of a cancel,
        ' falls to Case Else and deletes nothing.
        Select Case UCase(Value)
            Case "J"                                        ' ok
                sSQL = "DELETE FROM Archiv WHERE (Docid=" & Trim(Docid) & ")"
                ErrText = oDBClasses.ExecSQLSQLMySql(sSQL)

                Antwort = ""
                ' ExecSQLSQLMySql reports a failure as non-empty text, so the dokumente row whose
                ' id is the Docid is removed only when the Archiv delete came back empty.
                If ErrText = "" Then
                    sSQL = "DELETE FROM dokumente WHERE (id=" & Trim(Docid) & ")"
                    Antwort = oDBClasses.ExecSQLSQLMySql(sSQL)
                End If

                If ErrText <> "" Then
                    RadMessageBox.Show(Me, ErrText, "Fehler")
                    Cursor = Cursors.Default
                Else
                    If Antwort <> "" Then
                        RadMessageBox.Show(Me, Antwort, "Fehler")
                        Cursor = Cursors.Default
                    Else

                        ErrListe = ""
                        oConnectionListe = Nothing
                        ' Reload query: Archiv rows of the contact in RadTextBox22, newest Datum
                        ' first. The contact id goes into a quoted literal with backslashes and
                        ' quotes doubled, as MySQL string literals need.
                        sSQL = "Select id, Docid, Datum, Dateiname from Archiv WHERE KontaktID='" & Replace(Replace(RadTextBox22.Text, "\", "\\"), "'", "''") & "' order by Datum Desc"

                        ' Rebinds RadGridView2 with the fresh objects; error text lands in
                        ' ErrListe and is not shown, so a failed reload gives no message.
                        oDBClasses.Load_RadDatagridMySql(sSQL, RadGridView2, oDataTableListe, oDataSetListe, oConnectionListe, oDataAdapterListe, ErrListe, oCommandBuilderListe, oBindingSourceListe)
                        RadGridView2.Refresh()
                        Refresh()

                    End If
                End If

            Case Else                                    ' abbruch
        End Select

    End Sub

    ''' <summary>
    ''' Archives chosen files for the contact in RadTextBox22. It collects the paths, asks about
    ''' every file for which LookFilesMySQL finds a similar archived name, and then, for each file,
    ''' extracts plain text by extension. Next it stores the bytes as a document and inserts an
    ''' Archiv row linking that document to the contact, with the uppercased text as Inhalt.
    ''' </summary>
    Private Sub RadButton14_Click(sender As Object, e As EventArgs) Handles RadButton14.Click

        Dim sd As New DocxFormatProvider
        Dim sr As New RtfFormatProvider
        Dim sh As New HtmlFormatProvider
        Dim st As New TxtFormatProvider
        Dim si As New PdfFormatProvider

        Dim myText As String
        Dim oSQLBytes(1) As Object
        Dim sSQL As String
        Dim WFile() As Byte
        Dim FN As String
        Dim FNENDE As String
        Dim Prompt As String
        Dim Result As DialogResult
        Dim Value As String
        Dim oDataAdapterListe = New MySqlDataAdapter
        Dim oDataSetListe = New DataSet
        Dim oDataTableListe = New DataTable
        Dim oCommandBuilderListe As New MySqlCommandBuilder
        Dim oConnectionListe As MySqlConnection
        Dim oBindingSourceListe As New BindingSource
        Dim fname As String
        Dim fnt As String
        Dim dtxt As String
        Dim dateiname As String
        Dim filePath As String = ""
        Dim verzeichnis As String
        Dim fnname As String
        Dim ANTWORT As String
        Dim dt As String
        Dim qryDate As String
        Dim w As Integer
        Dim x As Integer
        Dim y As Integer
        Dim z As Integer
        Dim zaehler As Integer
        Dim szv As String
        ' Up to 256 paths fit; the count check below rejects more than 255 before the array is
        ' filled.
        Dim satzname() As String = New String(255) {}
        Dim test As Object

        Dim fileSel As New OpenFileDialog

        fileSel.FileName = ""
        fileSel.Filter = "Office Dateien|*.doc;*.docx;*.htm;*.html;*.pdf;*.rtf;*.txt;*.xml"
        fileSel.InitialDirectory = MainForm1.scanpath
        fileSel.Multiselect = True
        fileSel.Title = "Dateien auswählen"

        x = 0
        Cursor = Cursors.WaitCursor
        ' The dialog result is not checked. After a cancel FileNames is empty, so x is 0 and the
        ' handler leaves through the branch for no files.
        Result = fileSel.ShowDialog()
        Cursor = Cursors.Default

        If fileSel.FileNames.Length > 255 Then
            RadMessageBox.Show(Me, "Mehr als 255 Dateien ausgewählt.", "Fehler")
            Exit Sub
        End If

        For z = 0 To fileSel.FileNames.Length - 1
            satzname(z) = fileSel.FileNames(z).ToString()
        Next

        x = fileSel.FileNames.Length
        ' qryDate is the 15th of the current month at midnight, with the month padded to two
        ' digits (3 becomes "03"). It is the reference for the similar-name lookup and the
        ' Ordnerdatum of every inserted row.
        szv = Month(Now)
        If Len(szv) = 1 Then szv = "0" + szv
        qryDate = Year(Now) & "-" & szv & "-15 00:00:00"

        ' All files are checked before any is stored, so declining one stops the whole import with
        ' nothing written. Here only an exact uppercase "J" continues, while the delete handler
        ' also accepts "j".
        For w = 0 To x - 1
            dt = oDBClasses.LookFilesMySQL(satzname(w), qryDate, RadTextBox22.Text)
            If dt <> "" Then
                Value = ""
                Prompt = "Für '" + satzname(w) + "' gibt es bereits eine Archivierung mit ähnlichem Namen '" + dt + "'. Fortfahren?"
                Result = JNInputBox.ShowDialog("Trotzdem fortfahren?", Prompt, "", Value, True)

                If Value <> "J" Then
                    Exit Sub
                End If
            End If
        Next

        Dim docname As String = ""
        y = 0

        If x > 0 Then
            For zaehler = 0 To x - 1
                FN = satzname(zaehler)
                Cursor = Cursors.WaitCursor
                dtxt = "_" & Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_")

                ' Normalises the extension's case, because the text branches test only all-lower
                ' or all-upper spellings: "Brief.Pdf" becomes "Brief.pdf". The checks assume the
                ' extension ends the path. .DOCX comes before .DOC and .HTML before .HTM, because
                ' the shorter pattern is also found in the longer one, and "a.DOCX" must lose five
                ' characters, not four.
                If InStr(UCase(FN), ".PDF") > 0 Then
                    FN = Strings.Left(FN, Len(FN) - 4) & ".pdf"
                Else
                    If InStr(UCase(FN), ".DOCX") > 0 Then
                        FN = Strings.Left(FN, Len(FN) - 5) & ".docx"
                    Else
                        If InStr(UCase(FN), ".DOC") > 0 Then
                            FN = Strings.Left(FN, Len(FN) - 4) & ".doc"
                        Else
                            If InStr(UCase(FN), ".HTML") > 0 Then
                                FN = Strings.Left(FN, Len(FN) - 5) & ".html"
                            Else
                                If InStr(UCase(FN), ".HTM") > 0 Then
                                    FN = Strings.Left(FN, Len(FN) - 4) & ".htm"
                                Else
                                    If InStr(UCase(FN), ".RTF") > 0 Then
                                        FN = Strings.Left(FN, Len(FN) - 4) & ".rtf"
                                    Else
                                        If InStr(UCase(FN), ".TXT") > 0 Then
                                            FN = Strings.Left(FN, Len(FN) - 4) & ".txt"
                                        Else

                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                ' An extension that no branch above matched, .xml among them, keeps its original
                ' spelling, so only ".xml" or ".XML" reach the XML branch below.
                FNENDE = FN

                fnname = ""
                fname = ""

                If FNENDE <> "" Then

                    FN = FN + "\"

                    ' The appended "\" makes the file name the second-to-last part.
                    ' "C:\Scan\Brief.pdf\" splits into "C:", "Scan", "Brief.pdf" and "", so index
                    ' Length - 2 is "Brief.pdf".
                    test = FN.Split(CType("\", Char))
                    fname = test(test.length - 2)

                End If

                filePath = FN

                dateiname = fname

                ' Removing "Brief.pdf\" leaves the folder "C:\Scan\", and Path.Combine puts the
                ' name back, giving the full path that is opened and stored below.
                filePath = Replace(filePath, fname + "\", "")
                verzeichnis = System.IO.Path.Combine(filePath, dateiname)   ' Datei zusammensetzen

                FNENDE = verzeichnis

                myText = ""
                docname = FNENDE

                ' PDF text goes through the fixed-document model and its text exporter. Like the
                ' flow formats below, import and export each get a 60-second timeout.
                If InStr(fname, ".pdf") > 0 Or InStr(fname, ".PDF") > 0 Then
                    Dim document As RadFixedDocument
                    Using inStream As Stream = File.OpenRead(docname)
                        Dim pdfProvider As New PdfFormatProvider()
                        document = pdfProvider.Import(inStream, TimeSpan.FromSeconds(60))
                    End Using
                    Dim provider As New Telerik.Windows.Documents.Fixed.FormatProviders.Text.TextFormatProvider()
                    myText = provider.Export(document, TimeSpan.FromSeconds(60))
                End If

                ' .docx is tested before .doc because ".doc" is also found in "x.docx"; the chain
                ' is else-linked, so a file takes at most one of these branches.
                If InStr(fname, ".docx") > 0 Or InStr(fname, ".DOCX") > 0 Then
                    Dim provider As New DocxFormatProvider()
                    Dim document As RadFlowDocument

                    Using input As Stream = File.OpenRead(FNENDE)
                        document = provider.Import(input, TimeSpan.FromSeconds(60))
                    End Using

                    Dim provider2 As New TxtFormatProvider()
                    myText = provider2.Export(document, TimeSpan.FromSeconds(60))

                Else
                    If InStr(fname, ".doc") > 0 Or InStr(fname, ".DOC") > 0 Then

                        Dim provider As New DocFormatProvider()
                        Dim document As RadFlowDocument

                        Using input As Stream = File.OpenRead(FNENDE)
                            document = provider.Import(input, TimeSpan.FromSeconds(60))
                        End Using

                        Dim provider2 As New TxtFormatProvider()
                        myText = provider2.Export(document, TimeSpan.FromSeconds(60))

                    Else
                        If InStr(fname, ".rtf") > 0 Or InStr(fname, ".RTF") > 0 Then
                            Dim provider As New RtfFormatProvider()
                            Dim document As RadFlowDocument

                            Using input As Stream = File.OpenRead(FNENDE)
                                document = provider.Import(input, TimeSpan.FromSeconds(60))
                            End Using

                            Dim provider2 As New TxtFormatProvider()
                            myText = provider2.Export(document, TimeSpan.FromSeconds(60))

                        Else
                            If InStr(fname, ".html") > 0 Or InStr(fname, ".HTML") > 0 Or InStr(fname, ".htm") > 0 Or InStr(fname, ".HTM") > 0 Then


                                Dim provider As New HtmlFormatProvider()
                                Dim document As RadFlowDocument

                                Using input As Stream = File.OpenRead(FNENDE)
                                    document = provider.Import(input, TimeSpan.FromSeconds(60))
                                End Using

                                Dim provider2 As New TxtFormatProvider()
                                myText = provider2.Export(document, TimeSpan.FromSeconds(60))

                            Else
                                ' XML is read node by node. XmlResolver Nothing keeps external
                                ' resources from being resolved, whitespace nodes are skipped, and
                                ' each node whose Value is not blank is appended after a single
                                ' space.
                                If InStr(fname, ".xml") > 0 Or InStr(fname, ".XML") > 0 Then

                                    Dim XRead As XmlTextReader

                                    XRead = New XmlTextReader(FNENDE)
                                    Try
                                        XRead.XmlResolver = Nothing
                                        XRead.WhitespaceHandling = WhitespaceHandling.None

                                        Do While XRead.Read

                                            If Trim(XRead.Value) <> "" Then myText = myText & " " & Trim(XRead.Value)

                                        Loop
                                    Finally
                                        ' The reader is closed even when a malformed file throws;
                                        ' the exception still leaves the handler and ends the
                                        ' import at that file.
                                        XRead.Close()
                                    End Try

                                Else
                                    ' A name that matches no branch keeps myText at "", so its
                                    ' Archiv row gets an empty Inhalt.
                                    If InStr(fname, ".txt") > 0 Or InStr(fname, ".TXT") > 0 Then
                                        Dim provider As New TxtFormatProvider()
                                        Dim document As RadFlowDocument

                                        Using input As Stream = File.OpenRead(FNENDE)
                                            document = provider.Import(input, TimeSpan.FromSeconds(60))
                                        End Using

                                        Dim provider2 As New TxtFormatProvider()
                                        myText = provider2.Export(document, TimeSpan.FromSeconds(60))

                                    Else
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                ' The file bytes are stored first. DocExecSQLSQLMySql returns error text or "",
                ' and after success LastDocid gives the id of the stored document, which the
                ' Archiv row below refers to.
                WFile = oDBClasses.getFileBytes(docname)

                sSQL = oDBClasses.DocExecSQLSQLMySql(WFile)

                ' An error stops the loop: files already handled stay archived, the rest are
                ' skipped and the list is not reloaded.
                If sSQL <> "" Then
                    RadMessageBox.Show(Me, sSQL, "Fehler")
                    Cursor = Cursors.Default
                    Exit Sub
                Else
                    Docid = oDBClasses.LastDocid
                End If

                ' Tabs, line feeds and form feeds become spaces and the text is uppercased, while
                ' carriage returns are kept: "Ab<Tab>c" turns into "AB C".
                myText = UCase(Replace(Replace(Replace(myText, Chr(9), " "), Chr(10), " "), Chr(12), " "))
                fnt = "Allgemein"
                ' "/" is turned into "\" and a leading "\" is added, so Split always yields at
                ' least two parts, the last being the bare file name, e.g. "Brief.pdf" from
                ' "C:\Scan\Brief.pdf".
                fnname = "\" & Replace(docname, "/", "\")
                test = Split(fnname, "\")

                ' Datum is the current date passed through Datum_english followed by the last nine
                ' characters of Now's text. Ordnerdatum is qryDate, Docgruppe is always
                ' "Allgemein" and docid goes in unquoted. The file name has its quotes doubled,
                ' while Inhalt has them replaced by spaces.
                sSQL = "INSERT Archiv (Datum, Ordnerdatum, Docgruppe, Dateiname, docid, KontaktID, Inhalt) VALUES('" & oDBClasses.Datum_english(Strings.Left(Now, 10)) & Strings.Right(Now, 9) & "','" & qryDate & "','" & fnt & "','" & Trim(Replace(test(test.length - 1), "'", "''")) & "'," & Docid & ",'" & Replace(RadTextBox22.Text, "'", "''") & "','" & UCase(Replace(myText, "'", " ")) & "')"

                ' Doubling every backslash of the finished statement keeps the backslashes in the
                ' literals as typed, since MySQL reads a single one as an escape.
                sSQL = Replace(sSQL, "\", "\\")
                ANTWORT = oDBClasses.ExecSQLSQLMySql(sSQL)                   ' kontaktverknüpfung einpflegen
                ' If this insert fails, the document stored just before stays in place without an
                ' Archiv row, and the loop ends.
                If ANTWORT <> "" Then
                    RadMessageBox.Show(Me, ANTWORT, "Fehler")
                    Cursor = Cursors.Default
                    Exit Sub
                End If
            Next
        Else
            Cursor = Cursors.Default
            Refresh()
            Exit Sub
        End If

        If y <> 0 Then RadMessageBox.Show(CStr(zaehler - y) + " Datei(en) verarbeitet/archiviert (Fehler: " + CStr(y) + ")", "Information")

        Cursor = Cursors.Default

        Dim ErrText As String = ""
        oConnectionListe = Nothing

        sSQL = "Select id, Docid, Datum, Dateiname from Archiv WHERE KontaktID='" & Replace(Replace(RadTextBox22.Text, "\", "\\"), "'", "''") & "' order by Datum Desc"

        oDBClasses.Load_RadDatagridMySql(sSQL, RadGridView2, oDataTableListe, oDataSetListe, oConnectionListe, oDataAdapterListe, ErrText, oCommandBuilderListe, oBindingSourceListe)
        RadGridView2.Refresh()
        Refresh()

    End Sub

    ''' <summary>
    ''' Attaches one JPG or PDF under a name the user types; reading the file and writing it to the
    ''' archive are left to AddDoc2Archiv.
    ''' </summary>
    Private Sub RadButton10_Click(sender As Object, e As EventArgs) Handles RadButton10.Click

        Dim fe As New OpenFileDialog
        Dim e7 As DialogResult
        Dim Value1 As String

        Dim Amountfile As String
        Dim Dateiname As String
        Dim Vorschlag As String
        Dim Prompt As String

        fe.FileName = ""
        fe.Filter = "Alle Dateien(*.jpg,*.pdf)|*.jpg;*.pdf"
        If MainForm1.Personal Then
            fe.Filter = "Alle Dateien(*.jpg, *.pdf)|*.jpg;*.pdf"
        End If
        fe.InitialDirectory = MainForm1.scanpath

        Cursor = Cursors.WaitCursor
        e7 = fe.ShowDialog()
        Cursor = Cursors.Default

        ' Only OK continues; Amountfile then holds the full path of the chosen file.
        If e7 = DialogResult.OK Then
            Amountfile = fe.FileName
            Dateiname = fe.FileName
            Vorschlag = Replace(Replace(Replace(UCase(Amountfile), UCase(MainForm1.scanpath), ""), ".PDF", ""), ".JPG", "")
        Else
            Exit Sub
        End If

        Value1 = ""
        Prompt = "Bitte geben Sie den Namen für das Dokument ein:"
        ' BlankValid True lets OK confirm an empty box, which returns "" just like a cancel; both
        ' end in the Case "" below.
        e7 = InputBox.ShowDialog("Dokumentenname eingeben", Prompt, "", Value1, True)


        Select Case Value1
            Case ""
                RadMessageBox.Show("Kein Dokumentenname eingegeben! Das Speichern wird abgebrochen.", "Information")
                Exit Sub

            Case Else                                   ' weiter
        End Select

        ' Passes the grid, the contact id from RadTextBox22, the entered name and the file path;
        ' the storing itself happens in AddDoc2Archiv.
        oDBClasses.AddDoc2Archiv(RadGridView2, RadTextBox22.Text, Value1, Amountfile)

    End Sub

End Class
