' Stands in for Telerik Reporting's font handling: report fonts map onto the system's TrueType fonts (Liberation or DejaVu).
Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts

Namespace Telerik.Reporting.Processing

    ''' <summary>Serves PDFsharp the font files of the three families the renderer uses.</summary>
    Friend Class ReportFontResolver
        Implements IFontResolver

        Friend Const Sans As String = "Liberation Sans"
        Friend Const Serif As String = "Liberation Serif"
        Friend Const Mono As String = "Liberation Mono"

        ' Face files per family in the order regular, bold, italic, bold italic. Liberation has the
        ' widths of the Windows fonts reports are designed with; DejaVu stands in where it is missing.
        Private Shared ReadOnly Faces As New Dictionary(Of String, String()())(StringComparer.OrdinalIgnoreCase) From {
            {Sans, {
                New String() {"LiberationSans-Regular.ttf", "DejaVuSans.ttf", "arial.ttf"},
                New String() {"LiberationSans-Bold.ttf", "DejaVuSans-Bold.ttf", "arialbd.ttf"},
                New String() {"LiberationSans-Italic.ttf", "DejaVuSans-Oblique.ttf", "ariali.ttf"},
                New String() {"LiberationSans-BoldItalic.ttf", "DejaVuSans-BoldOblique.ttf", "arialbi.ttf"}}},
            {Serif, {
                New String() {"LiberationSerif-Regular.ttf", "DejaVuSerif.ttf", "times.ttf"},
                New String() {"LiberationSerif-Bold.ttf", "DejaVuSerif-Bold.ttf", "timesbd.ttf"},
                New String() {"LiberationSerif-Italic.ttf", "DejaVuSerif-Italic.ttf", "timesi.ttf"},
                New String() {"LiberationSerif-BoldItalic.ttf", "DejaVuSerif-BoldItalic.ttf", "timesbi.ttf"}}},
            {Mono, {
                New String() {"LiberationMono-Regular.ttf", "DejaVuSansMono.ttf", "cour.ttf"},
                New String() {"LiberationMono-Bold.ttf", "DejaVuSansMono-Bold.ttf", "courbd.ttf"},
                New String() {"LiberationMono-Italic.ttf", "DejaVuSansMono-Oblique.ttf", "couri.ttf"},
                New String() {"LiberationMono-BoldItalic.ttf", "DejaVuSansMono-BoldOblique.ttf", "courbi.ttf"}}}}

        Private Shared _files As Dictionary(Of String, String)
        Private Shared ReadOnly Gate As New Object()

        ''' <summary>Every .ttf file under the usual font folders, by file name.</summary>
        Private Shared Function FontFiles() As Dictionary(Of String, String)
            SyncLock Gate
                If _files IsNot Nothing Then Return _files
                Dim found As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Dim home = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
                Dim folders = {"/usr/share/fonts", "/usr/local/share/fonts", Path.Combine(home, ".fonts"),
                               Path.Combine(home, ".local/share/fonts"), Environment.GetFolderPath(Environment.SpecialFolder.Fonts)}
                For Each folder In folders
                    If String.IsNullOrEmpty(folder) OrElse Not Directory.Exists(folder) Then Continue For
                    Try
                        For Each file In Directory.EnumerateFiles(folder, "*.ttf", SearchOption.AllDirectories)
                            Dim name = Path.GetFileName(file)
                            If Not found.ContainsKey(name) Then found(name) = file
                        Next
                    Catch ex As IOException
                    Catch ex As UnauthorizedAccessException
                    End Try
                Next
                _files = found
                Return found
            End SyncLock
        End Function

        Private Shared Function FindFace(candidates As String()) As String
            Dim files = FontFiles()
            For Each candidate In candidates
                If files.ContainsKey(candidate) Then Return files(candidate)
            Next
            Return Nothing
        End Function

        Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Dim family As String()() = Nothing
            If Not Faces.TryGetValue(familyName, family) Then family = Faces(Sans)
            Dim index = If(isBold, 1, 0) + If(isItalic, 2, 0)
            Dim file = FindFace(family(index))
            If file IsNot Nothing Then Return New FontResolverInfo(file)
            file = FindFace(family(0))
            If file Is Nothing Then file = FontFiles().Values.FirstOrDefault(Function(f) Not f.ToLowerInvariant().Contains("awesome"))
            If file Is Nothing Then Return Nothing
            Return New FontResolverInfo(file, isBold, isItalic)
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
            Return File.ReadAllBytes(faceName)
        End Function

        Private Shared _installed As Boolean

        ''' <summary>Installs the resolver once, as the main one or, when another is set, as the fallback.</summary>
        Friend Shared Sub Install()
            SyncLock Gate
                If _installed Then Return
                _installed = True
                If FindFace(Faces(Sans)(0)) Is Nothing AndAlso FontFiles().Count = 0 Then
                    Throw New InvalidOperationException("No TrueType font was found (the package fonts-dejavu-core provides one).")
                End If
                Try
                    If GlobalFontSettings.FontResolver Is Nothing Then
                        GlobalFontSettings.FontResolver = New ReportFontResolver()
                    ElseIf GlobalFontSettings.FallbackFontResolver Is Nothing Then
                        GlobalFontSettings.FallbackFontResolver = New ReportFontResolver()
                    End If
                Catch ex As InvalidOperationException
                End Try
            End SyncLock
        End Sub

        ''' <summary>The installed family GDI+ draws a report font with: the one whose file the PDF embeds.</summary>
        Friend Shared Function GdiFamilyFor(requested As String) As String
            Dim family = FamilyFor(requested)
            Dim file = FindFace(Faces(family)(0))
            If file Is Nothing OrElse Path.GetFileName(file).StartsWith("Liberation", StringComparison.OrdinalIgnoreCase) Then Return family
            If Path.GetFileName(file).StartsWith("DejaVu", StringComparison.OrdinalIgnoreCase) Then
                Return If(family = Mono, "DejaVu Sans Mono", If(family = Serif, "DejaVu Serif", "DejaVu Sans"))
            End If
            Return If(family = Mono, "Courier New", If(family = Serif, "Times New Roman", "Arial"))
        End Function

        ''' <summary>The family the renderer draws a report font with.</summary>
        Friend Shared Function FamilyFor(requested As String) As String
            Dim name = If(requested, "").ToLowerInvariant()
            If name.Contains("mono") OrElse name.Contains("courier") OrElse name.Contains("consolas") Then Return Mono
            If name.Contains("times") OrElse name.Contains("serif") AndAlso Not name.Contains("sans") OrElse
               name.Contains("georgia") OrElse name.Contains("cambria") OrElse name.Contains("garamond") Then Return Serif
            Return Sans
        End Function
    End Class

    ''' <summary>Text measuring and line breaking with the fonts the PDF is drawn with.</summary>
    Friend NotInheritable Class TextMetrics
        Private Sub New()
        End Sub

        Private Shared ReadOnly Gate As New Object()
        Private Shared _measure As XGraphics
        Private Shared ReadOnly FontCache As New Dictionary(Of String, XFont)()

        Friend Shared Function XFontFor(spec As FontSpec) As XFont
            ReportFontResolver.Install()
            Dim family = ReportFontResolver.FamilyFor(spec.Family)
            Dim key = family & "|" & spec.Size.ToString(Globalization.CultureInfo.InvariantCulture) & "|" & spec.Bold & spec.Italic & spec.Underline
            SyncLock Gate
                Dim font As XFont = Nothing
                If Not FontCache.TryGetValue(key, font) Then
                    Dim style = XFontStyleEx.Regular
                    If spec.Bold Then style = style Or XFontStyleEx.Bold
                    If spec.Italic Then style = style Or XFontStyleEx.Italic
                    If spec.Underline Then style = style Or XFontStyleEx.Underline
                    font = New XFont(family, spec.Size, style)
                    FontCache(key) = font
                End If
                Return font
            End SyncLock
        End Function

        Friend Shared Function Width(text As String, spec As FontSpec) As Double
            Dim font = XFontFor(spec)
            SyncLock Gate
                If _measure Is Nothing Then _measure = XGraphics.CreateMeasureContext(New XSize(10000, 10000), XGraphicsUnit.Point, XPageDirection.Downwards)
                Return _measure.MeasureString(text, font).Width
            End SyncLock
        End Function

        Friend Shared Function LineHeight(spec As FontSpec) As Double
            Return XFontFor(spec).GetHeight()
        End Function

        Private Const WordSlack As Double = 1.25

        ''' <summary>Breaks text into lines that fit the width: at its line breaks, then between words.</summary>
        Friend Shared Function Wrap(text As String, spec As FontSpec, maxWidth As Double) As List(Of String)
            Dim lines As New List(Of String)()
            If String.IsNullOrEmpty(text) Then Return lines
            Dim paragraphs = text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ChrW(10))
            For Each paragraph In paragraphs
                paragraph = paragraph.Replace(vbTab, "    ")
                If Width(paragraph, spec) <= maxWidth Then
                    lines.Add(paragraph)
                    Continue For
                End If
                Dim current = ""
                For Each word In SplitWords(paragraph)
                    Dim candidate = current & word
                    If current.Length > 0 AndAlso Width(candidate.TrimEnd(), spec) > maxWidth Then
                        lines.Add(current.TrimEnd())
                        current = word.TrimStart()
                    Else
                        current = candidate
                    End If
                    ' A single word is cut only when it is much wider than the box: the fonts here
                    ' are often a little wider than the ones the report was designed with.
                    While current.Length > 1 AndAlso Width(current.TrimEnd(), spec) > maxWidth * WordSlack
                        Dim cut = current.Length - 1
                        While cut > 1 AndAlso Width(current.Substring(0, cut), spec) > maxWidth
                            cut -= 1
                        End While
                        lines.Add(current.Substring(0, cut))
                        current = current.Substring(cut)
                    End While
                Next
                lines.Add(current.TrimEnd())
            Next
            Return lines
        End Function

        ''' <summary>Words with the spaces that follow them.</summary>
        Private Shared Iterator Function SplitWords(text As String) As IEnumerable(Of String)
            Dim start = 0
            Dim i = 0
            While i < text.Length
                If text(i) = " "c Then
                    While i < text.Length AndAlso text(i) = " "c
                        i += 1
                    End While
                    Yield text.Substring(start, i - start)
                    start = i
                Else
                    i += 1
                End If
            End While
            If start < text.Length Then Yield text.Substring(start)
        End Function
    End Class

End Namespace
