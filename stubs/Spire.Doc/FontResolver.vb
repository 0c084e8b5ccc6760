' Stand-in for Spire.Doc (no registry serves it): the fonts its PDF output draws with, found among the machine's TrueType fonts.
Imports System.IO
Imports PdfSharp.Fonts

Namespace Spire.Doc

    ''' <summary>
    ''' Resolves font family names to the machine's TrueType files: serif, monospaced or sans-serif faces by the
    ''' family's name, Liberation where installed (same widths as the Windows fonts), else DejaVu.
    ''' </summary>
    Friend Class SystemFontResolver
        Implements IFontResolver

        Private Shared ReadOnly Lock As New Object()
        Private Shared _files As Dictionary(Of String, String)
        Private Shared ReadOnly Cache As New Dictionary(Of String, Byte())(StringComparer.OrdinalIgnoreCase)

        ''' <summary>Installs this resolver unless the process has one already.</summary>
        Friend Shared Sub Install()
            SyncLock Lock
                If GlobalFontSettings.FontResolver IsNot Nothing Then Return
                Try
                    GlobalFontSettings.FontResolver = New SystemFontResolver()
                Catch ex As InvalidOperationException
                    ' Fonts were resolved already: the resolver in use stays.
                End Try
            End SyncLock
        End Sub

        Private Shared ReadOnly Property Files As Dictionary(Of String, String)
            Get
                SyncLock Lock
                    If _files Is Nothing Then
                        _files = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                        Dim roots As New List(Of String) From {"/usr/share/fonts", "/usr/local/share/fonts",
                            Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".fonts"),
                            Environment.GetFolderPath(Environment.SpecialFolder.Fonts)}
                        For Each root As String In roots
                            If String.IsNullOrEmpty(root) OrElse Not Directory.Exists(root) Then Continue For
                            For Each f As String In Directory.EnumerateFiles(root, "*.*", SearchOption.AllDirectories)
                                If f.EndsWith(".ttf", StringComparison.OrdinalIgnoreCase) Then
                                    Dim name As String = Path.GetFileNameWithoutExtension(f)
                                    If Not _files.ContainsKey(name) Then _files(name) = f
                                End If
                            Next
                        Next
                    End If
                    Return _files
                End SyncLock
            End Get
        End Property

        Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Dim family As String = If(familyName, "").ToLowerInvariant()
            Dim kind As String = "Sans"
            If family.Contains("mono") OrElse family.Contains("courier") OrElse family.Contains("consolas") Then
                kind = "Mono"
            ElseIf (family.Contains("serif") AndAlso Not family.Contains("sans")) OrElse family.Contains("times") OrElse family.Contains("georgia") OrElse
                   family.Contains("cambria") OrElse family.Contains("garamond") OrElse family.Contains("book") Then
                kind = "Serif"
            End If
            Dim liberation As String = "Liberation" & kind & "-" & If(isBold, If(isItalic, "BoldItalic", "Bold"), If(isItalic, "Italic", "Regular"))
            Dim dejaVuBase As String = If(kind = "Sans", "DejaVuSans", If(kind = "Mono", "DejaVuSansMono", "DejaVuSerif"))
            Dim dejaVuItalic As String = If(kind = "Serif", "Italic", "Oblique")
            Dim dejaVu As String = dejaVuBase & If(isBold OrElse isItalic, "-", "") & If(isBold, "Bold", "") & If(isItalic, dejaVuItalic, "")
            For Each candidate As String In {liberation, dejaVu, "Liberation" & kind & "-Regular", dejaVuBase, "arial", "DejaVuSans"}
                If Files.ContainsKey(candidate) Then
                    Dim face As String = Path.GetFileNameWithoutExtension(Files(candidate))
                    Dim simulateBold As Boolean = isBold AndAlso Not face.Contains("Bold") AndAlso Not face.EndsWith("bd", StringComparison.OrdinalIgnoreCase)
                    Dim simulateItalic As Boolean = isItalic AndAlso Not face.Contains("Italic") AndAlso Not face.Contains("Oblique")
                    Return New FontResolverInfo(candidate, simulateBold, simulateItalic)
                End If
            Next
            Throw New InvalidOperationException("No TrueType font is installed (looked for Liberation and DejaVu).")
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
            SyncLock Lock
                Dim data As Byte() = Nothing
                If Not Cache.TryGetValue(faceName, data) Then
                    data = File.ReadAllBytes(Files(faceName))
                    Cache(faceName) = data
                End If
                Return data
            End SyncLock
        End Function
    End Class

End Namespace
