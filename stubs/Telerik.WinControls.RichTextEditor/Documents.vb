' Stand-in for Telerik UI for WinForms RichTextEditor: text search, floating images, merging documents and the .docx format provider.
Imports System.IO
Imports System.Text.RegularExpressions
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace Telerik.WinForms.Documents.TextSearch

    Public Class TextRange
        Public Sub New(startPosition As Telerik.WinForms.Documents.DocumentPosition, endPosition As Telerik.WinForms.Documents.DocumentPosition)
            Me.StartPosition = startPosition
            Me.EndPosition = endPosition
        End Sub

        Public ReadOnly Property StartPosition As Telerik.WinForms.Documents.DocumentPosition
        Public ReadOnly Property EndPosition As Telerik.WinForms.Documents.DocumentPosition
    End Class

    ''' <summary>Finds a regular expression in the document's text.</summary>
    Public Class DocumentTextSearch

        Private ReadOnly _document As Telerik.WinForms.Documents.Model.RadDocument

        Public Sub New(document As Telerik.WinForms.Documents.Model.RadDocument)
            If document Is Nothing Then Throw New ArgumentNullException(NameOf(document))
            _document = document
        End Sub

        Public Function FindAll(regex As String) As IEnumerable(Of TextRange)
            Dim found As New List(Of TextRange)
            If String.IsNullOrEmpty(regex) Then Return found
            Dim rx As Regex
            Try
                rx = New Regex(regex)
            Catch ex As ArgumentException
                rx = New Regex(System.Text.RegularExpressions.Regex.Escape(regex))
            End Try
            For Each m As Match In rx.Matches(_document.Text)
                If m.Length = 0 Then Continue For
                found.Add(New TextRange(New Telerik.WinForms.Documents.DocumentPosition(_document, m.Index),
                                        New Telerik.WinForms.Documents.DocumentPosition(_document, m.Index + m.Length)))
            Next
            Return found
        End Function

    End Class

End Namespace

Namespace Telerik.WinForms.Documents.Model.FloatingBlocks

    Public Enum HorizontalRelativeFrom
        Character
        Column
        Margin
        Page
    End Enum

End Namespace

Namespace Telerik.WinForms.Documents.Model

    Public Enum WrappingStyle
        Square
        TopAndBottom
        BehindText
        InFrontOfText
    End Enum

    ''' <summary>Something that sits in a run of text.</summary>
    Public MustInherit Class Inline
    End Class

    ''' <summary>A picture in the text, sized in device-independent pixels.</summary>
    Public Class ImageInline
        Inherits Inline

        Public Sub New(imageSource As Stream, size As Telerik.WinControls.RichTextEditor.UI.Size, extension As String)
            If imageSource Is Nothing Then Throw New ArgumentNullException(NameOf(imageSource))
            Using ms As New MemoryStream()
                imageSource.CopyTo(ms)
                Data = ms.ToArray()
            End Using
            Me.Size = size
            Me.Extension = If(extension, "png").TrimStart("."c).ToLowerInvariant()
        End Sub

        Public ReadOnly Property Size As Telerik.WinControls.RichTextEditor.UI.Size
        Public ReadOnly Property Extension As String
        Friend ReadOnly Data As Byte()
    End Class

    Public Class FloatingBlockHorizontalPosition
        Public Sub New(relativeFrom As Telerik.WinForms.Documents.Model.FloatingBlocks.HorizontalRelativeFrom, offset As Double)
            Me.RelativeFrom = relativeFrom
            Me.Offset = offset
        End Sub

        Public ReadOnly Property RelativeFrom As Telerik.WinForms.Documents.Model.FloatingBlocks.HorizontalRelativeFrom
        ''' <summary>Offset in device-independent pixels.</summary>
        Public ReadOnly Property Offset As Double
    End Class

    ''' <summary>
    ''' This stub's FloatingBlock offers only a wrapping style and a horizontal position. Telerik's
    ''' also has a vertical position, which ImageWriter here always writes as offset 0 from the
    ''' paragraph.
    ''' </summary>
    Public MustInherit Class FloatingBlock
        Inherits Inline

        Public Property WrappingStyle As WrappingStyle = WrappingStyle.Square
        Public Property HorizontalPosition As New FloatingBlockHorizontalPosition(Telerik.WinForms.Documents.Model.FloatingBlocks.HorizontalRelativeFrom.Column, 0)
    End Class

    ''' <summary>A picture placed on the page, the text wrapping around, over or under it.</summary>
    Public Class FloatingImageBlock
        Inherits FloatingBlock

        Public Property ImageInline As ImageInline
    End Class

    ''' <summary>Writes pictures into the document's word package.</summary>
    Friend Module ImageWriter

        Private Const EmuPerDip As Long = 9525

        Friend Sub Insert(document As RadDocument, offset As Integer, inline As Inline)
            Dim floating = TryCast(inline, FloatingImageBlock)
            Dim image = If(floating IsNot Nothing, floating.ImageInline, TryCast(inline, ImageInline))
            If image Is Nothing Then Throw New ArgumentException("The inline holds no image.", NameOf(inline))
            Dim main = document.Word.MainDocumentPart
            Dim part = main.AddImagePart(PartType(image.Extension))
            Using ms As New MemoryStream(image.Data, False)
                part.FeedData(ms)
            End Using
            Dim relId = main.GetIdOfPart(part)
            Dim cx = CLng(image.Size.Width * EmuPerDip), cy = CLng(image.Size.Height * EmuPerDip)
            Dim id = document.Body.Descendants().Count() + 1
            Dim graphic = String.Format("<a:graphic xmlns:a=""http://schemas.openxmlformats.org/drawingml/2006/main""><a:graphicData uri=""http://schemas.openxmlformats.org/drawingml/2006/picture"">" &
                "<pic:pic xmlns:pic=""http://schemas.openxmlformats.org/drawingml/2006/picture""><pic:nvPicPr><pic:cNvPr id=""0"" name=""image{0}.{1}""/><pic:cNvPicPr/></pic:nvPicPr>" &
                "<pic:blipFill><a:blip r:embed=""{2}"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""/><a:stretch><a:fillRect/></a:stretch></pic:blipFill>" &
                "<pic:spPr><a:xfrm><a:off x=""0"" y=""0""/><a:ext cx=""{3}"" cy=""{4}""/></a:xfrm><a:prstGeom prst=""rect""><a:avLst/></a:prstGeom></pic:spPr></pic:pic></a:graphicData></a:graphic>",
                id, image.Extension, relId, cx, cy)
            Dim frame = String.Format("<wp:docPr id=""{0}"" name=""Picture {0}""/><wp:cNvGraphicFramePr><a:graphicFrameLocks xmlns:a=""http://schemas.openxmlformats.org/drawingml/2006/main"" noChangeAspect=""1""/></wp:cNvGraphicFramePr>", id)
            Dim xml As String
            If floating IsNot Nothing Then
                Dim behind = If(floating.WrappingStyle = WrappingStyle.BehindText, "1", "0")
                Dim wrap = If(floating.WrappingStyle = WrappingStyle.Square, "<wp:wrapSquare wrapText=""bothSides""/>",
                              If(floating.WrappingStyle = WrappingStyle.TopAndBottom, "<wp:wrapTopAndBottom/>", "<wp:wrapNone/>"))
                Dim relative = floating.HorizontalPosition.RelativeFrom.ToString().ToLowerInvariant()
                xml = String.Format("<wp:anchor xmlns:wp=""http://schemas.openxmlformats.org/drawingml/2006/wordprocessingDrawing"" distT=""0"" distB=""0"" distL=""0"" distR=""0"" simplePos=""0"" relativeHeight=""{0}"" behindDoc=""{1}"" locked=""0"" layoutInCell=""1"" allowOverlap=""1"">" &
                    "<wp:simplePos x=""0"" y=""0""/><wp:positionH relativeFrom=""{2}""><wp:posOffset>{3}</wp:posOffset></wp:positionH>" &
                    "<wp:positionV relativeFrom=""paragraph""><wp:posOffset>0</wp:posOffset></wp:positionV>" &
                    "<wp:extent cx=""{4}"" cy=""{5}""/><wp:effectExtent l=""0"" t=""0"" r=""0"" b=""0""/>{6}{7}{8}</wp:anchor>",
                    id, behind, relative, CLng(floating.HorizontalPosition.Offset * EmuPerDip), cx, cy, wrap, frame, graphic)
            Else
                xml = String.Format("<wp:inline xmlns:wp=""http://schemas.openxmlformats.org/drawingml/2006/wordprocessingDrawing"" distT=""0"" distB=""0"" distL=""0"" distR=""0"">" &
                    "<wp:extent cx=""{0}"" cy=""{1}""/><wp:effectExtent l=""0"" t=""0"" r=""0"" b=""0""/>{2}{3}</wp:inline>", cx, cy, frame, graphic)
            End If
            Dim drawing As New W.Drawing("<w:drawing xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main"">" & xml & "</w:drawing>")
            Dim beforeRun As W.Run = Nothing
            Dim paragraph = document.FindInsertionPoint(offset, beforeRun)
            Dim run As New W.Run(drawing)
            If beforeRun IsNot Nothing AndAlso beforeRun.Parent Is paragraph Then
                beforeRun.InsertBeforeSelf(run)
            Else
                paragraph.AppendChild(run)
            End If
            document.IsEmptyTemplate = False
            document.Changed()
        End Sub

        Private Function PartType(extension As String) As PartTypeInfo
            Select Case extension
                Case "jpg", "jpeg" : Return ImagePartType.Jpeg
                Case "gif" : Return ImagePartType.Gif
                Case "bmp" : Return ImagePartType.Bmp
                Case "tif", "tiff" : Return ImagePartType.Tiff
                Case Else : Return ImagePartType.Png
            End Select
        End Function

    End Module

End Namespace

Namespace Telerik.WinForms.Documents.Model.Merging

    Public Enum ConflictingStylesResolutionMode
        UseTargetStyle
        RenameSourceStyle
    End Enum

    ''' <summary>
    ''' Only InsertLastParagraphMarker is read in this stub. ConflictingStylesResolutionMode is
    ''' never consulted, unlike Telerik, where it decides how style conflicts between source and
    ''' target are resolved.
    ''' </summary>
    Public Class InsertDocumentOptions
        Public Property ConflictingStylesResolutionMode As ConflictingStylesResolutionMode = ConflictingStylesResolutionMode.UseTargetStyle
        Public Property InsertLastParagraphMarker As Boolean = True
    End Class

    ''' <summary>
    ''' Appends documents to a target. The first document into an empty target brings its styles, headers and page
    ''' setup; each further one starts a new section, so it begins on a new page.
    ''' </summary>
    Public Class RadDocumentMerger

        Public Sub New(document As RadDocument)
            If document Is Nothing Then Throw New ArgumentNullException(NameOf(document))
            Me.Document = document
        End Sub

        Public ReadOnly Property Document As RadDocument

        Public Sub InsertDocument(source As RadDocument, options As InsertDocumentOptions)
            If source Is Nothing Then Throw New ArgumentNullException(NameOf(source))
            If Document.IsEmptyTemplate Then
                Document.ReplaceWith(source.Save())
                Return
            End If
            Dim body = Document.Body
            Dim finalSection = body.Elements(Of W.SectionProperties)().LastOrDefault()
            Dim lastBlock = If(finalSection IsNot Nothing, finalSection.PreviousSibling(), body.LastChild)
            Dim breakAt = TryCast(lastBlock, W.Paragraph)
            If breakAt Is Nothing OrElse breakAt.ParagraphProperties?.SectionProperties IsNot Nothing Then
                breakAt = New W.Paragraph()
                If finalSection IsNot Nothing Then finalSection.InsertBeforeSelf(breakAt) Else body.AppendChild(breakAt)
            End If
            Dim sectionBreak = If(finalSection IsNot Nothing, CType(finalSection.CloneNode(True), W.SectionProperties), New W.SectionProperties())
            If breakAt.ParagraphProperties Is Nothing Then breakAt.PrependChild(New W.ParagraphProperties())
            breakAt.ParagraphProperties.AppendChild(sectionBreak)

            Dim blocks = source.Body.ChildElements.Where(Function(e) Not TypeOf e Is W.SectionProperties).ToList()
            If options IsNot Nothing AndAlso Not options.InsertLastParagraphMarker AndAlso blocks.Count > 1 AndAlso TypeOf blocks.Last() Is W.Paragraph AndAlso
               blocks.Last().InnerText.Length = 0 Then blocks.RemoveAt(blocks.Count - 1)
            For Each block In blocks
                Dim copy = block.CloneNode(True)
                CopyRelationships(source.Word.MainDocumentPart, Document.Word.MainDocumentPart, copy)
                For Each inner In copy.Descendants(Of W.SectionProperties)().ToList()
                    For Each reference In inner.ChildElements.Where(Function(c) TypeOf c Is W.HeaderReference OrElse TypeOf c Is W.FooterReference).ToList()
                        reference.Remove()
                    Next
                Next
                If finalSection IsNot Nothing Then finalSection.InsertBeforeSelf(copy) Else body.AppendChild(copy)
            Next
            Document.Changed()
        End Sub

        ''' <summary>Brings pictures and links that copied content refers to into the target package, under new ids.</summary>
        Private Shared Sub CopyRelationships(fromPart As MainDocumentPart, toPart As MainDocumentPart, copy As OpenXmlElement)
            Const RelNs = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
            Dim map As New Dictionary(Of String, String)
            For Each e In copy.Descendants().Concat({copy}).ToList()
                For Each a In e.GetAttributes().Where(Function(x) x.NamespaceUri = RelNs).ToList()
                    Dim oldId = a.Value
                    Dim newId As String = Nothing
                    If Not map.TryGetValue(oldId, newId) Then
                        Dim part As OpenXmlPart = Nothing
                        Try
                            part = fromPart.GetPartById(oldId)
                        Catch ex As ArgumentOutOfRangeException
                        End Try
                        If TypeOf part Is ImagePart Then
                            Dim img = toPart.AddImagePart(CType(part, ImagePart).ContentType)
                            Using s = part.GetStream()
                                img.FeedData(s)
                            End Using
                            newId = toPart.GetIdOfPart(img)
                        Else
                            Dim link = fromPart.HyperlinkRelationships.FirstOrDefault(Function(h) h.Id = oldId)
                            If link IsNot Nothing Then newId = toPart.AddHyperlinkRelationship(link.Uri, link.IsExternal).Id
                        End If
                        If newId Is Nothing Then Continue For
                        map(oldId) = newId
                    End If
                    e.SetAttribute(New OpenXmlAttribute(a.Prefix, a.LocalName, a.NamespaceUri, newId))
                Next
            Next
        End Sub

    End Class

End Namespace

Namespace Telerik.WinForms.Documents.FormatProviders.OpenXml.Docx

    ''' <summary>Reads and writes .docx; the document keeps the word package itself.</summary>
    Public Class DocxFormatProvider

        Public Function Import(input As Stream) As Telerik.WinForms.Documents.Model.RadDocument
            If input Is Nothing Then Throw New ArgumentNullException(NameOf(input))
            Using ms As New MemoryStream()
                input.CopyTo(ms)
                Return Import(ms.ToArray())
            End Using
        End Function

        Public Function Import(input As Byte()) As Telerik.WinForms.Documents.Model.RadDocument
            If input Is Nothing Then Throw New ArgumentNullException(NameOf(input))
            Return New Telerik.WinForms.Documents.Model.RadDocument(input)
        End Function

        Public Sub Export(document As Telerik.WinForms.Documents.Model.RadDocument, output As Stream)
            If output Is Nothing Then Throw New ArgumentNullException(NameOf(output))
            Dim bytes = Export(document)
            output.Write(bytes, 0, bytes.Length)
        End Sub

        Public Function Export(document As Telerik.WinForms.Documents.Model.RadDocument) As Byte()
            If document Is Nothing Then Throw New ArgumentNullException(NameOf(document))
            Return document.Save()
        End Function

    End Class

End Namespace
