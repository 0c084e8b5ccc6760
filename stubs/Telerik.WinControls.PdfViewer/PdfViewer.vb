' Stand-in for Telerik UI for WinForms PdfViewer (not served by any registry): a renderer that shows a PDF's pages
' as their text, one page after another (PdfPig).
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports UglyToad.PdfPig
Imports UglyToad.PdfPig.DocumentLayoutAnalysis.TextExtractor

Namespace Telerik.WinControls.UI

    Public Enum RotationAngle
        Degrees0 = 0
        Degrees90 = 90
        Degrees180 = 180
        Degrees270 = 270
    End Enum

    ''' <summary>
    ''' This stub derives from RichTextBox and shows each page's extracted text, one page after
    ''' another, unlike Telerik's RadPdfViewer, which draws the pages as graphics.
    ''' </summary>
    Public Class RadPdfViewer
        Inherits RichTextBox

        Private _root As RootRadElement

        Public Sub New()
            MyBase.New()
            [ReadOnly] = True
            DetectUrls = False
            BackColor = SystemColors.Window
        End Sub

        Public Property ThemeName As String = ""
        Public Property RotationAngle As RotationAngle = RotationAngle.Degrees0

        Private _pageTexts As List(Of String)

        Public ReadOnly Property RootElement As RootRadElement
            Get
                If _root Is Nothing Then _root = New RootRadElement(Me)
                Return _root
            End Get
        End Property

        ''' <summary>Raised after a document was loaded and shown.</summary>
        Public Event DocumentLoaded As EventHandler

        Public Sub LoadDocument(path As String)
            LoadDocument(File.ReadAllBytes(path))
        End Sub

        Public Sub LoadDocument(stream As Stream)
            If stream Is Nothing Then Throw New ArgumentNullException(NameOf(stream))
            Using ms As New MemoryStream()
                stream.CopyTo(ms)
                LoadDocument(ms.ToArray())
            End Using
        End Sub

        Private Sub LoadDocument(data As Byte())
            Dim texts As New List(Of String)
            Using pdf = PdfDocument.Open(data)
                For Each page In pdf.GetPages()
                    texts.Add(ContentOrderTextExtractor.GetText(page, True))
                Next
            End Using
            _pageTexts = texts
            ShowPages()
            RaiseEvent DocumentLoaded(Me, EventArgs.Empty)
        End Sub

        Public Sub UnloadDocument()
            _pageTexts = Nothing
            Clear()
        End Sub

        ''' <summary>Turns the pages to the given angle (the text view keeps its reading direction).</summary>
        Public Sub Rotate(angle As RotationAngle)
            ' Only the stored angle changes in this stub, so the shown text does not turn, unlike
            ' Telerik's viewer, which rotates the displayed pages.
            RotationAngle = angle
        End Sub

        Friend ReadOnly Property PageCount As Integer
            Get
                Return If(_pageTexts Is Nothing, 0, _pageTexts.Count)
            End Get
        End Property

        Private Sub ShowPages()
            Dim sb As New System.Text.StringBuilder()
            For i = 0 To _pageTexts.Count - 1
                If i > 0 Then sb.Append(vbLf & vbLf & New String("-"c, 20) & " " & (i + 1) & " / " & _pageTexts.Count & " " & New String("-"c, 20) & vbLf & vbLf)
                sb.Append(_pageTexts(i).Replace(vbCrLf, vbLf))
            Next
            Text = sb.ToString()
            SelectionStart = 0
        End Sub

    End Class

    ''' <summary>The viewer's tool strip: it tells the page count of its viewer.</summary>
    Public Class RadPdfViewerNavigator
        Inherits ToolStrip

        Private ReadOnly _pages As New ToolStripLabel()
        Private _viewer As RadPdfViewer
        Private _root As RootRadElement

        ''' <summary>
        ''' This stub's navigator holds only a label that shows the first page and the count, for
        ''' example "1 / 5" for five pages. Telerik's navigator also has buttons for paging and
        ''' zoom.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Items.Add(_pages)
        End Sub

        Public Property ThemeName As String = ""

        Public ReadOnly Property RootElement As RootRadElement
            Get
                If _root Is Nothing Then _root = New RootRadElement(Me)
                Return _root
            End Get
        End Property

        Public Property AssociatedViewer As RadPdfViewer
            Get
                Return _viewer
            End Get
            Set(value As RadPdfViewer)
                If _viewer IsNot Nothing Then RemoveHandler _viewer.DocumentLoaded, AddressOf OnLoaded
                _viewer = value
                If _viewer IsNot Nothing Then AddHandler _viewer.DocumentLoaded, AddressOf OnLoaded
                OnLoaded(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub OnLoaded(sender As Object, e As EventArgs)
            _pages.Text = If(_viewer Is Nothing OrElse _viewer.PageCount = 0, "", "1 / " & _viewer.PageCount)
        End Sub

    End Class

End Namespace

Namespace Telerik.WinControls.UI.Localization

    Public Class PdfViewerLocalizationProvider
        Inherits Telerik.WinControls.Localization.LocalizationProvider(Of PdfViewerLocalizationProvider)
    End Class

End Namespace
