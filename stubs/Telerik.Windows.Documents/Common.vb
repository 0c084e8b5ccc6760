' Stand-in for Telerik Document Processing (not served by any registry): the format provider base and shared helpers.
Imports System.IO
Imports System.Runtime.ExceptionServices
Imports System.Text
Imports System.Threading.Tasks
Imports PdfSharp.Fonts

Namespace Telerik.Windows.Documents.Common.FormatProviders

    ''' <summary>Base of the importing providers: reads the whole input, then builds the document within the time limit.</summary>
    Public MustInherit Class FormatProviderBase(Of T)

        Public Function Import(input As Stream, Optional timeout As TimeSpan? = Nothing) As T
            If input Is Nothing Then Throw New ArgumentNullException(NameOf(input))
            Return Import(Helpers.ReadAll(input), timeout)
        End Function

        Public Function Import(input As Byte(), Optional timeout As TimeSpan? = Nothing) As T
            If input Is Nothing Then Throw New ArgumentNullException(NameOf(input))
            Return Helpers.WithTimeout(Function() ImportCore(input), timeout)
        End Function

        Protected MustOverride Function ImportCore(input As Byte()) As T

    End Class

End Namespace

Namespace Telerik.Windows.Documents

    Friend Module Helpers

        Friend Function ReadAll(input As Stream) As Byte()
            Dim ms = TryCast(input, MemoryStream)
            If ms IsNot Nothing AndAlso ms.Position = 0 Then Return ms.ToArray()
            Using copy As New MemoryStream()
                input.CopyTo(copy)
                Return copy.ToArray()
            End Using
        End Function

        ''' <summary>Runs work and gives up with a TimeoutException once the limit has passed.</summary>
        Friend Function WithTimeout(Of TResult)(work As Func(Of TResult), timeout As TimeSpan?) As TResult
            If Not timeout.HasValue Then Return work()
            Dim task = System.Threading.Tasks.Task.Run(work)
            Try
                If Not task.Wait(timeout.Value) Then
                    Throw New TimeoutException("The operation did not finish within " & timeout.Value.ToString() & ".")
                End If
            Catch ex As AggregateException
                ExceptionDispatchInfo.Capture(ex.GetBaseException()).Throw()
            End Try
            Return task.Result
        End Function

        ''' <summary>Text of a file: BOM first, then strict UTF-8, else the Windows ANSI page.</summary>
        Friend Function DecodeText(data As Byte()) As String
            If data.Length >= 3 AndAlso data(0) = &HEF AndAlso data(1) = &HBB AndAlso data(2) = &HBF Then
                Return Encoding.UTF8.GetString(data, 3, data.Length - 3)
            End If
            If data.Length >= 2 AndAlso data(0) = &HFF AndAlso data(1) = &HFE Then Return Encoding.Unicode.GetString(data, 2, data.Length - 2)
            If data.Length >= 2 AndAlso data(0) = &HFE AndAlso data(1) = &HFF Then Return Encoding.BigEndianUnicode.GetString(data, 2, data.Length - 2)
            Try
                Return New UTF8Encoding(False, True).GetString(data)
            Catch ex As DecoderFallbackException
                Return Encoding.GetEncoding(1252).GetString(data)
            End Try
        End Function

        Private _fontsSet As Boolean

        ''' <summary>Gives PDFsharp the machine's fonts once, or as the fallback when another part already gave it a resolver.</summary>
        Friend Sub EnsureFonts()
            SyncLock GetType(Helpers)
                If _fontsSet Then Return
                _fontsSet = True
                If Environment.OSVersion.Platform = PlatformID.Win32NT Then Return
                ' Another part may have set its resolver and used it already; PDFsharp then
                ' refuses a second one, and the first serves every family too.
                Try
                    If GlobalFontSettings.FontResolver Is Nothing Then
                        GlobalFontSettings.FontResolver = New FileFontResolver()
                    ElseIf GlobalFontSettings.FallbackFontResolver Is Nothing Then
                        GlobalFontSettings.FallbackFontResolver = New FileFontResolver()
                    End If
                Catch ex As InvalidOperationException
                End Try
            End SyncLock
        End Sub

        ''' <summary>The family used for text that PDF output draws.</summary>
        Friend ReadOnly Property TextFontFamily As String
            Get
                Return If(Environment.OSVersion.Platform = PlatformID.Win32NT, "Arial", "DejaVu Sans")
            End Get
        End Property

    End Module

    ''' <summary>Finds a font file for any family: the file named after the family, else DejaVu Sans, else the first TrueType font found.</summary>
    Friend Class FileFontResolver
        Implements IFontResolver

        Private Shared ReadOnly Dirs As String() = {"/usr/share/fonts", "/usr/local/share/fonts",
            Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".fonts")}
        Private ReadOnly _files As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Sub New()
            For Each d In Dirs
                If Not Directory.Exists(d) Then Continue For
                For Each f In Directory.GetFiles(d, "*.ttf", SearchOption.AllDirectories)
                    Dim key = Path.GetFileNameWithoutExtension(f)
                    If Not _files.ContainsKey(key) Then _files(key) = f
                Next
            Next
        End Sub

        Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Dim baseName = familyName.Replace(" ", "")
            Dim suffixes = If(isBold AndAlso isItalic, {"-BoldOblique", "-BoldItalic", "BI", "-Bold", ""},
                           If(isBold, {"-Bold", "bd", "B", ""}, If(isItalic, {"-Oblique", "-Italic", "i", "I", ""}, {"", "-Regular"})))
            For Each candidate In {baseName, "DejaVuSans"}
                For Each s In suffixes
                    If _files.ContainsKey(candidate & s) Then
                        Dim simulateBold = isBold AndAlso Not (s.Contains("B") OrElse s.Contains("b"))
                        Dim simulateItalic = isItalic AndAlso Not (s.Contains("I") OrElse s.Contains("i") OrElse s.Contains("O"))
                        Return New FontResolverInfo(candidate & s, simulateBold, simulateItalic)
                    End If
                Next
            Next
            If _files.Count = 0 Then Return Nothing
            Return New FontResolverInfo(_files.Keys.OrderBy(Function(k) k).First(), isBold, isItalic)
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
            Dim f As String = Nothing
            If _files.TryGetValue(faceName, f) Then Return File.ReadAllBytes(f)
            Return Nothing
        End Function

    End Class

End Namespace
