''' <summary>
''' Help window of the letter editors (WordForm1, SerWordForm1): the placeholders a template may
''' hold and what the editor puts in their place when it opens a letter for a contact.
''' </summary>
Public Class HilfeTextverarbeitung

    ''' <summary>
    ''' Builds the help text at load time from this array. Each entry becomes one line, a vbTab
    ''' separates placeholder and explanation, and empty strings give the blank lines between
    ''' groups. Doubled quotes inside the literals print as single quotation marks.
    ''' </summary>
    Private Sub HilfeTextverarbeitung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The list is fixed text, so when the letter editors gain or change a placeholder, this
        ' array has to be edited by hand to match.
        Dim Zeilen As String() = {
            "Platzhalter in Vorlagen",
            "",
            "Beim Öffnen eines Briefes für einen Kontakt (bei Serienbriefen für jeden Empfänger) ersetzt die Textverarbeitung die folgenden Platzhalter. Sie werden in Großbuchstaben zwischen zwei # geschrieben.",
            "",
            "#DATUM#" & vbTab & "das heutige Datum",
            "#KUNDENNR#" & vbTab & "die Ident-Nr. des Kontakts",
            "#MGLNR#" & vbTab & "die Mitglieds-Nr.",
            "",
            "Empfänger und Anschrift",
            "#ANREDETEXT#" & vbTab & "die Briefanrede, z. B. ""Sehr geehrte Frau Muster""; ohne Anrede ""Sehr geehrte Damen und Herren"". Ist beim Kontakt eine eigene Briefanrede hinterlegt, wird diese verwendet.",
            "#ANREDE_TITEL#" & vbTab & "Anrede und Titel über dem Namen (bei Firmen leer)",
            "#NAME#" & vbTab & "Vor- und Nachname, bei Firmen Firma mit Zusatz bzw. Ansprechpartner",
            "#VORNAME#" & vbTab & "der Vorname",
            "#NACHNAME#" & vbTab & "der Nachname",
            "#ANREDE_TITEL_NAME#" & vbTab & "Anrede, Titel und Name",
            "#ANREDE_TITEL_NACHNAME#" & vbTab & "Anrede, Titel und Nachname",
            "#ADRESSE#" & vbTab & "Straße mit Adresszusätzen",
            "#PLZ#" & vbTab & "die Postleitzahl",
            "#ORT#" & vbTab & "der Ort",
            "#LAND#" & vbTab & "das Land",
            "",
            "Persönliche Daten und Mitgliedschaft",
            "#GEBDATUM#" & vbTab & "das Geburtsdatum",
            "#GEB_DAT#" & vbTab & "der Geburtstag im laufenden Jahr",
            "#LV#" & vbTab & "der Landesverband",
            "#AK#" & vbTab & "der Arbeitskreis",
            "#EINTRITT#" & vbTab & "das Eintrittsdatum (nur Personalverwaltung)",
            "#AUSTRITT#" & vbTab & "das Austrittsdatum (nur Personalverwaltung)",
            "",
            "Spenden (wenn eine Spende ausgewählt ist)",
            "#SPENDE#" & vbTab & "der Betrag, z. B. ""1.234,50 Euro""",
            "#SPENDEINWORTEN#" & vbTab & "der Betrag in Worten",
            "#TAGZUWENDUNG#" & vbTab & "der Tag der Zuwendung",
            "",
            "Veranstaltungen",
            "#VANAME#" & vbTab & "die Veranstaltung mit Ort, z. B. ""Grundkurs in Musterstadt""",
            "#VADATUM#" & vbTab & "Beginn der Veranstaltung, mit Ende ""Beginn - Ende""",
            "",
            "Platzhalter, für die keine Daten vorhanden sind, bleiben im Text stehen."}
        ' Joined with vbCrLf, the Windows line break, so each array entry shows on its own line.
        RadTextBox1.Text = String.Join(vbCrLf, Zeilen)
        ' Puts the caret at the start with nothing selected, so the window opens on the first line
        ' instead of on highlighted text.
        RadTextBox1.SelectionStart = 0
        RadTextBox1.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Only closes the window; the help has no result for the caller.
    ''' </summary>
    Private Sub But_OK_Click(sender As Object, e As EventArgs) Handles But_OK.Click
        Me.Close()
    End Sub
End Class
