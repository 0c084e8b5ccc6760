' Searches every file under a chosen folder for a search text and lets the user open the files
' that contain it. The search button gets the folder tree through getAllFiles and
' getSubDirectories. It then imports each PDF, Word or text file with the Telerik document
' providers and writes the paths that contain the term into a table bound to RadGridView2. The
' loop checks the Sstop field, which the stop button sets, and pumps the message queue after each
' file so that the click can get through. Clicking a row's "Anzeige" command cell searches a PDF
' hit again, marks each match and shows the marked copy in the PDF viewer; other files are passed
' to the operating system.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data
Imports Telerik.WinControls.UI.Docking
Imports Telerik.WinControls.UI.Export
Imports Telerik.WinControls.FileDialogs
Imports System.IO
Imports System.Collections.ObjectModel
Imports Telerik.Windows.Documents.Fixed.Model
Imports Telerik.Windows.Documents.Fixed.FormatProviders.Pdf
Imports Telerik.Windows.Documents.Fixed.Search
Imports Telerik.Windows.Documents.Fixed.Model.Editing
Imports Telerik.Windows.Documents.Fixed.Model.Objects
Imports Telerik.Windows.Documents.Flow.FormatProviders.Docx
Imports Telerik.Windows.Documents.Flow.FormatProviders.Txt
Imports Telerik.Windows.Documents.Flow.Model
Imports Telerik.Windows.Documents.Flow.Model.Editing
Imports Telerik.Windows.Documents.Flow.Model.Styles

Public Class Form1
    Dim vorlagenpath As String
    Dim delfilename As String
    Dim scanpath As String
    Dim anlagenpath_root As String
    Dim FileErg As String
    Dim recognizedOCRText, recognizedOCRText1 As String

    Dim ordnerdatum As String
    Dim docid As String
    Dim docgruppe As String
    Dim fname1 As String
    Dim IsAdmin As String
    Dim nodeDirInfo As DirectoryInfo
    Dim filePath As String
    Dim Servername1 As String
    Dim path1 As String
    Dim error_text1 As String
    Dim LocalTestFolder As String
    Dim oDBClasses As New DBClasses
    ''' <summary>
    ''' Public fields that code outside the form can read. The constructor copies DBArchivName and
    ''' Port from LoginForm1 and sets Servername to an empty string.
    ''' </summary>
    Public Servername As String
    Public Loginname As String
    Public User As String
    Public DBArchivName As String
    Public Port As String
    ''' <summary>
    ''' Sstop is the stop flag shared by the stop button and the search loop: 0 lets the scan run
    ''' and 1 ends it before the next file. kk2 counts finished searches, which keeps the grid's
    ''' command column from being added more than once.
    ''' </summary>
    Dim k, kk, kk2, ficount, Sstop As Integer
    Dim currentFilePath1 As String
    ''' <summary>
    ''' Holds the upper-cased search text with its runs of spaces collapsed; each search sets it
    ''' again.
    ''' </summary>
    Dim findstring As String
    ''' <summary>
    ''' A plain pair of an integer Id and a text Description, which the constructor sets together.
    ''' </summary>
    Public Class Item
        Public Property Id As Integer

        Public Property Description As String

        Public Sub New(ByVal id As Integer, ByVal description As String)
            Me.Id = id
            Me.Description = description
        End Sub
    End Class
    ''' <summary>
    ''' Kinds of tree entries with fixed integer values: 0 for drives, 1 for folders and 2 for
    ''' files.
    ''' </summary>
    Private Enum ItemType
        Drive = 0
        Folder = 1
        File = 2
    End Enum

    ''' <summary>
    ''' Paints header cells and group-row content cells light gray and leaves every other cell
    ''' unchanged.
    ''' </summary>
    Private Sub RadGridView1_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs)

        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If
    End Sub
    ''' <summary>
    ''' Only raises the stop flag. The running search sees it because it calls Application.DoEvents
    ''' after each file, which lets this click be handled while the loop runs.
    ''' </summary>
    Private Sub RadButton3_Click_1(sender As Object, e As EventArgs) Handles RadButton3.Click
        Sstop = 1
    End Sub

    ''' <summary>
    ''' Returns every file path under StartPath: the start folder's own files first, then those of
    ''' each subfolder in the order getSubDirectories builds. For C:\A holding B, which holds C, the
    ''' folders are read as C:\A, C:\A\B, C:\A\B\C. A folder that cannot be listed raises an
    ''' exception that ends the whole listing, and the caller reports it.
    ''' </summary>
    Private Function getAllFiles(ByVal StartPath As String) As List(Of String)
        Dim allFiles As New List(Of String) 'Erstelle eine Liste vom Typ String
        Dim allCompleteFiles As New List(Of String) 'Erstelle eine Liste vom Typ String
        allFiles.Add(StartPath) 'Füge den aktuellen Ordner der Liste hinzu 
        getSubDirectories(StartPath, allFiles) ' Speicher alle Unterordner in die Liste "AllFiles"

        For Each Dir As String In allFiles ' Gehe alle Ordner durch (StartPath und seine Unterordner
            For Each File As String In Directory.GetFiles(Dir) ' Hole dir alle Dateien aus einem Ordner 
                allCompleteFiles.Add(File) ' und speichere sie in die Liste "allFiles"
            Next
        Next

        Return allCompleteFiles
    End Function
    ''' <summary>
    ''' Adds each subfolder to the list before recursing into it, so a parent always comes before
    ''' its children. The list passed in is filled in place.
    ''' </summary>
    Private Sub getSubDirectories(ByVal StartPath As String, ByRef folders As List(Of String))

        For Each Dir As String In Directory.GetDirectories(StartPath)
            folders.Add(Dir)
            getSubDirectories(Dir, folders)
        Next

    End Sub
    ''' <summary>
    ''' Runs the folder search: it lists the files, resets the grid, progress bar and labels, tests
    ''' each file by its extension, and then fills the result table with the hits in the order they
    ''' were found.
    ''' </summary>
    Private Sub RadButton6_Click(sender As Object, e As EventArgs) Handles RadButton6.Click
        Dim provider3 As New PdfFormatProvider
        Dim provider2 As New DocxFormatProvider
        Dim provider As New TxtFormatProvider
        ' Hits are stored from index 1. The array is resized to the file count before the scan,
        ' so every hit fits.
        Dim dateiname(1000) As String
        Dim ii, icount, jj As Integer
        Dim dname As String
        Dim style As RadFlowDocument
        Dim editor As RadFlowDocumentEditor
        Dim result3 As ReadOnlyCollection(Of Telerik.Windows.Documents.Flow.TextSearch.FindResult)

        Dim allFiles As New List(Of String)

        Try
            allFiles = getAllFiles(RadTextBox1.Text)
        Catch ex As Exception
            RadMessageBox.Show(Me, ex.ToString, "Fehler")
            Exit Sub
        End Try
        ReDim dateiname(allFiles.Count)

        ' The empty-term check runs after the folder listing, so a bad start folder is reported
        ' even when no term was typed.
        If RadTextBox5.Text = "" Then
            RadMessageBox.Show(Me, "Bitte Suchbegriff(e) eingeben!", "Fehler")
            Exit Sub
        End If

        RadLabel17.Text = "Suchergebnis im Ordner - 0 Datei(en)"
        RadLabel17.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ii = 0
        jj = 0
        dname = ""
        Sstop = 0

        ' The maximum is the file count, so each processed file moves the bar one step.
        ProgressBar2.Minimum = 0
        ProgressBar2.Maximum = allFiles.Count
        ProgressBar2.Step = 1
        ProgressBar2.Value1 = 0
        ProgressBar2.Refresh()
        Application.DoEvents()

        RadLabel11.Text = "0 Datei(en) von " & allFiles.Count & " verarbeitet"
        RadLabel11.Refresh()


        Dim findwords As Object

        ' Id holds the zero-based hit number and Dateiname the full path; the command column reads
        ' the path from Dateiname.
        Dim table = New System.Data.DataTable()
        table.Columns.Add("Id", GetType(Integer))
        table.Columns.Add("Dateiname", GetType(String))


        ' Binding the empty table first clears the previous results while the scan runs.
        RadGridView2.DataSource = table
        RadGridView2.Refresh()

        Try
            ' Runs of four, three and two spaces are each replaced by one, so five spaces become
            ' two after the first pass and one after the last: "A     B" gives "A B".
            findstring = Replace(Replace(Replace(UCase(RadTextBox5.Text), "    ", " "), "   ", " "), "  ", " ")
            ' A space is added before splitting, so "foo bar" yields FOO, BAR and a final empty
            ' element.
            findwords = Split(UCase(RadTextBox5.Text) + " ", " ")

            For Each strfile In allFiles
                ' A stop ends the loop; hits found so far are still listed.
                If Sstop = 1 Then
                    Exit For
                End If
                If strfile = "Thumbs.db" Then
                    GoTo ThumbsDBSkip
                End If

                ' A file that cannot be read is skipped and the scan goes on.
                Try
                ' The PDF test comes first, so a path that contains ".pdf" anywhere takes this
                ' branch whatever else it contains.
                If InStr(UCase(strfile), ".PDF") > 0 Then
                    ' The whole file is read into memory and imported with a 60-second limit; a
                    ' timeout or an import error goes to the per-file Catch.
                    Dim document As Telerik.Windows.Documents.Fixed.Model.RadFixedDocument = provider3.Import(System.IO.File.ReadAllBytes(strfile), TimeSpan.FromSeconds(60))
                    Dim Text1 As TextSearch = New TextSearch(document)
                    ' The raw text box value is searched as one phrase, not as the split words. A
                    ' file counts as one hit however many matches it has.
                    Dim matches = Text1.FindAll(RadTextBox5.Text, Telerik.Windows.Documents.Fixed.Search.TextSearchOptions.Default)
                    If matches.Count > 0 Then

                        ii = ii + 1
                        dateiname(ii) = strfile
                    End If
                Else
                    ' ".doc" also matches ".docx", and these tests match the text anywhere in the
                    ' path, in any case.
                    If InStr(UCase(strfile), ".DOC") > 0 Then
                        Dim document2 As RadFlowDocument = provider2.Import(System.IO.File.ReadAllBytes(strfile), TimeSpan.FromSeconds(60))
                        editor = New RadFlowDocumentEditor(document2)
                        ' The two False arguments turn off case matching and whole-word matching,
                        ' so "Vertrag" also finds "VERTRAGSENDE".
                        result3 = editor.FindAll(RadTextBox5.Text, False, False)
                        If result3.Count > 0 Then

                            ii = ii + 1
                            dateiname(ii) = strfile
                        End If
                    Else
                        If InStr(UCase(strfile), ".TXT") > 0 Then
                            ' Using closes the stream right after the import, before the search
                            ' runs.
                            Using reader As Stream = System.IO.File.OpenRead(strfile)
                                style = provider.Import(reader, TimeSpan.FromSeconds(60))
                            End Using
                            editor = New RadFlowDocumentEditor(style)
                            result3 = editor.FindAll(RadTextBox5.Text, False, False)
                            If result3.Count > 0 Then
                                ii = ii + 1
                                dateiname(ii) = strfile
                            End If
                        End If
                    End If

                End If
                Catch exDatei As Exception
                End Try

                ' Reached for every file that is not skipped, whether or not it matched and also
                ' after a file failed to import.
                jj = jj + 1
                ProgressBar2.Value1 = jj
                ProgressBar2.Refresh()
                RadLabel11.Text = CStr(jj) & " Datei(en) von " & allFiles.Count & " verarbeitet"
                RadLabel11.Refresh()
                ' DoEvents repaints the form and lets a stop click set Sstop before the next file
                ' starts.
                Application.DoEvents()

ThumbsDBSkip:
            Next

            ' Hits were stored from index 1, so the row Id ix - 1 numbers them from 0. With no
            ' hits ii is 0 and no rows are added.
            For ix As Integer = 1 To ii
                table.Rows.Add(ix - 1, dateiname(ix))
            Next

        Catch ex As Exception
            RadMessageBox.Show(Me, ex.ToString, "Fehler")
            Me.Cursor = Cursors.Default
        End Try

        RadGridView2.DataSource = table
        RadGridView2.Refresh()

        ' Only the first search adds the command column. kk2 rises after every search, so later
        ' runs keep the column that is already there.
        If kk2 = 0 Then
            Dim commandColumn As GridViewCommandColumn = New GridViewCommandColumn()
            commandColumn.Name = "CommandColumn2_1"
            commandColumn.UseDefaultText = True
            commandColumn.DefaultText = ""

            ' The button image is loaded from the images folder beside the executable.
            commandColumn.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/images/document_orientation_portrait.png")
            commandColumn.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            commandColumn.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
            ' FieldName links each button to its row's path, which the click handler receives as
            ' e.Value.
            commandColumn.FieldName = "Dateiname"
            commandColumn.HeaderText = "Anzeige"
            commandColumn.Width = 50

            RadGridView2.MasterTemplate.Columns.Add(commandColumn)
        End If

        ' Hides the zero-based Id column; the rows stay in the order the hits were found.
        RadGridView2.Columns(0).IsVisible = False
        RadGridView2.Refresh()
        kk2 = kk2 + 1

        RadLabel17.Text = "Suchergebnis im Ordner - " & Trim(CStr(ii)) & " Datei(en)"
        RadLabel17.Refresh()

ENDE2:
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Builds a folder tree below nodeToAddTo: each folder becomes a node whose Tag holds its
    ''' DirectoryInfo. The node's subfolders are added by recursion before the node itself is
    ''' attached, so a branch is complete when it appears. A folder that cannot be listed raises an
    ''' exception from GetDirectories.
    ''' </summary>
    Private Sub GetDirectories(ByVal subDirs() As DirectoryInfo, ByVal nodeToAddTo As TreeNode)

        Dim aNode As System.Windows.Forms.TreeNode
        Dim subSubDirs As DirectoryInfo()
        Dim subDir As DirectoryInfo
        For Each subDir In subDirs

            aNode = New System.Windows.Forms.TreeNode(subDir.Name, 0, 0)
            aNode.Tag = subDir
            aNode.ImageKey = "folder"
            subSubDirs = subDir.GetDirectories()
            If subSubDirs.Length <> 0 Then
                GetDirectories(subSubDirs, aNode)
            End If

            aNode.NodeFont = New Font("Segoe UI", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            nodeToAddTo.Nodes.Add(aNode)
        Next subDir

    End Sub
    ''' <summary>
    ''' Switches the Telerik grid, time picker, dialog, filter, calendar, picture box and PDF viewer
    ''' texts to German, and rounds several controls' corners. It also resets the counters and the
    ''' year and month bounds, and fills the start folder and database settings from MainForm1 and
    ''' LoginForm1.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Telerik.WinControls.Localization.LocalizationProvider(Of Telerik.WinControls.UI.Localization.RadGridLocalizationProvider).CurrentProvider =
            New GermanLocalizations.GermanRadGridLocalizationProvider()
        ' CurrentProvider is static, so the German texts apply to every control of these kinds in
        ' the process, not only to this form.
        Telerik.WinControls.Localization.LocalizationProvider(Of RadTimePickerLocalizationProvider).CurrentProvider =
        New GermanLocalizations.GermanTimePickerLocalizationProvider()
        Telerik.WinControls.Localization.LocalizationProvider(Of FileDialogsLocalizationProvider).CurrentProvider =
        New GermanLocalizations.GermanFileDialogsLocalizationProvider()
        Telerik.WinControls.Localization.LocalizationProvider(Of PrintDialogsLocalizationProvider).CurrentProvider =
        New GermanLocalizations.GermanPrintDialogsLocalizationProvider()
        Telerik.WinControls.Localization.LocalizationProvider(Of DataFilterLocalizationProvider).CurrentProvider =
        New GermanLocalizations.GermanDataFilterLocalizationProvider()
        Telerik.WinControls.Localization.LocalizationProvider(Of CalendarLocalizationProvider).CurrentProvider =
        New GermanLocalizations.GermanCalendarLocalizationProvider()
        Telerik.WinControls.Localization.LocalizationProvider(Of RadPictureBoxLocalizationProvider).CurrentProvider =
        New GermanLocalizations.GermanPictureBoxLocalizationProvider()
        Telerik.WinControls.Localization.LocalizationProvider(Of Telerik.WinControls.UI.Localization.PdfViewerLocalizationProvider).CurrentProvider =
        New GermanLocalizations.GermanLocalizationProvider()

        RadButton6.ButtonElement.Shape = New RoundRectShape(5)
        RadTextBox1.TextBoxElement.Shape = New RoundRectShape(5)
        RadTextBox5.TextBoxElement.Shape = New RoundRectShape(5)

        RadGridView2.RootElement.Shape = New RoundRectShape(5)
        RadGridView2.RootElement.ApplyShapeToControl = True


        RadPdfViewer2.RootElement.Shape = New RoundRectShape(5)
        RadPdfViewer2.RootElement.ApplyShapeToControl = True

        RadPdfViewerNavigator2.RootElement.Shape = New RoundRectShape(5)
        RadPdfViewerNavigator2.RootElement.ApplyShapeToControl = True

        ProgressBar2.RootElement.Shape = New RoundRectShape(5)
        ProgressBar2.RootElement.ApplyShapeToControl = True

        Me.BackColor = Color.FromArgb(242, 226, 214)

        ' The counters and Sstop start at 0, so the first search adds the command column and is
        ' not stopped at once.
        k = 0
        kk = 0
        kk2 = 0
        jahrstart = "0000"
        jahrende = "0000"
        monstart = "00"
        monende = "00"
        Sstop = 0

        Dim logstext_ As String
        logstext_ = ""

        ' The two values are joined with no separator, so the start folder is anlagenpath followed
        ' directly by KontaktNr.
        RadTextBox1.Text = MainForm1.anlagenpath & MainForm1.KontaktNr

        vorlagenpath = LoginForm1.Scanordner
        DBArchivName = LoginForm1.DBPeldaTecName
        Port = LoginForm1.Port
        Servername1 = ""
        Servername = ""

    End Sub

    ''' <summary>
    ''' Reads the whole file into a byte array. The length is converted to Integer, which throws
    ''' OverflowException for files longer than Integer.MaxValue bytes.
    ''' </summary>
    Private Function getFileBytes(ByVal currentFilePath As String) As Byte()
        Dim fs As New FileStream(currentFilePath, FileMode.Open)
        Dim len As Integer = CType(fs.Length, Integer)
        Dim br As New BinaryReader(fs)
        Dim b As Byte() = br.ReadBytes(len)
        br.Close()
        fs.Close()
        Return b
    End Function

    ''' <summary>
    ''' Handles Closed and disposes the form, which releases its controls once the window is shut.
    ''' </summary>
    Private Sub Form1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Me.Dispose()  ' quitting
    End Sub
    Dim find1 As Boolean
    ''' <summary>
    ''' Declared with upper bound 255, so it has 256 slots, indices 0 to 255.
    ''' </summary>
    Dim files1(255) As String
    Dim jahrstart As String
    Dim jahrende As String
    Dim monstart As String
    Dim monende As String
    Dim fndb As Object

    Dim strSQL1 As String
    Dim DS_Counttext1 As String
    Dim dtCmd2 As New Devart.Data.MySql.MySqlDataAdapter
    Dim dtSet1 As New DataSet
    Dim dataTable1 As New DataTable
    Dim cbldr2 As New Devart.Data.MySql.MySqlCommandBuilder
    Dim oleConn2 As Devart.Data.MySql.MySqlConnection
    Dim bSource As New BindingSource

    Dim strSQL1a As String
    Dim DS_Counttext4 As String
    Dim dtCmd4 As New Devart.Data.MySql.MySqlDataAdapter
    Dim dtSet3 As New DataSet
    Dim dataTable3 As New DataTable
    Dim cbldr4 As New Devart.Data.MySql.MySqlCommandBuilder
    Dim oleConn4 As New Devart.Data.MySql.MySqlConnection
    Dim bSource3 As New BindingSource

    ''' <summary>
    ''' e.Value is the row's Dateiname path, through the command column's FieldName. A PDF is
    ''' searched again with the current text box value, so the marks follow whatever is typed now,
    ''' not the term of the search that found the file.
    ''' </summary>
    Private Sub RadGridView2_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView2.CommandCellClick
        If e.Column.HeaderText = "Anzeige" Then
            Dim strfile As String
            ' Import the PDF document. Additionally, we set a time constraint of one minute.
            strfile = e.Value.ToString
            If InStr(UCase(strfile), ".PDF") > 0 Then
                Dim provider As PdfFormatProvider = New PdfFormatProvider()
                Dim source As RadFixedDocument = provider.Import(System.IO.File.ReadAllBytes(strfile), TimeSpan.FromSeconds(60))

                'Find the search word
                Dim Text1 As TextSearch = New TextSearch(source)

                'Find all matches in the PDF file

                Dim matches = Text1.FindAll(RadTextBox5.Text, Telerik.Windows.Documents.Fixed.Search.TextSearchOptions.Default)

                ' Each match gets its own editor on the page that holds it, so matches on
                ' different pages are marked on their own pages.
                For Each result In matches
                    ' Get the bounding box of the result in the page.
                    Dim bounds As System.Windows.Rect = result.GetWordBoundingRect()

                    ' Get the page on the first rectangle of the match.
                    Dim page As RadFixedPage = result.GetResultPage()

                    ' Create a content editor and draw the bounding box.
                    Dim editor12 As FixedContentEditor = New FixedContentEditor(page, False)
                    ' Sets the height to exactly 1 whatever it was: a box 12 high gives 12 - (12 -
                    ' 1) = 1. The rectangle drawn is therefore a thin bar as wide as the word at
                    ' the box's Y position.
                    bounds.Height = bounds.Height - (bounds.Height - 1.0)
                    editor12.DrawRectangle(bounds)

                Next

                ' Exports the marked document to a fixed file under local application data and
                ' overwrites the previous result; the PeldaTec\tmp folder must already exist, or
                ' the write throws.
                File.WriteAllBytes(String.Concat(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "\PeldaTec\tmp\result.pdf"), provider.Export(source, TimeSpan.FromSeconds(60)))

                RadPdfViewer2.LoadDocument(String.Concat(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "\PeldaTec\tmp\result.pdf"))


                ' Compares the enum's name: a view left at 270 degrees is turned back to 0, and
                ' other angles stay as they are.
                If RadPdfViewer2.RotationAngle.ToString = "Degrees270" Then
                    RadPdfViewer2.Rotate(Telerik.WinControls.UI.RotationAngle.Degrees0)


                End If
            ElseIf Environment.OSVersion.Platform = PlatformID.Unix Then
                ' On Unix the backslashes become slashes and the path is quoted, so xdg-open gets
                ' it as one argument even when it contains spaces.
                System.Diagnostics.Process.Start("xdg-open", Chr(34) & Replace(strfile, "\", "/") & Chr(34))
            Else
                ' On other systems the path itself is passed to Process.Start.
                System.Diagnostics.Process.Start(strfile)
            End If
            Exit Sub
        End If
    End Sub

End Class
