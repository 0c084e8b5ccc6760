' Stands in for the KI service's research: the question's key words are looked up in the attached files and in an optional folder of text files, and the best passages are quoted.
Imports System.Text.RegularExpressions

Public NotInheritable Class Researcher

    Private Const MaxPassages As Integer = 5
    Private Const MaxFileBytes As Long = 1048576
    Private Shared ReadOnly TextExtensions As String() = {".txt", ".md", ".csv", ".log", ".json", ".xml"}
    Private Shared ReadOnly Stopwords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "der", "die", "das", "den", "dem", "des", "ein", "eine", "einer", "eines", "einem", "einen", "und", "oder", "aber",
        "wie", "was", "wer", "wem", "wen", "wo", "wann", "warum", "wieso", "weshalb", "welche", "welcher", "welches", "welchen", "welchem",
        "ist", "sind", "war", "waren", "wird", "werden", "wurde", "wurden", "hat", "haben", "hatte", "hatten", "kann", "können", "könnte",
        "muss", "müssen", "soll", "sollen", "sollte", "darf", "ich", "du", "er", "sie", "es", "wir", "ihr", "mir", "mich", "dir", "dich",
        "uns", "euch", "ihm", "ihn", "ihnen", "sich", "mit", "von", "vom", "zu", "zum", "zur", "für", "auf", "aus", "bei", "beim", "nach",
        "über", "unter", "vor", "im", "in", "an", "am", "um", "als", "auch", "noch", "nur", "nicht", "kein", "keine", "keinen", "mein",
        "meine", "dein", "sein", "seine", "unser", "unsere", "euer", "bitte", "gibt", "gib", "geben", "mal", "doch", "schon", "sehr",
        "mehr", "dass", "daß", "wenn", "dann", "denn", "weil", "ob", "bis", "seit", "durch", "gegen", "ohne", "diese", "dieser", "dieses",
        "diesen", "jetzt", "hier", "dort", "alle", "alles", "viel", "viele", "man", "erkläre", "erklären", "nenne", "nennen", "zeige",
        "zeigen", "suche", "suchen", "finde", "finden", "sage", "sagen", "weiß", "wissen", "möchte", "möchten", "gerne", "gern", "etwas", "hoch", "lange", "groß",
        "the", "and", "for", "what", "how", "why", "who", "when", "where", "which", "are", "is", "of", "to", "on", "with", "this", "that"}

    Public Shared Function IsStopword(word As String) As Boolean
        Return Stopwords.Contains(word)
    End Function

    Public Shared Function Keywords(question As String) As List(Of String)
        Dim words As New List(Of String)
        For Each m As Match In Regex.Matches(If(question, ""), "\p{L}[\p{L}\p{N}-]*|\p{N}{2,}")
            Dim w As String = m.Value.Trim("-"c).ToLowerInvariant()
            If (w.Length >= 3 OrElse Char.IsDigit(w(0))) AndAlso Not Stopwords.Contains(w) AndAlso Not words.Contains(w) Then words.Add(w)
        Next
        Return words
    End Function

    Public Shared Function CorpusFiles(directory As String) As List(Of SourceText)
        Dim files As New List(Of SourceText)
        If String.IsNullOrEmpty(directory) OrElse Not IO.Directory.Exists(directory) Then Return files
        For Each file As String In IO.Directory.GetFiles(directory, "*", SearchOption.AllDirectories).OrderBy(Function(f) f, StringComparer.Ordinal)
            If Not TextExtensions.Contains(IO.Path.GetExtension(file).ToLowerInvariant()) OrElse New FileInfo(file).Length > MaxFileBytes Then Continue For
            files.Add(New SourceText With {.Name = IO.Path.GetFileName(file), .Content = IO.File.ReadAllText(file, Encoding.UTF8)})
        Next
        Return files
    End Function
    ''' <summary>A passage of a source: its text as quoted, and the part of it that carries values (a CSV row without its header names).</summary>
    Private Class Passage
        Public Text As String
        Public Values As String
        Public Source As String
        Public Position As Integer
        Public Score As Integer
        Public ValueScore As Integer
    End Class

    Public Shared Function Answer(question As String, keywords As List(Of String), sources As List(Of SourceText)) As String
        Dim stems As List(Of String) = keywords.Select(Function(k) Stem(k)).ToList()
        Dim found As New List(Of Passage)
        For Each source As SourceText In sources
            For Each passage As Passage In Passages(source)
                passage.Position = found.Count
                passage.Score = stems.Where(Function(k) Contains(passage.Text, k)).Count()
                passage.ValueScore = stems.Where(Function(k) Contains(passage.Values, k)).Count()
                If passage.Score > 0 Then found.Add(passage)
            Next
        Next
        ' Where some passage holds a value the question names, passages that only share header names are left out.
        If found.Any(Function(f) f.ValueScore > 0) Then found.RemoveAll(Function(f) f.ValueScore = 0)
        Dim best As List(Of Passage) = found.OrderByDescending(Function(f) f.ValueScore).ThenByDescending(Function(f) f.Score).ThenBy(Function(f) f.Position).Take(MaxPassages).ToList()
        Dim missing As List(Of String) = keywords.Where(Function(k, i) Not best.Any(Function(b) Contains(b.Text, stems(i)))).ToList()

        Dim sb As New StringBuilder()
        Dim sourceNames As String = If(sources.Count = 0, "keine Quellen", String.Join(", ", sources.Select(Function(s) s.Name)))
        If best.Count = 0 Then
            sb.Append("Zu den Stichworten " & String.Join(", ", keywords) & " steht in den vorliegenden Quellen (" & sourceNames & ") nichts.")
            If sources.Count = 0 Then sb.Append(" Hängen Sie Dateien mit den nötigen Angaben an, dann werden sie durchsucht.")
            Return sb.ToString()
        End If
        sb.Append("Zu Ihrer Frage (Stichworte: " & String.Join(", ", keywords) & ") stehen in " & best.Select(Function(b) b.Source).Distinct().Count().ToString() & " Quelle(n) diese Angaben:")
        sb.Append(vbLf)
        For Each b As Passage In best.OrderBy(Function(x) x.Position)
            sb.Append(vbLf & "• " & b.Text & " (Quelle: " & b.Source & ")")
        Next
        If missing.Count > 0 Then sb.Append(vbLf & vbLf & "Ohne Fundstelle: " & String.Join(", ", missing) & ".")
        Return sb.ToString()
    End Function

    Private Shared Function Contains(text As String, keyStem As String) As Boolean
        Return Regex.Matches(text.ToLowerInvariant(), "\p{L}[\p{L}\p{N}-]*|\p{N}{2,}").Cast(Of Match)().Any(Function(m) Matches(Stem(m.Value), keyStem))
    End Function

    ''' <summary>Lines of a file; a long line is split into its sentences; a CSV row is named by the header.</summary>
    Private Shared Function Passages(source As SourceText) As List(Of Passage)
        Dim result As New List(Of Passage)
        Dim lines As String() = If(source.Content, "").Replace(vbCr, "").Split(ChrW(10))
        If If(source.Name, "").EndsWith(".csv", StringComparison.OrdinalIgnoreCase) AndAlso lines.Length > 1 Then
            Dim separator As Char = If(lines(0).Count(Function(c) c = ";"c) >= lines(0).Count(Function(c) c = ","c), ";"c, ","c)
            Dim header As String() = lines(0).Split(separator).Select(Function(h) h.Trim().Trim(""""c)).ToArray()
            For Each line As String In lines.Skip(1).Where(Function(l) l.Trim() <> "")
                Dim cells As String() = line.Split(separator).Select(Function(c) c.Trim().Trim(""""c)).ToArray()
                result.Add(New Passage With {
                    .Text = String.Join(", ", cells.Select(Function(c, i) If(i < header.Length AndAlso header(i) <> "", header(i) & ": ", "") & c)),
                    .Values = String.Join(" ", cells), .Source = source.Name})
            Next
            Return result
        End If
        For Each line As String In lines
            Dim clean As String = Regex.Replace(line, "\s+", " ").Trim()
            If clean = "" Then Continue For
            Dim parts As IEnumerable(Of String) = If(clean.Length <= 300, {clean}, Regex.Split(clean, "(?<=[.!?])\s+").Where(Function(s) s <> "").Select(Function(s) If(s.Length > 300, s.Substring(0, 300) & " …", s)))
            result.AddRange(parts.Select(Function(s) New Passage With {.Text = s, .Values = s, .Source = source.Name}))
        Next
        Return result
    End Function

    ''' <summary>A plain German stem: common endings taken off while four letters stay.</summary>
    Private Shared Function Stem(word As String) As String
        Dim w As String = word.ToLowerInvariant().Trim("-"c)
        For Each ending As String In {"en", "er", "es", "em", "e", "n", "s"}
            If w.EndsWith(ending, StringComparison.Ordinal) AndAlso w.Length - ending.Length >= 4 Then Return w.Substring(0, w.Length - ending.Length)
        Next
        Return w
    End Function

    ''' <summary>Same stem, or the key word's stem inside a compound word.</summary>
    Private Shared Function Matches(token As String, keyStem As String) As Boolean
        Return token = keyStem OrElse (keyStem.Length >= 5 AndAlso token.Contains(keyStem))
    End Function

End Class
