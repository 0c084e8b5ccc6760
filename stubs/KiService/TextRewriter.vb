' Stands in for the KI service's text rewrite: sentences and spacing normalised, then shaped for the style the chat form asks for.
Imports System.Text.RegularExpressions

Public NotInheritable Class TextRewriter

    Private Shared ReadOnly Abbreviations As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "z", "b", "bzw", "ca", "nr", "usw", "ggf", "dr", "hr", "fr", "inkl", "zzgl", "evtl", "etc", "vgl", "d", "h", "u", "a", "s", "str", "tel", "abs", "bzgl", "max", "min", "mind", "geb", "st"}
    Private Shared ReadOnly Greeting As New Regex("^(hallo|hi|moin|servus|guten\s+(tag|morgen|abend)|sehr\s+geehrte[rs]?|liebe[rs]?)\b", RegexOptions.IgnoreCase)
    Private Shared ReadOnly Closing As New Regex("^(mit\s+freundlichen\s+grüßen|freundliche\s+grüße|viele\s+grüße|beste\s+grüße|herzliche\s+grüße|liebe\s+grüße|schöne\s+grüße|gruß|grüße|lg|vg|mfg)\b", RegexOptions.IgnoreCase)
    Private Shared ReadOnly ListItem As New Regex("^\s*([-*•]|\d+[.)])\s+")
    Private Shared ReadOnly Informal As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"ok", "in Ordnung"}, {"okay", "in Ordnung"}, {"super", "sehr gut"}, {"kriegen", "erhalten"}, {"kriegt", "erhält"},
        {"klappt", "funktioniert"}, {"klappen", "funktionieren"}, {"gucken", "prüfen"}, {"checken", "prüfen"},
        {"infos", "Informationen"}, {"info", "Information"}, {"asap", "schnellstmöglich"}, {"bzgl.", "bezüglich"}, {"sorry", "Entschuldigung"}}
    Private Shared ReadOnly ClosingWords As New Dictionary(Of String, String) From {
        {"lg", "Liebe Grüße"}, {"vg", "Viele Grüße"}, {"mfg", "Mit freundlichen Grüßen"}, {"gruß", "Gruß"}, {"grüße", "Grüße"}}
    Private Shared ReadOnly WebEndings As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "de", "com", "net", "org", "eu", "at", "ch", "io", "info", "html", "htm", "pdf", "xml", "csv", "txt", "doc", "docx", "xlsx", "jpg", "png", "zip"}
    Private Shared ReadOnly Fillers As String() = {"eigentlich", "halt", "quasi", "irgendwie", "sozusagen", "echt", "mal", "wirklich", "einfach", "übrigens", "nun", "ganz"}

    ''' <summary>A block of the text: a paragraph of sentences, or one list line.</summary>
    Private Class Block
        Public Sentences As New List(Of String)
        Public IsList As Boolean
    End Class

    ''' <summary>Returns Nothing for a style the service does not know.</summary>
    Public Shared Function Rewrite(text As String, style As String) As String
        ' The salutation and the closing formula are taken off first, so each style can set its own.
        Dim lines As List(Of String) = text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ChrW(10)).ToList()
        Dim greetingLine As String = TakeGreeting(lines)
        Dim closingLines As List(Of String) = TakeClosing(lines)
        Dim blocks As List(Of Block) = Normalize(String.Join(vbLf, lines))
        If blocks.Count = 0 AndAlso greetingLine Is Nothing Then Return ""

        Dim opening As New List(Of String)
        Dim ending As New List(Of String)
        Dim closingText As String = If(closingLines.Count = 0, Nothing, String.Join(vbLf, closingLines))
        Select Case style
            Case "Professionell"
                For Each block As Block In blocks
                    block.Sentences = block.Sentences.Select(Function(s) Formal(s)).ToList()
                Next
                If greetingLine IsNot Nothing Then greetingLine = Regex.Replace(greetingLine, "^(hallo|hi|moin|servus)\b", "Guten Tag", RegexOptions.IgnoreCase)
                If closingText IsNot Nothing Then closingText = Regex.Replace(closingText, "^((viele|liebe|schöne|beste|herzliche)\s+grüße|gruß|grüße)\b", "Mit freundlichen Grüßen", RegexOptions.IgnoreCase)
            Case "Freundlich"
                If greetingLine Is Nothing Then greetingLine = "Guten Tag,"
                closingText = If(closingText Is Nothing, "Herzliche Grüße", Regex.Replace(closingText, "^(mit\s+)?freundlichen?\s+grüßen?", "Herzliche Grüße", RegexOptions.IgnoreCase))
            Case "Kurz und sachlich"
                greetingLine = Nothing
                closingText = Nothing
                Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                For Each block As Block In blocks
                    block.Sentences = block.Sentences.Select(Function(x) Plain(x)).Where(Function(x) x <> "" AndAlso seen.Add(x)).ToList()
                Next
                blocks.RemoveAll(Function(x) x.Sentences.Count = 0)
            Case "Ausführlich"
                Dim spread As New List(Of Block)
                For Each block As Block In blocks
                    If block.IsList Then
                        spread.Add(block)
                    Else
                        spread.AddRange(block.Sentences.Select(Function(s) New Block With {.Sentences = New List(Of String) From {s}}))
                    End If
                Next
                blocks = spread
                Dim named As List(Of String) = MainTopics(blocks)
                If named.Count > 0 Then ending.Add("Für Rückfragen zu " & JoinGerman(named) & " stehe ich Ihnen gern zur Verfügung.")
            Case "Supportantwort"
                If greetingLine Is Nothing Then greetingLine = "Guten Tag,"
                If Not StartsWith(blocks, "^(vielen\s+)?dank") Then opening.Add("Vielen Dank für Ihre Nachricht.")
                ending.Add("Sollten Sie weitere Fragen haben, melden Sie sich gern bei uns.")
                If closingText Is Nothing Then closingText = "Mit freundlichen Grüßen"
            Case "Vertrieblich"
                Dim named As List(Of String) = MainTopics(blocks)
                ending.Add("Gern erstellen wir Ihnen " & If(named.Count > 0, "zu " & JoinGerman(named) & " ", "dazu ") & "ein individuelles Angebot.")
                If closingText Is Nothing Then closingText = "Mit freundlichen Grüßen"
            Case "Entschuldigend"
                If Not blocks.Any(Function(b) b.Sentences.Any(Function(x) Regex.IsMatch(x, "entschuldig", RegexOptions.IgnoreCase))) Then opening.Add("Bitte entschuldigen Sie die entstandenen Unannehmlichkeiten.")
                ending.Add("Vielen Dank für Ihr Verständnis.")
                If closingText Is Nothing Then closingText = "Mit freundlichen Grüßen"
            Case Else
                Return Nothing
        End Select

        Dim parts As New List(Of String)
        If greetingLine IsNot Nothing Then parts.Add(greetingLine)
        If opening.Count > 0 Then parts.Add(String.Join(" ", opening))
        Dim listLines As New List(Of String)
        For Each block As Block In blocks
            If block.IsList Then
                listLines.Add(block.Sentences(0))
                Continue For
            End If
            If listLines.Count > 0 Then parts.Add(String.Join(vbLf, listLines)) : listLines.Clear()
            parts.Add(String.Join(" ", block.Sentences))
        Next
        If listLines.Count > 0 Then parts.Add(String.Join(vbLf, listLines))
        If ending.Count > 0 Then parts.Add(String.Join(" ", ending))
        If closingText IsNot Nothing Then parts.Add(closingText)
        Return String.Join(vbLf & vbLf, parts)
    End Function

    ''' <summary>The salutation: the first line up to its comma, or the whole first line when it is short.</summary>
    Private Shared Function TakeGreeting(lines As List(Of String)) As String
        Dim first As Integer = lines.FindIndex(Function(l) l.Trim() <> "")
        If first < 0 OrElse Not Greeting.IsMatch(lines(first).Trim()) Then Return Nothing
        Dim line As String = lines(first).Trim()
        Dim comma As Integer = line.IndexOf(","c)
        Dim salutation As String
        If comma > 0 Then
            salutation = line.Substring(0, comma)
            lines(first) = line.Substring(comma + 1)
        ElseIf line.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Length <= 5 Then
            salutation = line.TrimEnd("."c, "!"c)
            lines(first) = ""
        Else
            Return Nothing
        End If
        salutation = Regex.Replace(Tidy(salutation), "\b(herrn?|frau)\s+(\p{L})", Function(m) UpperFirst(m.Groups(1).Value) & " " & m.Groups(2).Value.ToUpper(), RegexOptions.IgnoreCase)
        Return UpperFirst(salutation) & ","
    End Function

    ''' <summary>The closing formula and the lines after it (the name), taken from the last few lines.</summary>
    Private Shared Function TakeClosing(lines As List(Of String)) As List(Of String)
        Dim filled As List(Of Integer) = Enumerable.Range(0, lines.Count).Where(Function(i) lines(i).Trim() <> "").ToList()
        For Each index As Integer In filled.Skip(Math.Max(0, filled.Count - 4))
            Dim line As String = lines(index).Trim()
            If Closing.IsMatch(line) AndAlso line.Length <= 40 Then
                Dim result As List(Of String) = lines.Skip(index).Select(Function(l) Tidy(l).TrimEnd("."c, ","c, "!"c)).Where(Function(l) l <> "").ToList()
                result(0) = ClosingWords.Aggregate(result(0), Function(acc, pair) Regex.Replace(acc, "^" & pair.Key & "\b", pair.Value, RegexOptions.IgnoreCase))
                result(0) = UpperFirst(result(0))
                lines.RemoveRange(index, lines.Count - index)
                Return result
            End If
        Next
        Return New List(Of String)
    End Function

    ''' <summary>Splits the text into paragraphs and list lines, and each paragraph into clean sentences.</summary>
    Private Shared Function Normalize(text As String) As List(Of Block)
        Dim blocks As New List(Of Block)
        Dim paragraphs As String() = Regex.Split(text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf), "\n[ \t]*\n")
        For Each paragraph As String In paragraphs
            Dim running As New List(Of String)
            For Each line As String In paragraph.Split(ChrW(10))
                If ListItem.IsMatch(line) Then
                    AddParagraph(blocks, String.Join(" ", running))
                    running.Clear()
                    Dim marker As Match = ListItem.Match(line)
                    Dim item As String = Tidy(line.Substring(marker.Length))
                    If item <> "" Then blocks.Add(New Block With {.IsList = True, .Sentences = New List(Of String) From {marker.Groups(1).Value & " " & UpperFirst(item)}})
                Else
                    running.Add(line)
                End If
            Next
            AddParagraph(blocks, String.Join(" ", running))
        Next
        Return blocks
    End Function

    Private Shared Sub AddParagraph(blocks As List(Of Block), text As String)
        Dim clean As String = Tidy(text)
        If clean = "" Then Return
        Dim block As New Block
        For Each sentence As String In SplitSentences(clean)
            Dim s As String = UpperFirst(sentence.Trim())
            If s = "" Then Continue For
            If Not Regex.IsMatch(s, "[.!?:,;]$|[.!?][""“”'»)]$") Then s &= "."
            block.Sentences.Add(s)
        Next
        If block.Sentences.Count > 0 Then blocks.Add(block)
    End Sub

    ''' <summary>One space between words, none before punctuation, one after it; doubled marks and words once.</summary>
    Private Shared Function Tidy(text As String) As String
        Dim s As String = Regex.Replace(text, "\s+", " ").Trim()
        s = Regex.Replace(s, "\s+([.,;:!?)])", "$1")
        s = Regex.Replace(s, "\(\s+", "(")
        s = Regex.Replace(s, "([!?,;])\1+", "$1")
        s = Regex.Replace(s, "\.{4,}", "...")
        s = Regex.Replace(s, "([,;:!?])(?=\p{L})", "$1 ")
        s = Regex.Replace(s, "(?<![\p{L}\p{N}.@/])(\p{L}{3,})\.(\p{L}{2,})(?![\p{L}\p{N}.@/])", Function(m) If(WebEndings.Contains(m.Groups(2).Value), m.Value, m.Groups(1).Value & ". " & m.Groups(2).Value))
        s = Regex.Replace(s, "\b(\p{L}+)(\s+\1\b)+", "$1", RegexOptions.IgnoreCase)
        Return s
    End Function

    Private Shared Function SplitSentences(text As String) As List(Of String)
        Dim sentences As New List(Of String)
        Dim start As Integer = 0
        For Each m As Match In Regex.Matches(text, "[.!?]+[""“”'»)]?\s+(?=[\p{L}\d""„«(])")
            Dim before As String = text.Substring(start, m.Index - start)
            Dim lastWord As Match = Regex.Match(before, "(\p{L}+|\p{N}+)$")
            ' An abbreviation, an initial or an ordinal number does not end the sentence.
            If text(m.Index) = "."c AndAlso lastWord.Success AndAlso (Abbreviations.Contains(lastWord.Value) OrElse lastWord.Value.Length = 1 OrElse Char.IsDigit(lastWord.Value(0))) Then Continue For
            sentences.Add(text.Substring(start, m.Index + m.Length - start).Trim())
            start = m.Index + m.Length
        Next
        If start < text.Length Then sentences.Add(text.Substring(start).Trim())
        Return sentences
    End Function

    Private Shared Function StartsWith(blocks As List(Of Block), pattern As String) As Boolean
        Return blocks.Count > 0 AndAlso Regex.IsMatch(blocks(0).Sentences(0), pattern, RegexOptions.IgnoreCase)
    End Function

    Private Shared Function UpperFirst(s As String) As String
        For i As Integer = 0 To s.Length - 1
            If Char.IsLetter(s(i)) Then Return s.Substring(0, i) & Char.ToUpper(s(i)) & s.Substring(i + 1)
            If Char.IsDigit(s(i)) Then Return s
        Next
        Return s
    End Function

    Private Shared Function Formal(sentence As String) As String
        Dim s As String = Regex.Replace(sentence, "(?<![\p{L}])(\p{L}+\.?)(?![\p{L}])", Function(m)
                                                                                         Dim word As String = m.Groups(1).Value
                                                                                         Dim replacement As String = Nothing
                                                                                         If Informal.TryGetValue(word, replacement) Then Return replacement
                                                                                         If word.EndsWith(".") AndAlso Informal.TryGetValue(word.TrimEnd("."c), replacement) Then Return replacement & "."
                                                                                         Return word
                                                                                     End Function)
        s = Regex.Replace(s, "!+$", ".")
        Return UpperFirst(s)
    End Function

    Private Shared Function Plain(sentence As String) As String
        Dim s As String = sentence
        For Each filler As String In Fillers
            s = Regex.Replace(s, "(?<![\p{L}])" & filler & "(?![\p{L}])\s?", "", RegexOptions.IgnoreCase)
        Next
        s = Regex.Replace(s, "\s+([.,;:!?])", "$1")
        s = Regex.Replace(s, "\s{2,}", " ").Trim()
        s = Regex.Replace(s, "!+$", ".")
        Return UpperFirst(s)
    End Function

    ''' <summary>The nouns named most often in the text (capitalised words not at a sentence start), at most two.</summary>
    Private Shared Function MainTopics(blocks As List(Of Block)) As List(Of String)
        Dim counts As New Dictionary(Of String, Integer)
        Dim order As New List(Of String)
        For Each block As Block In blocks
            For Each sentence As String In block.Sentences
                Dim words As MatchCollection = Regex.Matches(sentence, "\p{L}[\p{L}-]*")
                For i As Integer = 1 To words.Count - 1
                    Dim w As String = words(i).Value
                    If w.Length < 4 OrElse Not Char.IsUpper(w(0)) OrElse w.ToUpperInvariant() = w OrElse Researcher.IsStopword(w) Then Continue For
                    If Not counts.ContainsKey(w) Then counts(w) = 0 : order.Add(w)
                    counts(w) += 1
                Next
            Next
        Next
        Return order.OrderByDescending(Function(w) counts(w)).ThenBy(Function(w) order.IndexOf(w)).Take(2).ToList()
    End Function

    Private Shared Function JoinGerman(words As List(Of String)) As String
        If words.Count = 1 Then Return words(0)
        Return String.Join(", ", words.Take(words.Count - 1)) & " und " & words.Last()
    End Function

End Class
