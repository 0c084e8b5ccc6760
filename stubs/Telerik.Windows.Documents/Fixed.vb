' Stand-in for Telerik Document Processing, fixed documents (RadPdfProcessing): the document, its pages, attachments, search and drawing.
' Coordinates are device-independent pixels (1/96 inch) from the page's top left corner, as in Telerik's fixed model.
Imports System.Collections.ObjectModel
Imports System.Text.RegularExpressions
Imports System.Windows

Namespace Telerik.Windows.Documents.Fixed.Model

    Public Class RadFixedDocument

        Private ReadOnly _pages As New List(Of RadFixedPage)

        Public Sub New()
            EmbeddedFiles = New Telerik.Windows.Documents.Fixed.Model.EmbeddedFiles.EmbeddedFilesCollection()
        End Sub

        ''' <summary>
        ''' Pages is a read-only view over the private list, so pages can be added only through the
        ''' Friend AddPage. Telerik's Pages collection lets callers add pages themselves, for
        ''' example with AddPage.
        ''' </summary>
        Public ReadOnly Property Pages As ReadOnlyCollection(Of RadFixedPage)
            Get
                Return _pages.AsReadOnly()
            End Get
        End Property

        Public ReadOnly Property EmbeddedFiles As Telerik.Windows.Documents.Fixed.Model.EmbeddedFiles.EmbeddedFilesCollection

        ''' <summary>The PDF this document was read from; export writes onto it.</summary>
        Friend Property Source As Byte()

        Friend Sub AddPage(page As RadFixedPage)
            page.Owner = Me
            page.Index = _pages.Count
            _pages.Add(page)
        End Sub

    End Class

    Public Class RadFixedPage

        Friend ReadOnly Words As New List(Of FixedWord)
        Friend ReadOnly Rectangles As New List(Of Rect)
        Friend Text As String = ""

        Public Sub New()
            Size = New Size(816, 1056)
        End Sub

        Public Property Size As Size
        Public ReadOnly Property Document As RadFixedDocument
            Get
                Return Owner
            End Get
        End Property

        Friend Owner As RadFixedDocument
        Friend Index As Integer

    End Class

    Friend Class FixedWord
        Friend Text As String
        Friend Bounds As Rect
    End Class

End Namespace

Namespace Telerik.Windows.Documents.Fixed.Model.Editing

    ''' <summary>Draws onto a page; the drawings are written when the document is exported.</summary>
    Public Class FixedContentEditor

        Private ReadOnly _page As Telerik.Windows.Documents.Fixed.Model.RadFixedPage

        Public Sub New(page As Telerik.Windows.Documents.Fixed.Model.RadFixedPage, Optional keepPosition As Boolean = False)
            If page Is Nothing Then Throw New ArgumentNullException(NameOf(page))
            _page = page
        End Sub

        ''' <summary>A filled rectangle with a black outline, as the default graphic properties give.</summary>
        Public Sub DrawRectangle(rectangle As Rect)
            ' Only the rectangle is recorded. This editor has no Position transform and no
            ' GraphicProperties, whereas Telerik's FixedContentEditor applies its current Position
            ' and graphic properties to each shape it draws.
            _page.Rectangles.Add(rectangle)
        End Sub

    End Class

End Namespace

Namespace Telerik.Windows.Documents.Fixed.Model.EmbeddedFiles

    Public Enum ZugferdConformanceLevel
        Minimum = 0
        Basic = 1
        Comfort = 2
        Extended = 3
        XRechnung = 4
    End Enum

    Public Class EmbeddedFile
        Friend Sub New(name As String, data As Byte(), imported As Boolean)
            Me.Name = name
            Me.Data = data
            Me.Imported = imported
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property Data As Byte()
        ''' <summary>True when the file came with the imported PDF and is already in it.</summary>
        Friend ReadOnly Imported As Boolean
    End Class

    ''' <summary>Files attached to the document; a ZUGFeRD invoice is one of them, named as its level asks.</summary>
    Public Class EmbeddedFilesCollection
        Implements IEnumerable(Of EmbeddedFile)

        Private ReadOnly _files As New List(Of EmbeddedFile)
        Private Shared ReadOnly InvoiceNames As String() = {"factur-x.xml", "zugferd-invoice.xml", "ZUGFeRD-invoice.xml", "xrechnung.xml"}

        ''' <summary>The level of the invoice added through AddZugferdInvoice; export writes its metadata.</summary>
        Friend Property ZugferdLevel As ZugferdConformanceLevel?

        Public Function Add(fileName As String, data As Byte()) As EmbeddedFile
            If String.IsNullOrEmpty(fileName) Then Throw New ArgumentException("A file name is required.", NameOf(fileName))
            If data Is Nothing Then Throw New ArgumentNullException(NameOf(data))
            If Contains(fileName) Then Throw New ArgumentException("A file named " & fileName & " is already embedded.", NameOf(fileName))
            Dim f As New EmbeddedFile(fileName, data, False)
            _files.Add(f)
            Return f
        End Function

        Friend Sub AddImported(fileName As String, data As Byte())
            _files.Add(New EmbeddedFile(fileName, data, True))
        End Sub

        Public Sub AddZugferdInvoice(data As Byte(), conformanceLevel As ZugferdConformanceLevel)
            If ContainsZugferdInvoice Then Throw New InvalidOperationException("Only one invoice may be embedded.")
            Add(InvoiceFileName(conformanceLevel), data)
            ZugferdLevel = conformanceLevel
        End Sub

        Public ReadOnly Property ContainsZugferdInvoice As Boolean
            Get
                Return _files.Any(Function(f) InvoiceNames.Contains(f.Name, StringComparer.OrdinalIgnoreCase))
            End Get
        End Property

        Public Function Contains(fileName As String) As Boolean
            Return _files.Any(Function(f) String.Equals(f.Name, fileName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return _files.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As EmbeddedFile
            Get
                Return _files(index)
            End Get
        End Property

        Friend Shared Function InvoiceFileName(level As ZugferdConformanceLevel) As String
            Return If(level = ZugferdConformanceLevel.XRechnung, "xrechnung.xml", "factur-x.xml")
        End Function

        Public Function GetEnumerator() As IEnumerator(Of EmbeddedFile) Implements IEnumerable(Of EmbeddedFile).GetEnumerator
            Return _files.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

    End Class

End Namespace

Namespace Telerik.Windows.Documents.Fixed.Search

    Public Class TextSearchOptions
        Public Sub New()
        End Sub

        Public Sub New(caseSensitive As Boolean, useRegularExpression As Boolean, wholeWordsOnly As Boolean)
            Me.CaseSensitive = caseSensitive
            Me.UseRegularExpression = useRegularExpression
            Me.WholeWordsOnly = wholeWordsOnly
        End Sub

        Public Property CaseSensitive As Boolean
        Public Property UseRegularExpression As Boolean
        Public Property WholeWordsOnly As Boolean

        ''' <summary>Not case sensitive, plain text, parts of words match.</summary>
        Public Shared ReadOnly Property [Default] As TextSearchOptions
            Get
                Return New TextSearchOptions()
            End Get
        End Property
    End Class

    Public Class SearchResult
        Private ReadOnly _page As Telerik.Windows.Documents.Fixed.Model.RadFixedPage
        Private ReadOnly _words As List(Of Telerik.Windows.Documents.Fixed.Model.FixedWord)

        Friend Sub New(page As Telerik.Windows.Documents.Fixed.Model.RadFixedPage, words As List(Of Telerik.Windows.Documents.Fixed.Model.FixedWord), text As String)
            _page = page
            _words = words
            Me.Text = text
        End Sub

        Public ReadOnly Property Text As String

        Public Function GetResultPage() As Telerik.Windows.Documents.Fixed.Model.RadFixedPage
            Return _page
        End Function

        ''' <summary>The box around the words the result covers on its first line.</summary>
        Public Function GetWordBoundingRect() As Rect
            Dim first = _words(0).Bounds
            Dim box = first
            For Each w In _words.Skip(1)
                Dim middle = w.Bounds.Top + w.Bounds.Height / 2
                If middle >= first.Top AndAlso middle <= first.Bottom Then box.Union(w.Bounds)
            Next
            Return box
        End Function
    End Class

    ''' <summary>Finds text on the pages; words on a page are joined by single spaces, so a search may span words.</summary>
    Public Class TextSearch

        Private ReadOnly _document As Telerik.Windows.Documents.Fixed.Model.RadFixedDocument

        Public Sub New(document As Telerik.Windows.Documents.Fixed.Model.RadFixedDocument)
            If document Is Nothing Then Throw New ArgumentNullException(NameOf(document))
            _document = document
        End Sub

        Public Function FindAll(text As String, options As TextSearchOptions) As ReadOnlyCollection(Of SearchResult)
            Dim results As New List(Of SearchResult)
            If String.IsNullOrEmpty(text) Then Return results.AsReadOnly()
            If options Is Nothing Then options = TextSearchOptions.Default
            Dim pattern = If(options.UseRegularExpression, text, Regex.Replace(Regex.Escape(text.Trim()), "(\\ |\s)+", "\s+"))
            If options.WholeWordsOnly Then pattern = "(?<!\w)(?:" & pattern & ")(?!\w)"
            Dim rx As New Regex(pattern, If(options.CaseSensitive, RegexOptions.None, RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant))
            For Each page In _document.Pages
                Dim starts As New List(Of Integer)
                Dim sb As New System.Text.StringBuilder()
                For Each w In page.Words
                    If sb.Length > 0 Then sb.Append(" "c)
                    starts.Add(sb.Length)
                    sb.Append(w.Text)
                Next
                For Each m As Match In rx.Matches(sb.ToString())
                    If m.Length = 0 Then Continue For
                    Dim covered As New List(Of Telerik.Windows.Documents.Fixed.Model.FixedWord)
                    For i = 0 To page.Words.Count - 1
                        Dim s = starts(i), e = starts(i) + page.Words(i).Text.Length
                        If s < m.Index + m.Length AndAlso e > m.Index Then covered.Add(page.Words(i))
                    Next
                    If covered.Count > 0 Then results.Add(New SearchResult(page, covered, m.Value))
                Next
            Next
            Return results.AsReadOnly()
        End Function

    End Class

End Namespace
