' Windows whose layout the designer code makes, opened as the program opens them.
Imports System.Text
Imports System.Windows.Forms
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

''' <summary>
''' Exercises the full-text search window end to end by filling a temporary folder with text, Word
''' and PDF files and opening the window modally. The test actions then run from a timer tick once
''' the window is visible. ShowFullTextSearch runs those actions and stores any exception they
''' throw. It closes the window so ShowDialog returns, then rethrows the exception as a test
''' failure. WriteDocx and WritePdf build the fixture files with the Open XML SDK and Telerik's
''' format providers. Each test deletes its folder in a Finally block, then asserts on the hit
''' names, label texts and preview captured inside the actions.
''' </summary>
Public Class FormsTests

    ''' <summary>
    ''' Shows the program's Form1 as the personnel view's button does (Form1.ShowDialog()) and, once it
    ''' is up, runs the given steps on it and closes it.
    ''' </summary>
    Private Shared Sub ShowFullTextSearch(steps As Action(Of Form))
        Dim search As Form = DefaultForm("Form1")
        Dim failure As Exception = Nothing
        ' A Windows Forms timer ticks on the UI thread, so the actions only run once ShowDialog's
        ' modal message loop is pumping; any tick before the window is visible does nothing.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                If Not search.Visible Then Return
                ' Stopping first keeps later ticks from starting the actions again while they pump
                ' messages themselves, for example during PerformClick.
                timer.Stop()
                Try
                    steps(search)
                Catch ex As Exception
                    ' The exception is kept rather than thrown, because an exception leaving a
                    ' Tick handler would reach the message loop instead of the test; the Close in
                    ' Finally makes ShowDialog return even after a failure.
                    failure = ex
                Finally
                    search.Close()
                End Try
            End Sub
        timer.Start()
        Try
            search.ShowDialog()
        Finally
            timer.Dispose()
        End Try
        ' Thrown only after the window has closed, with the full inner exception text in the
        ' message.
        If failure IsNot Nothing Then Throw New Xunit.Sdk.XunitException("Volltextsuche: " & failure.ToString())
    End Sub

    Private Shared Sub WriteDocx(path As String, text As String)
        Using word = WordprocessingDocument.Create(path, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
            word.AddMainDocumentPart().Document = New W.Document(New W.Body(New W.Paragraph(New W.Run(New W.Text(text)))))
        End Using
    End Sub

    Private Shared Sub WritePdf(path As String, text As String)
        ' Plain text is imported into a flow document and exported as PDF, each step limited to
        ' ten seconds, so the fixture is a real PDF whose text can be searched.
        Dim flow = New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider().Import(Encoding.UTF8.GetBytes(text), TimeSpan.FromSeconds(10))
        File.WriteAllBytes(path, New Telerik.Windows.Documents.Flow.FormatProviders.Pdf.PdfFormatProvider().Export(flow, TimeSpan.FromSeconds(10)))
    End Sub

    <Fact>
    Public Sub Full_text_search_lists_the_files_of_a_folder_that_hold_the_term_and_previews_a_pdf_hit()
        ' A random eight-character suffix keeps separate runs from sharing a folder.
        Dim folder = Path.Combine(Path.GetTempPath(), "Volltextsuche-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(Path.Combine(folder, "Unterordner"))
        Directory.CreateDirectory(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "PeldaTec", "tmp"))
        File.WriteAllText(Path.Combine(folder, "notiz.txt"), "Die Spendenquittung liegt bei.")
        File.WriteAllText(Path.Combine(folder, "anderes.txt"), "Hier steht nichts davon.")
        ' Placed in a subfolder so that finding it shows the search also descends into subfolders.
        WriteDocx(Path.Combine(folder, "Unterordner", "brief.docx"), "Anbei Ihre Spendenquittung für 2024.")
        WritePdf(Path.Combine(folder, "quittung.pdf"), "Spendenquittung Nr. 17" & vbLf & "Betrag 50,00 EUR")
        ' Together with anderes.txt, this file lacks the term, so five files are processed and
        ' three of them are hits, as the assertions expect.
        WritePdf(Path.Combine(folder, "rechnung.pdf"), "Rechnung Nr. 18")

        Dim hits As New List(Of String)
        Dim heading = "", processed = "", preview = ""
        Try
            ShowFullTextSearch(
                Sub(search)
                    Part(search, "RadTextBox1").Text = folder
                    Part(search, "RadTextBox5").Text = "Spendenquittung"
                    DirectCast(Part(search, "RadButton6"), Button).PerformClick()
                    heading = Part(search, "RadLabel17").Text
                    processed = Part(search, "RadLabel11").Text
                    Dim grid = DirectCast(Part(search, "RadGridView2"), Telerik.WinControls.UI.RadGridView)
                    Dim pdfHit As Telerik.WinControls.UI.GridViewRowInfo = Nothing
                    For Each row In grid.Rows
                        Dim name = row.Cells("Dateiname").Value.ToString()
                        hits.Add(Path.GetFileName(name))
                        ' Of the three hits, only quittung.pdf ends in .pdf, so pdfHit is that
                        ' row.
                        If name.EndsWith(".pdf") Then pdfHit = row
                    Next
                    ' The "Anzeige" button of the PDF hit, as a click on it reports it.
                    Invoke(search, "RadGridView2_CommandCellClick", grid, New Telerik.WinControls.UI.GridViewCellEventArgs(pdfHit, grid.Columns("CommandColumn2_1"), Nothing))
                    preview = Part(search, "RadPdfViewer2").Text
                End Sub)
        Finally
            ' Recursive delete runs even when the actions failed, since ShowFullTextSearch
            ' rethrows only after the window has closed.
            Directory.Delete(folder, True)
        End Try

        ' Sorted before comparing, so the order of the grid rows does not matter.
        Assert.Equal({"brief.docx", "notiz.txt", "quittung.pdf"}, hits.OrderBy(Function(h) h).ToArray())
        Assert.Equal("Suchergebnis im Ordner - 3 Datei(en)", heading)
        Assert.Equal("5 Datei(en) von 5 verarbeitet", processed)
        Assert.Contains("Spendenquittung Nr. 17", preview)
    End Sub

    <Fact>
    Public Sub Full_text_search_goes_on_past_a_file_it_cannot_read()
        Dim folder = Path.Combine(Path.GetTempPath(), "Volltextsuche-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(folder)
        ' Holds plain text rather than PDF data, and its name sorts before b-notiz.txt.
        File.WriteAllText(Path.Combine(folder, "a-kaputt.pdf"), "kein PDF")
        File.WriteAllText(Path.Combine(folder, "b-notiz.txt"), "Die Spendenquittung liegt bei.")

        Dim hits As New List(Of String)
        Dim heading = ""
        Try
            ShowFullTextSearch(
                Sub(search)
                    Part(search, "RadTextBox1").Text = folder
                    Part(search, "RadTextBox5").Text = "Spendenquittung"
                    ' An error message the search shows is confirmed.
                    Using closer As New Timer With {.Interval = 100}
                        ' The timer keeps ticking during the click, so it can close every
                        ' RadMessageBoxForm that opens in its own modal loop; Using disposes the
                        ' timer once the click returns.
                        AddHandler closer.Tick, Sub() Application.OpenForms.OfType(Of Telerik.WinControls.RadMessageBoxForm)().ToList().ForEach(Sub(f) f.Close())
                        closer.Start()
                        DirectCast(Part(search, "RadButton6"), Button).PerformClick()
                    End Using
                    heading = Part(search, "RadLabel17").Text
                    For Each row In DirectCast(Part(search, "RadGridView2"), Telerik.WinControls.UI.RadGridView).Rows
                        hits.Add(Path.GetFileName(row.Cells("Dateiname").Value.ToString()))
                    Next
                End Sub)
        Finally
            Directory.Delete(folder, True)
        End Try

        ' A single hit from the text file shows the search went on past the unreadable PDF.
        Assert.Equal({"b-notiz.txt"}, hits.ToArray())
        Assert.Equal("Suchergebnis im Ordner - 1 Datei(en)", heading)
    End Sub

End Class
