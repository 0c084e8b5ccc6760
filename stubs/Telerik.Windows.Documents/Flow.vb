' Stand-in for Telerik Document Processing, flow documents (RadWordsProcessing): the document and its editor's text search.
Imports System.Collections.ObjectModel
Imports System.Text.RegularExpressions

Namespace Telerik.Windows.Documents.Flow.Model

    ''' <summary>A flow document as plain paragraphs: their text in document order, and where a new page begins.</summary>
    Public Class RadFlowDocument

        Friend ReadOnly Paragraphs As New List(Of FlowParagraph)

        Public Sub New()
        End Sub

        Friend Sub AddParagraph(text As String, Optional pageBreakBefore As Boolean = False)
            Paragraphs.Add(New FlowParagraph With {.Text = If(text, ""), .PageBreakBefore = pageBreakBefore})
        End Sub

        ''' <summary>The paragraphs' text, one line break between two paragraphs.</summary>
        Friend Function GetText() As String
            Return String.Join(vbCrLf, Paragraphs.Select(Function(p) p.Text))
        End Function

    End Class

    Friend Class FlowParagraph
        Friend Text As String
        Friend PageBreakBefore As Boolean
    End Class

End Namespace

Namespace Telerik.Windows.Documents.Flow.TextSearch

    ''' <summary>One place where the searched text occurs: the paragraph and the characters in it.</summary>
    Public Class FindResult
        Friend Sub New(paragraphIndex As Integer, startIndex As Integer, length As Integer, text As String)
            Me.ParagraphIndex = paragraphIndex
            Me.RelativeStartIndex = startIndex
            Me.RelativeEndIndex = startIndex + length
            Me.Text = text
        End Sub

        Public ReadOnly Property ParagraphIndex As Integer
        Public ReadOnly Property RelativeStartIndex As Integer
        Public ReadOnly Property RelativeEndIndex As Integer
        Public ReadOnly Property Text As String
    End Class

End Namespace

Namespace Telerik.Windows.Documents.Flow.Model.Editing

    Public Class RadFlowDocumentEditor

        Public Sub New(document As Telerik.Windows.Documents.Flow.Model.RadFlowDocument)
            If document Is Nothing Then Throw New ArgumentNullException(NameOf(document))
            Me.Document = document
        End Sub

        Public ReadOnly Property Document As Telerik.Windows.Documents.Flow.Model.RadFlowDocument

        ''' <summary>Every occurrence of text in the paragraphs, in document order.</summary>
        Public Function FindAll(text As String, Optional matchCase As Boolean = False, Optional matchWholeWord As Boolean = False) As ReadOnlyCollection(Of Telerik.Windows.Documents.Flow.TextSearch.FindResult)
            Dim found As New List(Of Telerik.Windows.Documents.Flow.TextSearch.FindResult)
            If String.IsNullOrEmpty(text) Then Return found.AsReadOnly()
            Dim pattern = Regex.Escape(text)
            If matchWholeWord Then pattern = "(?<!\w)" & pattern & "(?!\w)"
            Dim rx As New Regex(pattern, If(matchCase, RegexOptions.None, RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant))
            For i = 0 To Document.Paragraphs.Count - 1
                For Each m As Match In rx.Matches(Document.Paragraphs(i).Text)
                    found.Add(New Telerik.Windows.Documents.Flow.TextSearch.FindResult(i, m.Index, m.Length, m.Value))
                Next
            Next
            Return found.AsReadOnly()
        End Function

    End Class

End Namespace
