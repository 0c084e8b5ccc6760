' Builds a serial letter: a .docx template is taken from disk through a file dialog or from the
' database through an input box, and is copied to one fixed working file. For each contact whose
' ID is in MainForm1.fil1, that file is loaded into sourceDocument and its #...# placeholders are
' filled with the contact's data by ReplaceAllMatches. Each filled copy is then appended to one
' merged RadDocument, which RadRichTextEditor1 shows. All of this runs in the constructor, and
' MainForm1.docdigital chooses between the file branch and the database branch. Because
' ReplaceAllMatches always edits whatever document sourceDocument holds, the template must be
' loaded before any replacement runs. The ribbon tabs then offer help, saving the merged result as
' .docx, and a print preview.
Imports System.IO
Imports Telerik.WinControls.UI
Imports Telerik.WinForms.Documents.Model
Imports Telerik.WinForms.Documents.TextSearch
Imports Telerik.WinControls
Imports System.Drawing.Printing
Imports System.Data
Imports System.Configuration
Imports System.Security.Cryptography
Imports Telerik.Windows.Documents.FormatProviders
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Telerik.Windows.Documents.FormatProviders.OpenXml.Docx
Public Class SerWordForm1
    Dim oDBClasses As New DBClasses
    Dim oleConn1 As Devart.Data.MySql.MySqlConnection
    Dim oleConn2 As Devart.Data.MySql.MySqlConnection
    Dim strSQL1 As String
    Dim strSQL2 As String
    Dim strSQL4 As String
    ''' <summary>
    ''' Folder offered when saving the merged letter; it falls back to MainForm1.vorlagenpath when
    ''' the configured value is empty.
    ''' </summary>
    Dim anlagenpath As String
    Dim vorlagenpath As String
    Dim fileName As String 'File-Open Dialog
    Dim docpath As String
    Dim fil1 As String
    ''' <summary>
    ''' Blank padding lines put in front of the title so the address block keeps the same height
    ''' when optional lines are missing.
    ''' </summary>
    Dim vc11 As String
    Dim DS_Counttext1 As String
    Dim DS_Counttext2 As String
    Dim dtCmd1 As New Devart.Data.MySql.MySqlDataAdapter
    Dim dtSet1 As New DataSet
    Dim dataTable1 As New DataTable
    Dim dataTable2 As New DataTable
    Private cbldr1 As New Devart.Data.MySql.MySqlCommandBuilder
    ''' <summary>
    ''' Editor whose document ReplaceAllMatches edits; the loop swaps in a fresh instance for every
    ''' contact.
    ''' </summary>
    Private sourceDocument As New RadRichTextEditor()
    ''' <summary>
    ''' Does all of the merging before the form is shown, so a cancelled selection or a missing
    ''' template leaves the form with an empty editor.
    ''' </summary>
    Public Sub New()

        ' Renaming conflicting source styles lets each appended letter keep its own formatting
        ' next to earlier letters that use the same style names.
        Dim insertDocxOptions As New Telerik.WinForms.Documents.Model.Merging.InsertDocumentOptions()
        insertDocxOptions.ConflictingStylesResolutionMode = Telerik.WinForms.Documents.Model.Merging.ConflictingStylesResolutionMode.RenameSourceStyle
        insertDocxOptions.InsertLastParagraphMarker = True
        ' Set before InitializeComponent, so that the editor and ribbon created there use the
        ' German texts.
        Telerik.WinForms.RichTextEditor.RichTextBoxLocalizationProvider.CurrentProvider = New PeldaTec.GermanLocalizations.GermanRichTextBoxLocalizationProvider
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' In file mode three paths are read from Konfiguration by their Name key; the key value is
        ' passed with its own quotes because feldreadMySQL puts it into the query as a literal.
        If MainForm1.docdigital = False Then
            docpath = Me.oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "docpath")
            vorlagenpath = Me.oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "docpath")
            ' A missing template folder is created and seeded with Leer.docx from the program
            ' folder, so the dialog below always opens on a folder that holds at least one
            ' template.
            If System.IO.Directory.Exists(vorlagenpath) = False Then
                System.IO.Directory.CreateDirectory(vorlagenpath)
                My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\" & "Leer.docx", vorlagenpath & "\Leer.docx")
            End If
            anlagenpath = Me.oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "docpath")
            If anlagenpath = "" Then anlagenpath = MainForm1.vorlagenpath
            If System.IO.Directory.Exists(anlagenpath) = False Then
                System.IO.Directory.CreateDirectory(anlagenpath)
            End If
        End If
        Me.RichTextEditorRibbonBar1.LayoutMode = RibbonLayout.Simplified
        Me.RichTextEditorRibbonBar1.RibbonBarElement.ApplicationButtonElement.Visibility = ElementVisibility.Collapsed
        RibbonTab1.VisualState = Nothing
        RibbonTab2.VisualState = Nothing
        RibbonTab3.VisualState = Nothing

        If MainForm1.docdigital = False Then
            ' docpath still names a configured folder at this point and not a file, so the user
            ' has to pick a template; cancelling sets docpath to empty, which skips the whole
            ' merge below.
            If docpath = "" Or docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink6'", "docpath") Or docpath = anlagenpath Or docpath = vorlagenpath Then
                Dim openFileDlg As New OpenFileDialog()
                With openFileDlg
                    .Filter = "Alle Dateien(*.docx)|*.docx"
                    .InitialDirectory = vorlagenpath
                End With
                Dim result As DialogResult
                result = openFileDlg.ShowDialog
                If result = DialogResult.OK Then
                    fileName = openFileDlg.FileName
                    docpath = fileName
                Else
                    docpath = ""
                End If
            End If
            Me.Cursor = Cursors.WaitCursor
            If (docpath <> "") Then
                ' A chosen path that no longer exists ends the constructor early, and the form is
                ' closed without any merged content.
                If Not File.Exists(docpath) Then
                    Telerik.WinControls.RadMessageBox.Show("Datei " & docpath & " nicht vorhanden!", "Information")
                    Me.Close()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If
        End If
        ' radPathE reads the working copy for every contact, and radDocBuilder appends each filled
        ' copy to destinationDocument, in the order of the rows.
        Dim radPathE As New Telerik.WinForms.Documents.FormatProviders.OpenXml.Docx.DocxFormatProvider
        Dim destinationDocument As New RadDocument()
        Dim radDocBuilder As New Telerik.WinForms.Documents.Model.Merging.RadDocumentMerger(destinationDocument)
        ' Runs when a file was chosen in file mode, and always in database mode.
        If (docpath <> "" And MainForm1.docdigital = False) Or MainForm1.docdigital = True Then
            Me.Cursor = Cursors.WaitCursor
            If MainForm1.docdigital = False Then
                ' The chosen template is copied to a fixed working file. Removing "peldatec.ini"
                ' from Clientpfad leaves its folder, e.g. "C:\Prog\peldatec.ini" becomes
                ' "C:\Prog\SerbriefFile.docx". The loop below reads only this copy.
                My.Computer.FileSystem.CopyFile(docpath, Replace(ConfigurationManager.AppSettings("Clientpfad"), "peldatec.ini", "") + "SerbriefFile.docx", True)
            End If
            ' Database mode: the template is chosen by name, and an empty choice stops here before
            ' any query runs.
            If MainForm1.docdigital = True Then
                Dim Result1 As String = ""
                Dim msg As String = "Bitte eine Vorlage auswählen:"
                Dim result As DialogResult
                result = InputBoxFilter.ShowDialog("Vorlagenauswahl", msg, "", Result1, True)
                Dim strErgebnis As String = Result1
                If strErgebnis = "" Then
                    Telerik.WinControls.RadMessageBox.Show("Keine Vorlage ausgewählt!", "Information")
                    Exit Sub
                End If
                Dim speicherort As String 'Name der Lokalen Datei
                speicherort = ""
                ' The copy that follows uses speicherort as the local path of the template loaded
                ' for strErgebnis.
                Me.oDBClasses.LoadDocFromDb(speicherort, strErgebnis)
                My.Computer.FileSystem.CopyFile(speicherort, Replace(ConfigurationManager.AppSettings("Clientpfad"), "peldatec.ini", "") + "SerbriefFile.docx", True)

            End If


            fil1 = MainForm1.fil1
            DS_Counttext2 = ""
            dataTable2 = New DataTable
            ' fil1 is pasted directly into IN (...), so it must be a comma-separated list of IDs;
            ' without ORDER BY, the letters follow the order in which the rows come back.
            strSQL2 = "SELECT * from Kontaktliste WHERE ID IN (" & fil1 & ") "
            Me.oDBClasses.Load_TabledataMySql(strSQL2, dataTable2, oleConn2, DS_Counttext2)
            For i = 0 To dataTable2.Rows.Count - 1
                Me.Cursor = Cursors.WaitCursor
                ' A new editor and a fresh import from the working file per contact make sure no
                ' replacement from the previous contact is carried over.
                Me.sourceDocument = New RadRichTextEditor
                Dim py As String
                Dim py_v As String
                Dim pyg As String
                Dim anr As String
                Dim bez As String
                Dim bezeichnung As String
                Dim sourceDocumentDA As New RadDocument

                Using temp As Stream = File.OpenRead(Replace(ConfigurationManager.AppSettings("Clientpfad"), "peldatec.ini", "") + "SerbriefFile.docx")
                    sourceDocument.Document = radPathE.Import(temp)
                End Using
                ' Takes the first ten characters of Now as a string, which is the date part when
                ' the culture writes dates as dd.MM.yyyy.
                ReplaceAllMatches("#DATUM#", Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Now, 10))
                ReplaceAllMatches("#KUNDENNR#", dataTable2.Rows(i)("id").ToString())
                ReplaceAllMatches("#MGLNR#", dataTable2.Rows(i)("CuraPatNr").ToString())
                ' Key values for numeric IDs are passed without quotes, unlike the quoted Name
                ' keys used for Konfiguration.
                ReplaceAllMatches("#AK#", Me.oDBClasses.feldreadMySQL("Mitgliederliste", "KontaktID", dataTable2.Rows(i)("id").ToString(), "Arbeitskreis"))

                If MainForm1.Personal = True Then
                    ReplaceAllMatches("#EINTRITT#", Microsoft.VisualBasic.Left(Me.oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", dataTable2.Rows(i)("id").ToString(), "Eintrittsdatum"), 10))
                    ReplaceAllMatches("#AUSTRITT#", Microsoft.VisualBasic.Left(Me.oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", dataTable2.Rows(i)("id").ToString(), "Austrittsdatum"), 10))
                End If
                ' A non-empty Webseite is used as the full salutation. Otherwise the salutation
                ' follows the first four characters of Anr_Titel: e.g. Anr_Titel "Herr Dr." gives
                ' "Sehr geehrter Herr Dr. " followed by Name. Any other title replaces nothing, so
                ' #ANREDETEXT# stays in the letter.
                If dataTable2.Rows(i)("Webseite").ToString() <> "" Then
                    ReplaceAllMatches("#ANREDETEXT#", dataTable2.Rows(i)("Webseite").ToString())
                Else
                    py = dataTable2.Rows(i)("Anr_Titel").ToString()
                    If py = "" Then
                        ReplaceAllMatches("#ANREDETEXT#", "Sehr geehrte Damen und Herren")
                    Else
                        If Microsoft.VisualBasic.Left(py, 4) = "Frau" Then
                            ReplaceAllMatches("#ANREDETEXT#", "Sehr geehrte " + py + " " + dataTable2.Rows(i)("Name").ToString())
                        End If
                        If Microsoft.VisualBasic.Left(py, 4) = "Herr" Then
                            ReplaceAllMatches("#ANREDETEXT#", "Sehr geehrter " + py + " " + dataTable2.Rows(i)("Name").ToString())
                        End If
                    End If
                End If
                ' Birthday in the current year: the first six characters of Geburtsdatum (dd.MM.)
                ' plus four characters from position 7 of Now, which is the year in a dd.MM.yyyy
                ' format.
                ReplaceAllMatches("#GEB_DAT#", Microsoft.VisualBasic.Left(Me.oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", dataTable2.Rows(i)("id").ToString(), "Geburtsdatum"), 6) + Microsoft.VisualBasic.Mid(Microsoft.VisualBasic.Now, 7, 4))
                ReplaceAllMatches("#GEBDATUM#", Microsoft.VisualBasic.Left(Me.oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", dataTable2.Rows(i)("id").ToString(), "Geburtsdatum"), 10))
                ReplaceAllMatches("#LV#", Me.oDBClasses.feldreadMySQL("Mitgliederliste", "KontaktID", dataTable2.Rows(i)("id").ToString(), "Landesverband"))
                ' cnt counts missing lines of the address block, from 0 to 3. It rises by one for
                ' a contact without a company, by one for a company with no Firma_Zusatz and no
                ' name, and by one each for an empty Adresse_Zusatz and an empty "Adresse
                ' Zusatz2".
                Dim cnt As Integer = 0
                anr = Trim(dataTable2.Rows(i)("Anr_Titel").ToString())
                bez = Trim(dataTable2.Rows(i)("Vorname").ToString() + " " + dataTable2.Rows(i)("Name").ToString())
                bezeichnung = Trim(anr & " " + bez)
                py_v = Trim(dataTable2.Rows(i)("Vorname").ToString + " " + dataTable2.Rows(i)("Name").ToString)
                ' A company name takes the name lines. With Firma_Zusatz the person is left out,
                ' e.g. "Firma" newline "Firma_Zusatz". Otherwise the person's title and name
                ' follow under the company.
                If Not dataTable2.Rows(i)("Firma").ToString() = "" Or Not dataTable2.Rows(i)("Firma_Zusatz").ToString() = "" Then
                    If dataTable2.Rows(i)("Firma_Zusatz").ToString() <> "" Then
                        py_v = dataTable2.Rows(i)("Firma").ToString() + vbNewLine + dataTable2.Rows(i)("Firma_Zusatz").ToString()
                    Else
                        If Trim(bezeichnung) = "" Then
                            py_v = dataTable2.Rows(i)("Firma").ToString()
                            cnt = cnt + 1
                        Else
                            py_v = dataTable2.Rows(i)("Firma").ToString() + vbNewLine + bezeichnung
                        End If
                    End If
                Else
                    cnt = cnt + 1
                End If
                ReplaceAllMatches("#NACHNAME#", dataTable2.Rows(i)("Name").ToString())

                py = dataTable2.Rows(i)("Adresse_Zusatz").ToString()
                pyg = Me.oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", dataTable2.Rows(i)("id").ToString(), "Adresse Zusatz2")
                If py <> "" Then
                    py = dataTable2.Rows(i)("Adresse").ToString() + vbNewLine + dataTable2.Rows(i)("Adresse_Zusatz").ToString()
                Else
                    cnt = cnt + 1
                    py = dataTable2.Rows(i)("Adresse").ToString()
                End If
                If pyg <> "" Then
                    py = py + vbNewLine + pyg
                Else
                    cnt = cnt + 1
                    py = py
                End If
                ' Each missing line becomes one blank line in front of the title. E.g. a private
                ' contact with no address extras has cnt = 3, so three " " + CRLF lines are placed
                ' above it.
                vc11 = ""
                If cnt = 1 Then
                    vc11 = " " & vbCrLf
                End If
                If cnt = 2 Then
                    vc11 = " " & vbCrLf & " " & vbCrLf
                End If
                If cnt = 3 Then
                    vc11 = " " & vbCrLf & " " & vbCrLf & " " & vbCrLf
                End If
                ' Company contacts get only padding and a space, because their title and name are
                ' already inside the #NAME# lines.
                If Not dataTable2.Rows(i)("Firma").ToString() = "" Or Not dataTable2.Rows(i)("Firma_Zusatz").ToString() = "" Then
                    ReplaceAllMatches("#ANREDE_TITEL#", vc11 + " ")
                Else
                    ReplaceAllMatches("#ANREDE_TITEL#", vc11 + dataTable2.Rows(i)("Anr_Titel").ToString())
                End If
                ' Every placeholder is closed by # on both sides, so e.g. #NAME# does not match
                ' inside #ANREDE_TITEL_NAME# and the order of the calls does not matter.
                ReplaceAllMatches("#NAME#", py_v)
                ReplaceAllMatches("#ADRESSE#", Trim(py))
                ReplaceAllMatches("#ORT#", dataTable2.Rows(i)("Ort").ToString())
                ReplaceAllMatches("#LAND#", dataTable2.Rows(i)("Land").ToString())
                ReplaceAllMatches("#PLZ#", dataTable2.Rows(i)("PLZ").ToString())
                ' For company contacts py_v holds the company lines, so they follow the title here
                ' too.
                ReplaceAllMatches("#ANREDE_TITEL_NAME#", Me.oDBClasses.feldreadMySQL("Kontaktliste", "id", dataTable2.Rows(i)("id").ToString(), "Anr_Titel") + " " + py_v)
                ReplaceAllMatches("#ANREDE_TITEL_NACHNAME#", Me.oDBClasses.feldreadMySQL("Kontaktliste", "id", dataTable2.Rows(i)("id").ToString(), "Anr_Titel") + " " + Me.oDBClasses.feldreadMySQL("Kontaktliste", "id", dataTable2.Rows(i)("id").ToString(), "Name"))
                ' An empty Betrag counts as zero. CDbl and Format follow the current culture, so a
                ' stored 1234.5 prints with that culture's separators, e.g. "1.234,50 Euro" under
                ' a German culture.
                Dim betrg As String = Me.oDBClasses.feldreadMySQL("Spenden", "KontaktID", dataTable2.Rows(i)("id").ToString(), "Betrag")
                If betrg = "" Then
                    betrg = "0.00"
                End If
                ReplaceAllMatches("#SPENDE#", Format(CDbl(betrg), "##,##0.00") + " Euro")
                ReplaceAllMatches("#TAGZUWENDUNG#", Microsoft.VisualBasic.Left(Me.oDBClasses.feldreadMySQL("Spenden", "KontaktID", dataTable2.Rows(i)("id").ToString(), "Tag_der_Zuwendung"), 10))
                ReplaceAllMatches("#SPENDEINWORTEN#", Me.oDBClasses.feldreadMySQL("Spenden", "KontaktID", dataTable2.Rows(i)("id").ToString(), "Betrag_in_Worten"))
                Dim bis As String = Me.oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "KontaktID", dataTable2.Rows(i)("id").ToString(), "Ende")
                If bis <> "" Then
                    ' Gives "Beginn - Ende" when an end is stored, and only Beginn otherwise.
                    ReplaceAllMatches("#VADATUM#", Me.oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "KontaktID", dataTable2.Rows(i)("id").ToString(), "Beginn") + " - " + bis)
                Else
                    ReplaceAllMatches("#VADATUM#", Me.oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "KontaktID", dataTable2.Rows(i)("id").ToString(), "Beginn"))
                End If
                ' The place is looked up in Veranstaltungen by the trimmed event name; that name
                ' is text, so MySqlStringLiteral quotes and escapes it before it goes into the
                ' query.
                ReplaceAllMatches("#VANAME#", Me.oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "KontaktID", dataTable2.Rows(i)("id").ToString(), "Veranstaltung") + " in " + Me.oDBClasses.feldreadMySQL("Veranstaltungen", "Veranstaltung", MySqlStringLiteral(Trim(Me.oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "KontaktID", dataTable2.Rows(i)("id").ToString(), "Veranstaltung"))), "Ort"))
                ReplaceAllMatches("#VORNAME#", dataTable2.Rows(i)("Vorname").ToString())

                Dim doc As RadDocument = sourceDocument.Document
                ' The filled document is appended at the end of the merged result.
                radDocBuilder.InsertDocument(doc, insertDocxOptions)

            Next i
            RadRichTextEditor1.Document = radDocBuilder.Document
        End If

        If (docpath <> "" And MainForm1.docdigital = False) Or MainForm1.docdigital = True Then
            ' A JPG with the template's base name, e.g. Brief.docx next to BRIEF.JPG, is laid
            ' behind the text as a page background; the path is upper-cased first so that ".DOCX"
            ' can be replaced.
            If File.Exists(Replace(UCase(docpath), ".DOCX", ".JPG")) Then
                Dim img As Telerik.WinForms.Documents.Model.FloatingImageBlock = CreateFloatingImageBlock(docpath)

                RadRichTextEditor1.InsertInline(img)
                RadRichTextEditor1.LayoutMode = Telerik.WinForms.Documents.Model.DocumentLayoutMode.Paged
            End If
        End If

        RadRichTextEditor1.Document.LayoutMode = Telerik.WinForms.Documents.Model.DocumentLayoutMode.Paged
        ' Zoom and form width depend on the Alias_Inhalt of the license entry: 1.25 and 1200 in
        ' general, 2.0 and 1650 for the one listed value.
        If Trim(UCase(Me.oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt"))) <> "ZFPF" Then
            RadRichTextEditor1.ScaleFactor = New Telerik.WinForms.Documents.Model.SizeF(1.25, 1.25)
            Me.Width = 1200
        Else
            RadRichTextEditor1.ScaleFactor = New Telerik.WinForms.Documents.Model.SizeF(2.0, 2.0)
            Me.Width = 1650
        End If
        RichTextEditorRibbonBar1.ShowLayoutModeButton = False
        Me.Cursor = Cursors.Default
        Me.Focus()


    End Sub


    ''' <summary>
    ''' Returns value as a quoted MySQL string literal with backslashes and quotes doubled; e.g.
    ''' a'b\c becomes 'a''b\\c', and Nothing becomes ''.
    ''' </summary>
    Private Shared Function MySqlStringLiteral(ByVal value As String) As String
        If value Is Nothing Then
            value = ""
        End If
        Return "'" & value.Replace("\", "\\").Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Reads the JPG belonging to the template path into memory, so the file is not held open. The
    ''' image is sized to the default page size, placed behind the text and positioned 120 from the
    ''' left edge of the page.
    ''' </summary>
    Private Function CreateFloatingImageBlock(ByVal fdatei As String) As FloatingImageBlock
        fdatei = Replace(UCase(fdatei), ".DOCX", ".JPG")
        Dim imageStream As Stream = New MemoryStream(File.ReadAllBytes(fdatei))
        Dim size As New Telerik.WinControls.RichTextEditor.UI.Size(RadRichTextEditor1.Document.SectionDefaultPageSize.Width, RadRichTextEditor1.Document.SectionDefaultPageSize.Height)
        Dim image As New ImageInline(imageStream, size, "jpg")

        Dim floatingImage As New FloatingImageBlock()
        floatingImage.ImageInline = image
        floatingImage.WrappingStyle = Telerik.WinForms.Documents.Model.WrappingStyle.BehindText
        floatingImage.HorizontalPosition = New Telerik.WinForms.Documents.Model.FloatingBlockHorizontalPosition(Telerik.WinForms.Documents.Model.FloatingBlocks.HorizontalRelativeFrom.Page, 120)

        Return floatingImage
    End Function
    ''' <summary>
    ''' Writes the displayed merged document over docpath in .docx format.
    ''' </summary>
    Private Sub Export()
        Dim provider As New Telerik.WinForms.Documents.FormatProviders.OpenXml.Docx.DocxFormatProvider()
        Using output As Stream = File.OpenWrite(docpath)
            Dim document As RadDocument = RadRichTextEditor1.Document
            provider.Export(document, output)
        End Using
    End Sub
    ''' <summary>
    ''' Builds one multi-range selection over every occurrence of toSearch in the displayed editor,
    ''' without changing any text.
    ''' </summary>
    Private Sub SelectAllMatches(ByVal toSearch As String)
        RadRichTextEditor1.Document.Selection.Clear()
        Dim search As New DocumentTextSearch(RadRichTextEditor1.Document)
        For Each textRange As TextRange In search.FindAll(toSearch)

            RadRichTextEditor1.Document.Selection.AddSelectionStart(textRange.StartPosition)
            RadRichTextEditor1.Document.Selection.AddSelectionEnd(textRange.EndPosition)
        Next
    End Sub
    ''' <summary>
    ''' Print preview of the merged document, with the overflow buttons of the first two toolbar
    ''' strips hidden.
    ''' </summary>
    Private Sub RibbonTab3_Click(sender As Object, e As EventArgs) Handles RibbonTab3.Click
        Dim document As New RadPrintDocument()
        document.AssociatedObject = CType(RadRichTextEditor1, IPrintable)
        Dim dialog As New RadPrintPreviewDialog(document)
        dialog.ToolCommandBar.Rows(0).Strips(0).OverflowButton.Visibility = ElementVisibility.Collapsed
        dialog.ToolCommandBar.Rows(0).Strips(1).OverflowButton.Visibility = ElementVisibility.Collapsed
        dialog.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Finds every match in sourceDocument first and replaces them afterwards. The True argument
    ''' makes each copied position follow later edits, so ranges found before the first insert still
    ''' point at the right text after earlier matches change length.
    ''' </summary>
    Private Sub ReplaceAllMatches(ByVal toSearch As String, ByVal toReplaceWith As String)
        sourceDocument.Document.Selection.Clear()
        Dim search As New DocumentTextSearch(sourceDocument.Document)
        Dim list As New List(Of TextRange)()

        For Each textRange As TextRange In search.FindAll(toSearch)

            Dim range As New TextRange(New Telerik.WinForms.Documents.DocumentPosition(textRange.StartPosition, True), New Telerik.WinForms.Documents.DocumentPosition(textRange.EndPosition, True))
            list.Add(range)
        Next

        For Each textRange As TextRange In list

            sourceDocument.Document.Selection.AddSelectionStart(textRange.StartPosition)
            sourceDocument.Document.Selection.AddSelectionEnd(textRange.EndPosition)
            ' Insert replaces the selected placeholder with the value; an empty value simply
            ' removes it.
            sourceDocument.Insert(toReplaceWith)
            ' Disposing the tracking positions after their use stops them from following edits to
            ' the document any further.
            textRange.StartPosition.Dispose()
            textRange.EndPosition.Dispose()
        Next
    End Sub
    Private Sub RibbonTab1_Click(sender As Object, e As EventArgs) Handles RibbonTab1.Click
        HilfeTextverarbeitung.Show()
    End Sub
    Private Sub SerWordForm1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves the merged document under a new name chosen by the user.
    ''' </summary>
    Private Sub RibbonTab2_Click(sender As Object, e As EventArgs) Handles RibbonTab2.Click
        Dim provider As New Telerik.WinForms.Documents.FormatProviders.OpenXml.Docx.DocxFormatProvider()
        Dim MySave As New System.Windows.Forms.SaveFileDialog
        Dim Dateiname1 As String = MainForm1.docpath
        Dim Dateiname2 As String = ""
        If Dateiname1 <> "" Then
            Dateiname1 = Dateiname1 & "\"
            ' The added "\" makes the last split element empty, so length - 2 is the file name of
            ' MainForm1.docpath.
            Dim length As Object = Dateiname1.Split(New Char() {"\"c, "/"c})
            ' ".DOCX" and ".docx" are removed before ".doc", so no stray "x" is left. The
            ' timestamp from Now has spaces turned into "_", dots and colons removed and slashes
            ' turned into "_"; e.g. dd.MM.yyyy HH:mm:ss gives Brief_ddMMyyyy_HHmmss.docx.
            Dateiname2 = Replace(Replace(Replace(Replace(length(length.length - 2), ".DOCX", ""), ".docx", ""), ".doc", ""), ".DOC", "") + "_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_") + ".docx"
        End If
        Dim strkontakt As String = ""
        ' In file mode the dialog opens in a subfolder per contact, named by KontaktNr appended
        ' directly to anlagenpath. In database mode the constructor never read anlagenpath, so it
        ' is read here.
        If MainForm1.docdigital = False Then
            If Not MainForm1.KontaktNr = Nothing Then
                strkontakt = Trim(MainForm1.KontaktNr.ToString)
                If Not System.IO.Directory.Exists(anlagenpath & Trim(MainForm1.KontaktNr.ToString)) Then
                    System.IO.Directory.CreateDirectory(anlagenpath & strkontakt)
                End If
            Else
                If System.IO.Directory.Exists(anlagenpath) = False Then
                    System.IO.Directory.CreateDirectory(anlagenpath)
                End If
            End If
        Else
            anlagenpath = Me.oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "docpath")
            If anlagenpath = "" Then anlagenpath = MainForm1.vorlagenpath
            If System.IO.Directory.Exists(anlagenpath) = False Then
                System.IO.Directory.CreateDirectory(anlagenpath)
            End If
        End If
        MySave.Filter = "Alle Dateien(*.docx)|*.docx"
        MySave.FileName = Dateiname2
        MySave.InitialDirectory = anlagenpath & strkontakt
        Dim result As DialogResult
        Me.Cursor = Cursors.WaitCursor
        result = MySave.ShowDialog()
        If result = DialogResult.OK Then
            fileName = MySave.FileName
            ' File.Create overwrites a file that already exists at the chosen path.
            Using output As Stream = File.Create(fileName)
                Dim document As RadDocument = RadRichTextEditor1.Document
                provider.Export(document, output)
            End Using
        End If
        Me.Cursor = Cursors.Default
    End Sub

End Class
