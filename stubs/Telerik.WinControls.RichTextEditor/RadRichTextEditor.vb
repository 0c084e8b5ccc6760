' Stand-in for Telerik UI for WinForms RichTextEditor: the editor control. A WinForms RichTextBox shows the document's
' text for editing; what the user types goes into the document, and the document's changes show in the box.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Telerik.WinForms.Documents.Model

Namespace Telerik.WinControls.UI

    Public Class RadRichTextEditor
        Inherits RichTextBox
        Implements IPrintable

        Private _document As RadDocument
        Private _root As RootRadElement
        Private _shown As String = ""
        Private _showing As Boolean
        Private _typing As Boolean
        Private _scale As New Telerik.WinForms.Documents.Model.SizeF(1, 1)
        Private _printPages As List(Of List(Of Telerik.WinForms.Documents.Layout.PlainLayout.PlainLine))

        Public Sub New()
            MyBase.New()
            DetectUrls = False
            AcceptsTab = True
            Document = New RadDocument()
        End Sub

        ''' <summary>
        ''' In this stub ThemeName is only stored and changes nothing, while Telerik controls take
        ''' on the look of the named theme.
        ''' </summary>
        Public Property ThemeName As String = ""
        ''' <summary>
        ''' In this stub the flag is only stored and no spelling is checked, while the Telerik
        ''' editor checks spelling and marks misspelled words when it is True.
        ''' </summary>
        Public Property IsSpellCheckingEnabled As Boolean

        Public ReadOnly Property RootElement As RootRadElement
            Get
                If _root Is Nothing Then _root = New RootRadElement(Me)
                Return _root
            End Get
        End Property

        ''' <summary>The document being edited; a new one replaces the shown text.</summary>
        Public Property Document As RadDocument
            Get
                Return _document
            End Get
            Set(value As RadDocument)
                If value Is Nothing Then value = New RadDocument()
                If _document IsNot Nothing Then RemoveHandler _document.ContentChanged, AddressOf OnDocumentChanged
                _document = value
                AddHandler _document.ContentChanged, AddressOf OnDocumentChanged
                ShowDocument()
            End Set
        End Property

        Public Property LayoutMode As DocumentLayoutMode
            Get
                Return _document.LayoutMode
            End Get
            Set(value As DocumentLayoutMode)
                _document.LayoutMode = value
                WordWrap = value <> DocumentLayoutMode.FlowNoWrap
            End Set
        End Property

        ''' <summary>The zoom; the box shows its text at this factor.</summary>
        Public Property ScaleFactor As Telerik.WinForms.Documents.Model.SizeF
            Get
                Return _scale
            End Get
            Set(value As Telerik.WinForms.Documents.Model.SizeF)
                ' Only Width reaches the box, through RichTextBox.ZoomFactor, which accepts only
                ' values strictly between 1/64 and 64. Height is ignored in this stub, while the
                ' Telerik editor takes a separate factor for each direction.
                _scale = value
                If value.Width > 1 / 64.0F AndAlso value.Width < 64 Then
                    Try
                        ZoomFactor = value.Width
                    Catch ex As NotSupportedException
                    End Try
                End If
            End Set
        End Property

        ''' <summary>Replaces each selected range with text, or puts text at the caret when nothing is selected.</summary>
        Public Sub Insert(text As String)
            Dim ranges = _document.Selection.Ranges
            If ranges.Count = 0 Then ranges.Add(Tuple.Create(Caret, Caret))
            For Each r In ranges.OrderByDescending(Function(x) x.Item1)
                _document.ReplaceRange(r.Item1, r.Item2, text)
            Next
            _document.Selection.Clear()
        End Sub

        ''' <summary>Puts a picture (inline or floating) at the caret.</summary>
        Public Sub InsertInline(inline As Inline)
            If inline Is Nothing Then Throw New ArgumentNullException(NameOf(inline))
            ImageWriter.Insert(_document, Caret, inline)
        End Sub

        Private ReadOnly Property Caret As Integer
            Get
                Return Math.Min(Math.Max(0, SelectionStart), _document.Text.Length)
            End Get
        End Property

        Private Sub OnDocumentChanged(sender As Object, e As EventArgs)
            If Not _typing Then ShowDocument()
        End Sub

        Private Sub ShowDocument()
            _showing = True
            Try
                MyBase.Text = _document.Text
                _shown = MyBase.Text
            Finally
                _showing = False
            End Try
        End Sub

        ''' <summary>Hands what the user changed in the box on to the document, as one replaced range.</summary>
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If _showing OrElse _document Is Nothing Then Return
            Dim current = MyBase.Text
            If current = _shown Then Return
            Dim prefix = 0
            Dim limit = Math.Min(current.Length, _shown.Length)
            While prefix < limit AndAlso current(prefix) = _shown(prefix)
                prefix += 1
            End While
            Dim suffix = 0
            While suffix < limit - prefix AndAlso current(current.Length - 1 - suffix) = _shown(_shown.Length - 1 - suffix)
                suffix += 1
            End While
            _typing = True
            Try
                _document.ReplaceRange(prefix, _shown.Length - suffix, current.Substring(prefix, current.Length - suffix - prefix))
            Finally
                _typing = False
            End Try
            _shown = current
        End Sub

        '--- printing: the plain page layout, one line after another -------------------------------

        Public Function BeginPrint(sender As RadPrintDocument, args As PrintEventArgs) As Integer Implements IPrintable.BeginPrint
            _printPages = Telerik.WinForms.Documents.Layout.PlainLayout.Pages(_document)
            Return _printPages.Count
        End Function

        ''' <summary>
        ''' This stub draws each line as plain black sans-serif text at the line's font size, while
        ''' the Telerik editor prints the formatted document.
        ''' </summary>
        Public Function PrintPage(pageNumber As Integer, sender As RadPrintDocument, args As PrintPageEventArgs) As Boolean Implements IPrintable.PrintPage
            If _printPages Is Nothing Then BeginPrint(sender, Nothing)
            If pageNumber < 1 OrElse pageNumber > _printPages.Count Then Return False
            Dim y As Single = args.MarginBounds.Top
            For Each line In _printPages(pageNumber - 1)
                Using f As New Font(FontFamily.GenericSansSerif, line.FontSize, GraphicsUnit.Point)
                    args.Graphics.DrawString(line.Text, f, Brushes.Black, args.MarginBounds.Left, y)
                    y += f.GetHeight(args.Graphics) * 1.2F
                End Using
            Next
            Return pageNumber < _printPages.Count
        End Function

        Public Function EndPrint(sender As RadPrintDocument, args As PrintEventArgs) As Boolean Implements IPrintable.EndPrint
            _printPages = Nothing
            Return True
        End Function

        Public Function GetSettingsDialog(document As RadPrintDocument) As Form Implements IPrintable.GetSettingsDialog
            Return Nothing
        End Function

    End Class

    ''' <summary>The ribbon bar that goes with an editor; its tabs and groups are the ones the form gives it.</summary>
    Public Class RichTextEditorRibbonBar
        Inherits RadRibbonBar

        Public Property AssociatedRichTextEditor As RadRichTextEditor
    End Class

End Namespace
