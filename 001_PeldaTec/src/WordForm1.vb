' Opens a Word document in a Telerik RadRichTextEditor, fills its #...# placeholders with contact,
' member, donation and event data, and saves the result as a time-stamped DOCX plus a PDF copy.
' The constructor does all loading and filling before the form is shown: it resolves the template
' and attachment folders, gets a document either from an open-file dialog or, when
' MainForm1.docdigital is set, from a stored template via InputBoxFilter and LoadDocFromDb,
' imports it, then calls ReplaceAllMatches once per placeholder. Shared state lives mostly in
' MainForm1 (docpath, docdigital, KontaktNr, SpendenNr, Loginname), which the constructor both
' reads and writes. RibbonTab2_Click saves the editor's current document, either through a save
' dialog or straight to a local temp folder that is then registered via AddDoc2ArchivSave.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Newtonsoft.Json
Imports Telerik.Reporting
Imports System.IO
Imports System.Windows.Forms
Imports Telerik.Licensing
Imports Telerik.Reporting.Processing
Imports System.Collections.Generic
Imports Telerik.WinControls.Export
Imports Telerik.WinForms.RichTextEditor
Imports Telerik.WinForms.Documents
Imports Telerik.WinForms.Documents.Model
Imports Telerik.WinForms.Documents.TextSearch
Imports Telerik.WinForms.RichTextEditor.Tools
Imports Devart.Data.MySql
Imports Microsoft.VisualBasic.FileIO

Public Class WordForm1

    ''' <summary>
    ''' Every database read in the form goes through this instance, mostly through feldreadMySQL
    ''' calls keyed by MainForm1.KontaktNr.
    ''' </summary>
    Dim oDBClasses As New DBClasses()
    Private oleConn1 As MySqlConnection

    Dim strSQL1 As String
    Dim strSQL4 As String
    ''' <summary>
    ''' Target folder for saved documents; the constructor fills it only in file mode, and
    ''' RibbonTab2_Click re-reads it in docdigital mode. A contact number is appended to it
    ''' directly, with no separator added.
    ''' </summary>
    Dim anlagenpath As String
    ''' <summary>
    ''' Template folder, used as the starting directory of the open dialog.
    ''' </summary>
    Dim vorlagenpath As String
    ''' <summary>
    ''' Path of the last file chosen or written; RibbonTab2_Click rewrites it step by step from DOCX
    ''' name to PDF name.
    ''' </summary>
    Dim fileName As String
    ''' <summary>
    ''' Padding of blank lines placed in front of the #ANREDE_TITEL# replacement, built from the
    ''' nuller count.
    ''' </summary>
    Dim vc11 As String
    Dim DS_Counttext1 As String
    Private dtCmd1 As New MySqlDataAdapter
    Private dtSet1 As New DataSet
    Private dataTable1 As New DataTable
    Private cbldr1 As New MySqlCommandBuilder

    ''' <summary>
    ''' All loading, placeholder filling and layout happen here, so by the time the form is shown
    ''' the document is complete.
    ''' </summary>
    Public Sub New()
        Dim anrede = ""
        ' Set before InitializeComponent so the editor and ribbon created there pick up the German
        ' strings.
        RichTextBoxLocalizationProvider.CurrentProvider = New GermanLocalizations.GermanRichTextBoxLocalizationProvider()
        InitializeComponent()
        ' Folder setup is needed only in file mode; in docdigital mode the template comes from the
        ' database instead.
        If Not MainForm1.docdigital Then
            vorlagenpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "docpath")
            If Not Directory.Exists(vorlagenpath) Then
                ' A newly created template folder is seeded with Leer.docx from the program
                ' folder, so the open dialog has at least one file to offer.
                Directory.CreateDirectory(vorlagenpath)
                My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\Leer.docx", vorlagenpath & "\Leer.docx")
            End If
            anlagenpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "docpath")
            ' With no configured attachment folder, the template path held by MainForm1 is used
            ' instead.
            If anlagenpath = "" Then anlagenpath = MainForm1.vorlagenpath
            If Not Directory.Exists(anlagenpath) Then
                Directory.CreateDirectory(anlagenpath)
            End If
        End If

        RichTextEditorRibbonBar1.LayoutMode = RibbonLayout.Simplified
        RichTextEditorRibbonBar1.RibbonBarElement.ApplicationButtonElement.Visibility = ElementVisibility.Collapsed
        ' The three tabs serve as buttons through their Click handlers (help, save, print
        ' preview), so their visual state is cleared.
        RibbonTab1.VisualState = Nothing
        RibbonTab2.VisualState = Nothing
        RibbonTab3.VisualState = Nothing
        Dim bDialogResult As DialogResult
        If Not MainForm1.docdigital Then
            ' The dialog appears when docpath is empty or names one of the configured folders
            ' rather than a file. Cancelling clears docpath, which skips the import and filling
            ' below.
            If MainForm1.docpath = "" Or MainForm1.docpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Textverarbeitungslink5'", "docpath") Or MainForm1.docpath = anlagenpath Or MainForm1.docpath = vorlagenpath Then

                Dim dlg As New OpenFileDialog
                dlg.Filter = "Alle Dateien(*.docx)|*.docx"
                dlg.InitialDirectory = vorlagenpath
                bDialogResult = dlg.ShowDialog()
                If bDialogResult = System.Windows.Forms.DialogResult.OK Then
                    fileName = dlg.FileName
                    MainForm1.docpath = fileName
                Else
                    MainForm1.docpath = ""
                End If
            End If
            If MainForm1.docpath <> "" Then
                If Not File.Exists(MainForm1.docpath) Then
                    RadMessageBox.Show("Datei " & MainForm1.docpath & " nicht vorhanden!", "Information")
                    ' The form cannot close cleanly from inside its own constructor, so Close is
                    ' posted through BeginInvoke once Load fires.
                    AddHandler Me.Load, Sub() BeginInvoke(New MethodInvoker(AddressOf Close))
                    Exit Sub
                End If
            End If
        End If
        Dim importFormat As New Telerik.WinForms.Documents.FormatProviders.OpenXml.Docx.DocxFormatProvider

        ' VB's And binds tighter than Or, so this reads (docpath set And file mode) Or docdigital:
        ' docdigital always enters, file mode only with a path.
        If MainForm1.docpath <> "" And Not (MainForm1.docdigital) Or (MainForm1.docdigital) Then
            Me.Cursor = Cursors.WaitCursor
            If Not MainForm1.docdigital Then
                Using input As FileStream = File.OpenRead(MainForm1.docpath)
                    RadRichTextEditor1.Document = importFormat.Import(input)
                End Using
            End If

            If MainForm1.docdigital Then
                Dim Vorlageninput As String = ""
                Dim Anfrage As String = "Bitte eine Vorlage auswählen:"
                ' The chosen template name comes back through Vorlageninput.
                bDialogResult = InputBoxFilter.ShowDialog("Vorlagenauswahl", Anfrage, "", Vorlageninput, True)
                MainForm1.Vorlagenname = Vorlageninput
                If MainForm1.Vorlagenname = "" Then
                    RadMessageBox.Show("Keine Vorlage ausgewählt!", "Information")
                    ' Jumps past import, filling and the image overlay straight to the layout
                    ' settings, leaving the editor with its default document.
                    GoTo Ansicht
                End If
                Dim Vorlagenpfad As String = ""
                ' LoadDocFromDb fills Vorlagenpfad with a file path; storing it in docpath lets
                ' the overlay check and the save dialog's default name use the template.
                oDBClasses.LoadDocFromDb(Vorlagenpfad, MainForm1.Vorlagenname)
                MainForm1.docpath = Vorlagenpfad
                Using input As FileStream = File.OpenRead(Vorlagenpfad)
                    RadRichTextEditor1.Document = importFormat.Import(input)
                End Using
            End If
            ' Now is converted with the current culture and cut to 10 characters; under a
            ' dd.MM.yyyy culture that is the day, month and four-digit year without the time.
            ReplaceAllMatches("#DATUM#", Strings.Left(Now, 10))
            ' All contact placeholders are filled only when a contact number is set; otherwise
            ' they stay in the document as literal text.
            If MainForm1.KontaktNr <> "" Then
                ReplaceAllMatches("#KUNDENNR#", (MainForm1.KontaktNr))
                ReplaceAllMatches("#MGLNR#", oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "CuraPatNr"))
                ReplaceAllMatches("#AK#", oDBClasses.feldreadMySQL("Mitgliederliste", "KontaktID", MainForm1.KontaktNr, "Arbeitskreis"))
                If MainForm1.Personal Then
                    ReplaceAllMatches("#EINTRITT#", Strings.Left(oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", MainForm1.KontaktNr, "Eintrittsdatum"), 10))
                    ReplaceAllMatches("#AUSTRITT#", Strings.Left(oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", MainForm1.KontaktNr, "Austrittsdatum"), 10))
                End If

                ' A non-empty Webseite field is used as the full salutation text and wins over the
                ' title-based wording below.
                If oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite") <> "" Then
                    ReplaceAllMatches("#ANREDETEXT#", (oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Webseite")))
                Else
                    anrede = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Anr_Titel")
                    ' Salutation from Anr_Titel: empty gives the generic greeting, a value
                    ' starting with "Frau" gives "Sehr geehrte", one starting with "Herr" gives
                    ' "Sehr geehrter". The prefix test is case-sensitive, so "Frau Dr." matches
                    ' but any other title leaves #ANREDETEXT# unreplaced.
                    If anrede = "" Then
                        ReplaceAllMatches("#ANREDETEXT#", "Sehr geehrte Damen und Herren")
                    Else
                        If Strings.Left(anrede, 4) = "Frau" Then
                            ReplaceAllMatches("#ANREDETEXT#", "Sehr geehrte " & anrede & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Name"))
                        End If
                        If Strings.Left(anrede, 4) = "Herr" Then
                            ReplaceAllMatches("#ANREDETEXT#", "Sehr geehrter " & anrede & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Name"))
                        End If
                    End If
                    If Strings.Left(anrede, 4) = "Herr" Then
                        ReplaceAllMatches("#ANREDETEXT#", "Sehr geehrter " & anrede & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Name"))
                    End If
                End If
                ' First six characters of the birth date plus characters 7 to 10 of Now; under a
                ' dd.MM.yyyy format this is the birthday's day and month followed by the current
                ' year.
                ReplaceAllMatches("#GEB_DAT#", Strings.Left(oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", MainForm1.KontaktNr, "Geburtsdatum"), 6) & Mid(Now, 7, 4))
                ReplaceAllMatches("#GEBDATUM#", Strings.Left(oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", MainForm1.KontaktNr, "Geburtsdatum"), 10))
                ReplaceAllMatches("#LV#", oDBClasses.feldreadMySQL("Mitgliederliste", "KontaktID", MainForm1.KontaktNr, "Landesverband"))
                ' nuller counts missing address-block lines: no company name (or a company with no
                ' personal name), no Adresse_Zusatz, no Adresse Zusatz2. Each of the three checks
                ' adds at most one, so it ranges from 0 to 3.
                Dim nuller As Integer = 0
                Dim Andresse_Zusatz As String
                Dim Andresse_Zusatz2 As String
                ' Title, first name and last name, used as the second line under a company name.
                Dim NameKontaktListe As String = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Anr_Titel")) & " " & Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Vorname") & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Name"))
                ' Default #NAME# value for private contacts: first and last name without the
                ' title.
                Dim NameFirma As String = Trim(oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Vorname") & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Name"))
                ' With Firma_Zusatz set, #NAME# becomes company plus addition and no personal
                ' name. With only Firma set, it becomes the company alone when there is no
                ' personal name, otherwise the company with the person on a second line.
                If oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma") <> "" Or oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma_Zusatz") <> "" Then
                    If oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma_Zusatz") <> "" Then
                        NameFirma = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma") & vbCrLf & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma_Zusatz")
                    Else
                        If Trim(NameKontaktListe) = "" Then
                            NameFirma = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma")
                            nuller += 1
                        Else
                            NameFirma = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma") & vbCrLf & NameKontaktListe
                        End If
                    End If
                Else
                    nuller += 1
                End If
                ReplaceAllMatches("#NACHNAME#", oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Name"))
                Andresse_Zusatz = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Adresse_Zusatz")
                ' The column name contains a space and is passed exactly as written.
                Andresse_Zusatz2 = oDBClasses.feldreadMySQL("Sonstigedaten", "KontaktID", MainForm1.KontaktNr, "Adresse Zusatz2")
                ' Street plus addition on two lines when the addition exists, otherwise the street
                ' alone; Zusatz2 is then added as a further line if present.
                If Andresse_Zusatz <> "" Then
                    Andresse_Zusatz = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Adresse") & vbCrLf & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Adresse_Zusatz")
                Else
                    nuller += 1
                    Andresse_Zusatz = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Adresse")
                End If
                If Andresse_Zusatz2 <> "" Then
                    Andresse_Zusatz = Andresse_Zusatz & vbCrLf & Andresse_Zusatz2
                Else
                    nuller += 1
                    Andresse_Zusatz = Andresse_Zusatz
                End If
                vc11 = ""
                ' Each missing line becomes one " " + CRLF in front of the title. Example: no
                ' company, no Adresse_Zusatz, Zusatz2 set gives nuller 2, so two padding lines.
                If nuller = 1 Then vc11 = " " & vbCrLf
                If nuller = 2 Then vc11 = " " & vbCrLf & " " & vbCrLf
                If nuller = 3 Then vc11 = " " & vbCrLf & " " & vbCrLf & " " & vbCrLf
                ' For company contacts the title gets no line of its own; only the padding and a
                ' space are inserted.
                If oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma") <> "" Or oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma_Zusatz") <> "" Then
                    ReplaceAllMatches("#ANREDE_TITEL#", vc11 & " ")
                Else
                    ReplaceAllMatches("#ANREDE_TITEL#", vc11 & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Anr_Titel"))
                End If
                ReplaceAllMatches("#NAME#", NameFirma)
                ReplaceAllMatches("#ADRESSE#", Trim(Andresse_Zusatz))
                ReplaceAllMatches("#ORT#", oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Ort"))
                ReplaceAllMatches("#LAND#", oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Land"))
                ReplaceAllMatches("#PLZ#", oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "PLZ"))
                'Kunden-Vorlagen
                ReplaceAllMatches("#ANREDE_TITEL_NAME#", oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Anr_Titel") & " " & NameFirma)
                ReplaceAllMatches("#ANREDE_TITEL_NACHNAME#", oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Anr_Titel") & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Name"))
                ' CDbl and Format follow the current culture; under German settings a Betrag of
                ' 1234.5 becomes "1.234,50 Euro". A Betrag that is empty or not numeric makes CDbl
                ' throw.
                If MainForm1.SpendenNr <> "" Then
                    ReplaceAllMatches("#SPENDE#", Format(CDbl(oDBClasses.feldreadMySQL("Spenden", "id", MainForm1.SpendenNr, "Betrag")), "##,##0.00") & " Euro")
                    ReplaceAllMatches("#TAGZUWENDUNG#", Strings.Left(oDBClasses.feldreadMySQL("Spenden", "id", MainForm1.SpendenNr, "Tag_der_Zuwendung"), 10))
                    ReplaceAllMatches("#SPENDEINWORTEN#", oDBClasses.feldreadMySQL("Spenden", "id", MainForm1.SpendenNr, "Betrag_in_Worten"))
                End If
                ' When an end date exists the event date reads "Beginn - Ende", otherwise just
                ' Beginn.
                Dim VaBisDatum As String = oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "KontaktID", MainForm1.KontaktNr, "Ende")
                If VaBisDatum <> "" Then
                    ReplaceAllMatches("#VADATUM#", oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "KontaktID", MainForm1.KontaktNr, "Beginn") & " - " & VaBisDatum)
                Else
                    ReplaceAllMatches("#VADATUM#", oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "KontaktID", MainForm1.KontaktNr, "Beginn"))
                End If
                ' The event name read for the contact is trimmed, its backslashes and single
                ' quotes are doubled, and it is wrapped in quotes to serve as a MySQL string
                ' literal for the Ort lookup, e.g. a'b becomes 'a''b'.
                ReplaceAllMatches("#VANAME#", oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "KontaktID", MainForm1.KontaktNr, "Veranstaltung") & " in " & oDBClasses.feldreadMySQL("Veranstaltungen", "Veranstaltung", "'" & Replace(Replace(Trim(oDBClasses.feldreadMySQL("Veranstaltungsteilnehmerabfrage", "KontaktID", MainForm1.KontaktNr, "Veranstaltung")), "\", "\\"), "'", "''") & "'", "Ort"))
                ReplaceAllMatches("#VORNAME#", oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Vorname"))
            End If
        End If

        ' A JPG with the same path as the document, found by upper-casing the path and swapping
        ' the extension, is laid over the page; Windows paths ignore case, so
        ' C:\Vorlagen\Brief.docx finds C:\VORLAGEN\BRIEF.JPG.
        If MainForm1.docpath <> "" Then
            If File.Exists(Replace(UCase(MainForm1.docpath), ".DOCX", ".JPG")) Then
                Dim floatingimageBlock As FloatingImageBlock = CreateFloatingImageBlock(MainForm1.docpath)
                ' The block goes in at the editor's current caret position.
                RadRichTextEditor1.InsertInline(floatingimageBlock)
                RadRichTextEditor1.LayoutMode = DocumentLayoutMode.Paged
            End If
        End If
' Target of the GoTo for an empty template choice; the layout settings below apply in every case.
Ansicht:
        RadRichTextEditor1.Document.LayoutMode = DocumentLayoutMode.Paged
        ' The zoom and form width depend on the configured license alias: 1.25 and 1200 pixels
        ' normally, 2.0 and 1650 for the one alias value compared here.
        If Trim(UCase(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt"))) <> "ZFPF" Then
            RadRichTextEditor1.ScaleFactor = New SizeF(1.25F, 1.25F)
            Me.Width = 1200
        Else
            RadRichTextEditor1.ScaleFactor = New SizeF(2.0F, 2.0F)
            Me.Width = 1650
        End If
        RichTextEditorRibbonBar1.ShowLayoutModeButton = False

        Me.Cursor = Cursors.Default
        Me.Focus()
    End Sub
    ''' <summary>
    ''' Builds a page-sized image that sits behind the text, loaded from the JPG that matches the
    ''' DOCX path; the caller has already checked that the file exists.
    ''' </summary>
    Private Function CreateFloatingImageBlock(ByVal fdatei As String) As FloatingImageBlock
        fdatei = Replace(UCase(fdatei), ".DOCX", ".JPG")
        Dim stream As Stream = New MemoryStream(File.ReadAllBytes(fdatei))
        ' Sized to the section's default page width and height so the image covers a full page.
        Dim containedSize As New Telerik.WinControls.RichTextEditor.UI.Size(RadRichTextEditor1.Document.SectionDefaultPageSize.Width, RadRichTextEditor1.Document.SectionDefaultPageSize.Height)
        Dim imageInline As New ImageInline(stream, containedSize, "jpg")
        Dim floatingImageBlock As New FloatingImageBlock()
        floatingImageBlock.ImageInline = imageInline
        floatingImageBlock.WrappingStyle = Telerik.WinForms.Documents.Model.WrappingStyle.BehindText
        ' Offset 120 units horizontally from the margin.
        floatingImageBlock.HorizontalPosition = New FloatingBlockHorizontalPosition(Telerik.WinForms.Documents.Model.FloatingBlocks.HorizontalRelativeFrom.Margin, 120)
        Return floatingImageBlock
    End Function
    ''' <summary>
    ''' Writes the editor's current document as DOCX over the file at MainForm1.docpath.
    ''' </summary>
    Private Sub Export()
        Dim importFormat As New Telerik.WinForms.Documents.FormatProviders.OpenXml.Docx.DocxFormatProvider
        Using output As Stream = System.IO.File.OpenWrite(MainForm1.docpath)
            Dim document__1 As Telerik.WinForms.Documents.Model.RadDocument = RadRichTextEditor1.Document
            importFormat.Export(document__1, output)
        End Using
    End Sub
    ''' <summary>
    ''' Builds a multi-range selection over every occurrence of the text without changing the
    ''' document.
    ''' </summary>
    Private Sub SelectAllMatches(toSearch As String)

        Me.RadRichTextEditor1.Document.Selection.Clear()
        Dim search As New DocumentTextSearch(Me.RadRichTextEditor1.Document)
        For Each result As TextRange In search.FindAll(toSearch)
            Me.RadRichTextEditor1.Document.Selection.AddSelectionStart(result.StartPosition)
            Me.RadRichTextEditor1.Document.Selection.AddSelectionEnd(result.EndPosition)
        Next

    End Sub

    ''' <summary>
    ''' Print preview of the editor content; the overflow buttons on the first two strips of the
    ''' toolbar are hidden.
    ''' </summary>
    Private Sub RibbonTab3_Click(sender As Object, e As EventArgs) Handles RibbonTab3.Click
        Dim doc As New RadPrintDocument()
        doc.AssociatedObject = RadRichTextEditor1
        Dim printPreviewDialog As New RadPrintPreviewDialog(doc)
        printPreviewDialog.ToolCommandBar.Rows(0).Strips(0).OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        printPreviewDialog.ToolCommandBar.Rows(0).Strips(1).OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        printPreviewDialog.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Replaces every occurrence of toSearch in the editor's current document, so it only works
    ''' after a document has been imported.
    ''' </summary>
    Private Sub ReplaceAllMatches(ByVal toSearch As String, ByVal toReplaceWith As String)

        ' Prepare for the replace operation by deleting selection.
        Me.RadRichTextEditor1.Document.Selection.Clear()
        Dim search As New DocumentTextSearch(Me.RadRichTextEditor1.Document)

        Dim results As New List(Of TextRange)

        For Each result As TextRange In search.FindAll(toSearch)
            ' Passing True creates positions that track document changes, so ranges after the
            ' first one still point at the right text once earlier insertions shift the content.
            ' All matches are collected before any edit so that editing does not interfere with
            ' the search.
            Dim correctedRange As New TextRange(New DocumentPosition(result.StartPosition, True), New DocumentPosition(result.EndPosition, True))
            results.Add(correctedRange)
        Next

        For Each result As TextRange In results
            Me.RadRichTextEditor1.Document.Selection.AddSelectionStart(result.StartPosition)
            Me.RadRichTextEditor1.Document.Selection.AddSelectionEnd(result.EndPosition)
            ' Insert replaces the selected match with the new text.
            Me.RadRichTextEditor1.Insert(toReplaceWith)
            ' Releases the tracking positions so they stop following later edits.
            result.StartPosition.Dispose()
            result.EndPosition.Dispose()
        Next

    End Sub

    Private Sub RibbonTab1_Click(sender As Object, e As EventArgs) Handles RibbonTab1.Click
        HilfeTextverarbeitung.Show()
    End Sub

    Private Sub WordForm1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the edited document. File mode, or docdigital without a contact, goes through a save
    ''' dialog into the contact's attachment folder; docdigital with a contact writes to the local
    ''' temp folder and registers both files in the archive. Each path gives a time-stamped DOCX
    ''' plus a PDF.
    ''' </summary>
    Private Sub RibbonTab2_Click(sender As Object, e As EventArgs) Handles RibbonTab2.Click
        Dim importFormat As New Telerik.WinForms.Documents.FormatProviders.OpenXml.Docx.DocxFormatProvider
        Dim SaveFileDialog1 As New SaveFileDialog
        Dim linkdat As String = MainForm1.docpath
        Dim MyPathOnly As String = ""
        Dim Uhrzeit As String
        ' Culture-formatted Now with spaces turned into underscores, dots and colons removed and
        ' slashes turned into underscores; under a dd.MM.yyyy HH:mm:ss culture it takes the form
        ' ddMMyyyy_HHmmss.
        Dim YearMonthDay As String = Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "_")
        Dim MySplit As Object
        If linkdat <> "" Then 'dann Dateipfad splitten
            ' A trailing backslash is added so the file name is the second-to-last split element:
            ' "C:\V\Brief.DOCX\" gives "Brief.DOCX", then "Brief" and finally "Brief.docx". The
            ' ".DOCX" and ".docx" forms are removed before ".doc", so no stray "x" is left.
            linkdat = linkdat & "\"
            MySplit = linkdat.Split("\"c, "/"c)
            MyPathOnly = Replace(Replace(Replace(Replace(MySplit(MySplit.length - 2), ".DOCX", ""), ".docx", ""), ".doc", ""), ".DOC", "") & ".docx"
        End If
        Uhrzeit = ""
        If Not MainForm1.docdigital Then
            ' Comparing a String with Nothing treats Nothing as "", so an empty contact number
            ' also takes the Else branch.
            If MainForm1.KontaktNr <> Nothing Then  ' Kunden-Filter holen,,
                Uhrzeit = Trim(MainForm1.KontaktNr.ToString)
                ' The contact number (held in Uhrzeit) becomes a subfolder of the attachment
                ' folder.
                If Not Directory.Exists(anlagenpath & Trim(MainForm1.KontaktNr.ToString)) Then
                    Directory.CreateDirectory(anlagenpath & Uhrzeit)
                End If
            Else
                If Not Directory.Exists(anlagenpath) Then
                    Directory.CreateDirectory(anlagenpath)
                End If
            End If
        Else
            ' Is Nothing checks only the reference, so an empty contact number enters here and
            ' leaves Uhrzeit as "", which sends the save through the dialog below.
            If Not (MainForm1.KontaktNr Is Nothing) Then  ' Kunden-Filter holen,,
                Uhrzeit = Trim(MainForm1.KontaktNr.ToString)
            End If
            anlagenpath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Kontaktlink8'", "docpath")
            If anlagenpath = "" Then anlagenpath = MainForm1.vorlagenpath
            If Not Directory.Exists(anlagenpath) Then
                Directory.CreateDirectory(anlagenpath)
            End If
        End If

        ' Dialog path for file mode, or for docdigital when there is no contact; docdigital with a
        ' contact goes to the archive branch.
        If Not (MainForm1.docdigital) Or (MainForm1.docdigital And Uhrzeit = "") Then ' in den Kontakt Anlagen / nur aus Vorlagen
            SaveFileDialog1.Filter = "Alle Dateien(*.docx)|*.docx"
            SaveFileDialog1.FileName = MyPathOnly
            SaveFileDialog1.InitialDirectory = anlagenpath & Uhrzeit
            Me.Cursor = Cursors.WaitCursor
            Dim bDialogResult As DialogResult = SaveFileDialog1.ShowDialog()
            If bDialogResult = System.Windows.Forms.DialogResult.OK Then
                fileName = SaveFileDialog1.FileName
                ' A case-insensitive replace adds the timestamp, e.g. "Brief.DOCX" becomes
                ' "Brief_<stamp>.docx".
                fileName = Replace(fileName, ".docx", "_" & YearMonthDay & ".docx", Compare:=CompareMethod.Text)
                Using output As Stream = System.IO.File.OpenWrite(fileName)
                    Dim document__1 As Telerik.WinForms.Documents.Model.RadDocument = RadRichTextEditor1.Document
                    importFormat.Export(document__1, output)
                End Using
                Dim TextverarbeitungLayoutbox As Telerik.WinForms.Documents.Layout.SectionLayoutBox
                ' The last child of the document layout box is the final section, and its
                ' PageNumber is used as the page count.
                TextverarbeitungLayoutbox = CType(CType(RadRichTextEditor1.Document.DocumentLayoutBox, Telerik.WinForms.Documents.Layout.LayoutBox).ChildLayoutBoxes.Last, Telerik.WinForms.Documents.Layout.SectionLayoutBox)
                Dim pageCount As Integer = TextverarbeitungLayoutbox.PageNumber
                ' Above three pages the Telerik flow DOCX and PDF providers convert with a
                ' 10-second limit each way; otherwise Spire.Doc converts. In both cases the DOCX
                ' stays next to the PDF.
                If pageCount > 3 Then ' und in PDF umwandeln
                    Dim doc As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
                    Using input As Stream = System.IO.File.OpenRead(fileName)
                        Dim importFormat_Word As New Telerik.Windows.Documents.Flow.FormatProviders.Docx.DocxFormatProvider()
                        doc = importFormat_Word.Import(input, TimeSpan.FromSeconds(10))
                    End Using
                    Dim exportFormat_Pdf As New Telerik.Windows.Documents.Flow.FormatProviders.Pdf.PdfFormatProvider()
                    ' The PDF name swaps ".docx" for "_<login>.pdf", e.g. Brief_<stamp>.docx
                    ' becomes Brief_<stamp>_<login>.pdf.
                    fileName = Replace(fileName, ".docx", "_" & MainForm1.Loginname & ".pdf", Compare:=CompareMethod.Text)
                    Using output As Stream = System.IO.File.OpenWrite(fileName)
                        exportFormat_Pdf.Export(doc, output, TimeSpan.FromSeconds(10))
                    End Using
                Else
                    Dim document As Spire.Doc.Document = New Spire.Doc.Document()
                    document.LoadFromFile(fileName)
                    fileName = Replace(fileName, ".docx", "_" & MainForm1.Loginname & ".pdf", Compare:=CompareMethod.Text)
                    document.SaveToFile(fileName, Spire.Doc.FileFormat.PDF)
                End If
                ' Shows the contact number held in Uhrzeit, which is empty when no contact was
                ' set.
                RadMessageBox.Show("Dokument beim Kontakt " & Uhrzeit & " unter 'Anlagen' gespeichert", "Information")
                Me.Cursor = Cursors.Default
            End If

            ' The cursor is also reset when the dialog is cancelled.
            Me.Cursor = Cursors.Default
        Else
            ' The PeldaTec\tmp folder under local application data is not created here; OpenWrite
            ' fails if it is missing.
            fileName = System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\PeldaTec\tmp", MyPathOnly)
            ' This replace is case-sensitive, and MyPathOnly always ends in a lowercase ".docx",
            ' so the timestamp is added before it.
            fileName = Replace(fileName, ".docx", "_" & YearMonthDay & ".docx")
            ' bei Kunde in Archiv speichern
            Using output As Stream = System.IO.File.OpenWrite(fileName)
                Dim document__1 As Telerik.WinForms.Documents.Model.RadDocument = RadRichTextEditor1.Document
                importFormat.Export(document__1, output)
            End Using
            linkdat = fileName
            ' Only the file name part is passed to the archive, together with the full path.
            MySplit = linkdat.Split("\"c, "/"c)
            MyPathOnly = MySplit(MySplit.length - 1)
            oDBClasses.AddDoc2ArchivSave(Trim(Uhrzeit), MyPathOnly, fileName, True)
            Dim TextverarbeitungLayoutbox As Telerik.WinForms.Documents.Layout.SectionLayoutBox
            TextverarbeitungLayoutbox = CType(CType(RadRichTextEditor1.Document.DocumentLayoutBox, Telerik.WinForms.Documents.Layout.LayoutBox).ChildLayoutBoxes.Last, Telerik.WinForms.Documents.Layout.SectionLayoutBox)
            Dim pageCount As Integer = TextverarbeitungLayoutbox.PageNumber
            ' The same page-count rule as the dialog branch picks the PDF converter.
            If pageCount > 3 Then
                Dim doc As Telerik.Windows.Documents.Flow.Model.RadFlowDocument
                Using input As Stream = System.IO.File.OpenRead(fileName)
                    Dim importFormat_Word As New Telerik.Windows.Documents.Flow.FormatProviders.Docx.DocxFormatProvider()
                    doc = importFormat_Word.Import(input, TimeSpan.FromSeconds(10))
                End Using
                Dim exportFormat_Pdf As New Telerik.Windows.Documents.Flow.FormatProviders.Pdf.PdfFormatProvider()
                fileName = Replace(fileName, ".docx", "_" & MainForm1.Loginname & ".pdf")
                Using output As Stream = System.IO.File.OpenWrite(fileName)
                    exportFormat_Pdf.Export(doc, output, TimeSpan.FromSeconds(10))
                End Using
            Else
                Dim document As Spire.Doc.Document = New Spire.Doc.Document()
                document.LoadFromFile(fileName)
                fileName = Replace(fileName, ".docx", "_" & MainForm1.Loginname & ".pdf")
                document.SaveToFile(fileName, Spire.Doc.FileFormat.PDF)
            End If
            linkdat = fileName
            MySplit = linkdat.Split("\"c, "/"c)
            MyPathOnly = MySplit(MySplit.length - 1)
            ' Registers the PDF as a second archive entry after the DOCX.
            oDBClasses.AddDoc2ArchivSave(Trim(Uhrzeit), MyPathOnly, fileName, True)
            RadMessageBox.Show("Dokument beim Kontakt " & Uhrzeit & " unter 'Anlagen' gespeichert", "Information")
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Resets any wait cursor left over from loading or saving whenever the form regains focus.
    ''' </summary>
    Private Sub WordForm1_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        Me.Cursor = Cursors.Default
    End Sub
End Class
