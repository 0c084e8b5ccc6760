Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports Devart.Data.MySql

''' <summary>
''' Steuert die RE/AN-Ausgabe unter RENVEREL: Belegart und Papier werden im Auswahldialog
''' gewählt und gespeichert, Anzahlungs-, Dauer- und Schlussrechnungen erhalten nach
''' Sicherheitsabfrage ihre Nummer, und das Berichtsfenster fragt hier ab, welche Vorschau zum
''' geöffneten Beleg gehört.
''' </summary>
Public NotInheritable Class DocumentOutputChoice

    ''' <summary>
    ''' Which preview the last choice leads to. TryChoose sets it once the numbering step has
    ''' succeeded, and the IsCurrent…Preview checks, AllowCurrentOutput and the final-invoice
    ''' helpers read it, but only while MatchesChoice holds. Plain means the ordinary report with no
    ''' preview of its own.
    ''' </summary>
    Private Enum OutputMode
        Plain
        StandingInvoice
        StandingOffer
        AdvanceInvoice
        AdvanceOffer
        FinalInvoice
    End Enum

    ' The last choice. It belongs to the document, contact and print flags it was made for, and
    ' counts only while MainForm1 still shows exactly those.
    Private Shared chosen As Boolean
    ''' <summary>
    ''' The header of the clicked cell. MatchesChoice checks the R print flags when it is "RE" and
    ''' the L print flags for anything else, so an offer choice is tied to LPrint/LPrint_Blanko.
    ''' </summary>
    Private Shared chosenHeader As String
    ''' <summary>
    ''' True for letterhead and False for blank paper. ClearChoice resets it to True, but
    ''' UseInvoiceLetterhead reads it only while chosen is set.
    ''' </summary>
    Private Shared chosenLetterhead As Boolean
    ''' <summary>
    ''' The contact parsed and checked in TryChoose. While the choice still matches,
    ''' CurrentContactId returns it instead of parsing MainForm1.KontaktNr again.
    ''' </summary>
    Private Shared chosenContactId As Integer
    ''' <summary>
    ''' Captured from MainForm1 only after a number has been assigned, so the newly written invoice
    ''' number is part of the match. If it were captured earlier, the choice would stop matching as
    ''' soon as AktReNr changes.
    ''' </summary>
    Private Shared chosenInvoiceNumber As String
    ''' <summary>
    ''' The trimmed offer number of the open document. MatchesChoice compares it the same way as the
    ''' invoice number.
    ''' </summary>
    Private Shared chosenOfferNumber As String
    Private Shared chosenMode As OutputMode
    ''' <summary>
    ''' The preview request that the payment selection dialog leaves behind. TakeFinalPreview hands
    ''' it out at most once, and ClearChoice drops it.
    ''' </summary>
    Private Shared pendingFinal As FinalInvoicePreviewRequest

    ''' <summary>
    ''' All members are Shared; the private constructor prevents instances.
    ''' </summary>
    Private Sub New()
    End Sub

#Region "Auswahl"

    ''' <summary>The document workflow belongs to the RENVEREL licence.</summary>
    Public Shared Function IsEnabledForCurrentLogin() As Boolean
        ' Every public entry point that creates tables or reads the choice checks this first. A
        ' different licence means no tables and no matching choice.
        Return MainForm1.Lizname = "RENVEREL"
    End Function

    ''' <summary>
    ''' Creates the document-kind, standing-terms and advance-allocation tables of the current
    ''' database when they are missing and checks their layout. Problems are shown, not thrown.
    ''' </summary>
    Public Shared Sub EnsureTableAtStartup(owner As Form)
        ' Under another licence, startup neither touches nor checks the tables.
        If Not IsEnabledForCurrentLogin() Then Return
        ' Any failure, including a connection refused by RequireAllowed, becomes a warning.
        ' Startup goes on, and later calls meet the same problem again.
        Try
            Using connection = OpenConnection()
                ' Both steps use the same open connection. If the first step fails, the allocation
                ' schema is not checked at all.
                DocumentKindStorage.EnsureTable(connection)
                FinalInvoiceAllocationStorage.EnsureSchema(connection)
            End Using
        Catch ex As Exception
            CorrectionDialogMessages.Show(owner,
                "Die RENVEREL-Belegtabellen konnten nicht eingerichtet oder geprüft werden: " & ex.Message,
                "Belegart", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the output dialog for the „RE" or „AN" cell. An offer's kind and standing terms are
    ''' saved; an invoice call keeps the stored kind and numbers an advance, standing or final
    ''' invoice after confirmation. Returns False when nothing is to be opened; otherwise answer
    ''' is "J" for letterhead and "N" for blank paper.
    ''' </summary>
    Public Shared Function TryChoose(owner As Form, header As String, contactIdText As String, ByRef answer As String) As Boolean
        ' The answer and the choice are reset first. Every early return or exception then leaves
        ' an empty answer and no choice that the report window could pick up.
        answer = ""
        ClearChoice()
        ' Any header other than "RE" is handled as an offer.
        Dim isInvoice = header = "RE"
        Dim done = False
        Try
            Dim contactId As Integer
            ' NumberStyles.None accepts only digits after Trim. For example, " 42 " gives 42,
            ' while "-5", "4.2" or "" fail. Failures and 0 throw, and the exception ends in the
            ' warning below.
            If Not Integer.TryParse(Trim(contactIdText), NumberStyles.None, CultureInfo.InvariantCulture, contactId) OrElse contactId <= 0 Then
                Throw New InvalidOperationException("Der Kontakt ist nicht eindeutig.")
            End If
            Using connection = OpenConnection()
                ' Nothing when the open document has no offer number. An invoice is looked up by
                ' its invoice number here.
                Dim context = ReadContext(connection, contactId, isInvoice)
                ' The advance invoice numbers already allocated to this offer as a final invoice.
                ' With no context the list is empty, so the final-invoice branches below see Count
                ' = 0.
                Dim allocation As IList(Of Long) = If(context Is Nothing, New List(Of Long)(),
                    FinalInvoiceAllocationStorage.LoadNumbers(connection, contactId, context.OfferNumber))
                Dim selectedKind As PreparedDocumentKind
                Dim selectedTerms As StandingInvoiceTerms = Nothing
                Using dialog As New DocumentOutputChoiceDialog(isInvoice)
                    If context Is Nothing Then
                        ' An invoice written without an offer has no stored kind.
                        dialog.LoadStoredSelection(StoredDocumentKind.Standard, False, True)
                    Else
                        ' The third argument is isInvoice, which matters because the same dialog
                        ' serves both RE and AN.
                        dialog.LoadStoredSelection(context.Kind, context.IsNumbered, isInvoice)
                        dialog.LoadStandingTerms(context.StandingTerms)
                        ' A stored standing offer opened as an invoice offers numbering. Whether
                        ' the numbered output is available follows whether the standing invoice
                        ' already has a number.
                        If isInvoice AndAlso context.Kind = StoredDocumentKind.Standing Then
                            dialog.EnableStandingNumbering(True, context.IsNumbered)
                            dialog.EnableStandingNumberedOutput(context.IsNumbered)
                        End If
                        ' For an advance, an existing numbered invoice can only be previewed
                        ' again. An unnumbered one can be output with a new number.
                        If isInvoice AndAlso context.Kind = StoredDocumentKind.Advance Then
                            dialog.EnableExistingAdvancePreview(context.IsNumbered)
                            dialog.EnableNumberedAdvanceOutput(Not context.IsNumbered)
                        End If
                        ' A standard offer can become a final invoice; a numbered one only when
                        ' it already is one, i.e. has a stored allocation.
                        If isInvoice AndAlso context.Kind = StoredDocumentKind.Standard AndAlso
                           (Not context.IsNumbered OrElse allocation.Count > 0) Then
                            dialog.EnableFinalInvoiceSelection(True)
                            ' Final numbering is offered only while the document has no number yet
                            ' and a saved allocation exists.
                            dialog.EnableFinalNumbering(Not context.IsNumbered AndAlso allocation.Count > 0)
                            ' When an allocation is stored, the dialog opens with the final
                            ' invoice preselected.
                            If allocation.Count > 0 Then dialog.SelectStoredFinalInvoice()
                        End If
                    End If
                    ' On cancel, Finally clears the choice, so nothing stays behind.
                    If dialog.ShowDialog(owner) <> DialogResult.OK Then Return False
                    selectedKind = dialog.SelectedKind
                    ' Standing terms are taken from the dialog only for an offer. For an invoice
                    ' the stored terms apply.
                    If Not isInvoice AndAlso selectedKind = PreparedDocumentKind.Standing Then selectedTerms = dialog.SelectedStandingTerms
                    ' The choice is marked before any numbering. During the confirmations,
                    ' UseInvoiceLetterhead already returns the chosen paper while no print flag is
                    ' set.
                    chosen = True
                    chosenHeader = header
                    chosenLetterhead = dialog.UseLetterhead
                    chosenContactId = contactId
                End Using

                ' Stays Plain for an invoice without an offer and for a standard kind without
                ' final selection.
                Dim mode = OutputMode.Plain
                If Not isInvoice Then
                    ' Only an unnumbered offer has its kind saved. A numbered offer keeps its
                    ' stored kind whatever the dialog showed.
                    If context IsNot Nothing AndAlso Not context.IsNumbered Then
                        ' Maps the dialog kind to the stored kind by member name. Enum.Parse
                        ' throws when StoredDocumentKind has no member of that name, and that
                        ' lands in the warning path.
                        Dim kind = CType([Enum].Parse(GetType(StoredDocumentKind), selectedKind.ToString()), StoredDocumentKind)
                        Call New DocumentKindStorage().SaveDraftSelection(connection, contactId, context.OfferNumber, kind, context.Kind,
                            selectedTerms, context.StandingTerms)
                        ' Read again so that the mode below follows the kind actually saved, not
                        ' the dialog value.
                        context = ReadContext(connection, contactId, False)
                    End If
                    ' For offers the mode comes from the stored kind. A standard offer stays
                    ' Plain.
                    If context IsNot Nothing AndAlso context.Kind = StoredDocumentKind.Advance Then mode = OutputMode.AdvanceOffer
                    If context IsNot Nothing AndAlso context.Kind = StoredDocumentKind.Standing Then mode = OutputMode.StandingOffer
                ElseIf context IsNot Nothing Then
                    ' Kinds other than these three leave the mode Plain.
                    Select Case selectedKind
                        Case PreparedDocumentKind.FinalWithDownPayments
                            ' May assign a number and set MainForm1.AktReNr, or return False when
                            ' the user declines.
                            If Not ChooseFinal(owner, connection, context) Then Return False
                            mode = OutputMode.FinalInvoice
                        Case PreparedDocumentKind.Advance
                            ' An advance that already has a number goes straight to its preview.
                            ' An unnumbered one needs confirmation, and a "No" opens nothing.
                            If Not context.IsNumbered AndAlso Not AssignAdvanceNumber(owner, connection, context) Then Return False
                            mode = OutputMode.AdvanceInvoice
                        Case PreparedDocumentKind.Standing
                            ' Works like the advance case, with the standing-invoice numbering.
                            If Not context.IsNumbered AndAlso Not AssignStandingNumber(owner, connection, context) Then Return False
                            mode = OutputMode.StandingInvoice
                    End Select
                End If
                chosenMode = mode
                ' Read after the numbering steps so the match includes any newly written invoice
                ' number.
                chosenInvoiceNumber = Trim(MainForm1.AktReNr)
                chosenOfferNumber = Trim(MainForm1.AktANr)
                answer = If(chosenLetterhead, "J", "N")
                ' Set just before the successful return, so that Finally keeps the choice only on
                ' this path.
                done = True
                Return True
            End Using
        Catch ex As Exception
            ' The message carries the exception text. Finally then clears the partial choice.
            CorrectionDialogMessages.Show(owner, "Die Belegausgabe wurde angehalten: " & ex.Message,
                "Belegausgabe", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Return False
        Finally
            ' A cancelled or failed choice leaves nothing behind for the report window.
            If Not done Then ClearChoice()
        End Try
    End Function

    ''' <summary>
    ''' Returns True when the report window should open a final invoice. A numbered one returns at
    ''' once. Without a stored allocation the selection dialog runs first: it can request a preview,
    ''' run a PDF test, or save a draft. Every path that reaches the confirmation ends with number
    ''' assignment.
    ''' </summary>
    Private Shared Function ChooseFinal(owner As Form, connection As MySqlConnection, context As StoredDocumentContext) As Boolean
        ' A numbered final invoice is rebuilt from its stored allocation by the report window.
        If context.IsNumbered Then Return True
        ' Passed on to LoadFinalSelection for reading the defaults file.
        Dim runtime = Report5OutputEnvironment.RuntimeDirectory
        Dim data = LoadFinalSelection(connection, context.ContactId, context.OfferNumber, runtime)
        ' The selection dialog appears only when no allocation is stored. With an allocation, the
        ' code goes straight to the numbering confirmation using the stored numbers.
        If data.StoredNumbers.Count = 0 Then
            Using selection As New FinalInvoiceSelectionDialog(data)
                If selection.ShowDialog(owner) <> DialogResult.OK Then Return False
                Dim numbers = selection.SelectedNumbers
                ' Preview returns True without a number. The request waits in pendingFinal until
                ' TakeFinalPreview hands it out, and TryChoose sets the mode to FinalInvoice.
                If selection.PreviewRequested Then
                    pendingFinal = New FinalInvoicePreviewRequest(data, numbers)
                    Return True
                End If
                ' The test PDF goes below DataDirectory\Schlussrechnungen. The message shows the
                ' format, states that no number, FiBu filing or mail happens, and gives the file
                ' path. Returning False opens nothing.
                If selection.PdfTestRequested Then
                    Dim pdf = CreateFinalInvoicePdf(data, numbers, runtime, Path.Combine(Report5OutputEnvironment.DataDirectory, "Schlussrechnungen"))
                    CorrectionDialogMessages.Show(owner, PdfFormatMessage(ReadCurrentZugferdEnabled()) & Environment.NewLine &
                        "Keine Rechnungsnummer, FiBu-Ablage oder Mail." & Environment.NewLine & pdf,
                        "Schlussrechnung", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
                    Return False
                End If
                ' The chosen numbers are saved as the draft allocation. The data is then loaded
                ' again so StoredNumbers holds them for the count in the confirmation and for the
                ' number assignment.
                FinalInvoiceAllocationStorage.SaveDraft(connection, data, numbers)
            End Using
            data = LoadFinalSelection(connection, context.ContactId, context.OfferNumber, runtime)
        End If
        ' For example, offer number 1234 gives "A1234". This label is used in the question and as
        ' a folder name.
        Dim offer = "A" & context.OfferNumber.ToString(CultureInfo.InvariantCulture)
        ' The date shown is today's date, which is also the date passed to the number assignment
        ' below. Confirm defaults to No.
        If Not Confirm(owner, "Schlussrechnung zu Angebot " & offer & " mit " & data.StoredNumbers.Count.ToString(CultureInfo.InvariantCulture) &
                       " gespeicherten Anzahlung(en) jetzt mit Rechnungsnummer und Rechnungsdatum " & Date.Today.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture) &
                       " erstellen?", "Schlussrechnung") Then Return False
        ' The stored amounts are checked before any number is assigned.
        FinalInvoiceAllocationStorage.ValidateStoredAmounts(connection, data)
        ' The assignment works with today's date and a per-offer working folder at
        ' Schlussrechnungen\A…\Nummernvergabe.
        Dim result = FinalInvoiceNumberAssignment.CreateOrGet(connection, data, Date.Today,
            Path.Combine(Report5OutputEnvironment.DataDirectory, "Schlussrechnungen", offer, "Nummernvergabe"))
        ' After this, ReadContext finds the document by its invoice number, and TryChoose captures
        ' the new number into the choice.
        MainForm1.AktReNr = result.InvoiceNumber.ToString(CultureInfo.InvariantCulture)
        Return True
    End Function

    ''' <summary>
    ''' Asks first and only then reads the offer and assigns an advance invoice number with today's
    ''' date. On "No", nothing is read or written.
    ''' </summary>
    Private Shared Function AssignAdvanceNumber(owner As Form, connection As MySqlConnection, context As StoredDocumentContext) As Boolean
        Dim offer = "A" & context.OfferNumber.ToString(CultureInfo.InvariantCulture)
        If Not Confirm(owner, "Soll aus dem Anzahlungsangebot " & offer & " jetzt die Anzahlungsrechnung mit Rechnungsnummer und Rechnungsdatum " &
                       Date.Today.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture) & " erstellt werden?", "Anzahlungsrechnung") Then Return False
        ' The offer data is read through a connection factory, separate from the open connection
        ' passed to the assignment.
        Dim captured = New RenverelInvoiceDataReader().ReadOffer(ConnectionFactory(), Report5OutputEnvironment.Database, CLng(context.OfferNumber))
        Dim result = New AdvanceInvoiceNumberAssignment().CreateOrGet(connection, captured, ReadDefaults(Report5OutputEnvironment.RuntimeDirectory), Date.Today,
            Path.Combine(Report5OutputEnvironment.DataDirectory, "Anzahlungen", offer, "Nummernvergabe"))
        ' The new number becomes the open invoice, so the choice and the advance preview refer to
        ' it.
        MainForm1.AktReNr = result.InvoiceNumber.ToString(CultureInfo.InvariantCulture)
        Return True
    End Function

    ''' <summary>
    ''' Same order as AssignAdvanceNumber. In addition, the stored context with its standing terms
    ''' is passed to the assignment.
    ''' </summary>
    Private Shared Function AssignStandingNumber(owner As Form, connection As MySqlConnection, context As StoredDocumentContext) As Boolean
        Dim offer = "A" & context.OfferNumber.ToString(CultureInfo.InvariantCulture)
        Dim confirmed = Confirm(owner, "Soll aus dem Dauerrechnungsangebot " & offer & " jetzt die Dauerrechnung mit Rechnungsnummer und Rechnungsdatum " &
                                Date.Today.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture) & " erstellt werden?", "Dauerrechnung")
        ' The code below this line runs only after a "Yes", so the confirmed value passed on is
        ' True there.
        If Not confirmed Then Return False
        Dim captured = New RenverelInvoiceDataReader().ReadOffer(ConnectionFactory(), Report5OutputEnvironment.Database, CLng(context.OfferNumber))
        Dim result = New StandingInvoiceNumberAssignment().CreateOrGet(connection, captured, context, ReadDefaults(Report5OutputEnvironment.RuntimeDirectory), Date.Today,
            Path.Combine(Report5OutputEnvironment.DataDirectory, "Dauerrechnungen", offer, "Nummernvergabe"), confirmed)
        ' As in the advance case, the assigned number becomes MainForm1.AktReNr.
        MainForm1.AktReNr = result.InvoiceNumber.ToString(CultureInfo.InvariantCulture)
        Return True
    End Function

    ''' <summary>
    ''' Button2 ("No") is the default, so pressing Enter never starts a numbering.
    ''' </summary>
    Private Shared Function Confirm(owner As Form, text As String, caption As String) As Boolean
        Return CorrectionDialogMessages.Show(owner, text, caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes
    End Function

    ''' <summary>
    ''' Returns every field of the choice, and the pending final preview, to the state "no choice".
    ''' </summary>
    Private Shared Sub ClearChoice()
        chosen = False
        chosenHeader = Nothing
        chosenLetterhead = True
        chosenContactId = 0
        chosenInvoiceNumber = Nothing
        chosenOfferNumber = Nothing
        chosenMode = OutputMode.Plain
        pendingFinal = Nothing
    End Sub

    ''' <summary>
    ''' True while MainForm1 still shows the document, contact and print flags of the last choice.
    ''' </summary>
    Private Shared Function MatchesChoice() As Boolean
        ' Requires an active choice, the RENVEREL licence, and the same trimmed invoice and offer
        ' numbers as at choice time. Opening another document ends the match.
        If Not chosen OrElse Not IsEnabledForCurrentLogin() OrElse
           chosenInvoiceNumber <> Trim(MainForm1.AktReNr) OrElse chosenOfferNumber <> Trim(MainForm1.AktANr) Then Return False
        ' For "RE", the R flags must show the chosen paper and both L flags must be off. Any other
        ' combination, such as both R flags set, does not match.
        If chosenHeader = "RE" Then
            Return MainForm1.RPrint = chosenLetterhead AndAlso MainForm1.RPrint_Blanko = Not chosenLetterhead AndAlso
                Not MainForm1.LPrint AndAlso Not MainForm1.LPrint_Blanko
        End If
        ' For an offer the roles swap: the L flags carry the paper and both R flags must be off.
        Return MainForm1.LPrint = chosenLetterhead AndAlso MainForm1.LPrint_Blanko = Not chosenLetterhead AndAlso
            Not MainForm1.RPrint AndAlso Not MainForm1.RPrint_Blanko
    End Function

    ''' <summary>
    ''' The paper of the last choice while it applies (also during the choice itself, before the
    ''' print flags are set); otherwise what the print flags say.
    ''' </summary>
    Public Shared ReadOnly Property UseInvoiceLetterhead As Boolean
        Get
            ' Before the print flags are set, all four are False and the chosen paper applies.
            ' Once any flag is set, the choice counts only if it still matches them.
            Dim anyFlag = MainForm1.RPrint OrElse MainForm1.RPrint_Blanko OrElse MainForm1.LPrint OrElse MainForm1.LPrint_Blanko
            If chosen AndAlso (Not anyFlag OrElse MatchesChoice()) Then Return chosenLetterhead
            ' Without a matching choice the paper follows the flags. It is letterhead unless a
            ' blank flag is set; with no flag at all it is True.
            Return Not MainForm1.RPrint_Blanko AndAlso Not MainForm1.LPrint_Blanko
        End Get
    End Property

    ''' <summary>An invoice, not an offer, is being output, on exactly one kind of paper.</summary>
    Public Shared Function IsInvoicePaperSelected() As Boolean
        ' Xor demands exactly one of RPrint and RPrint_Blanko. Both set, or neither, gives False,
        ' and so does any L flag.
        Return (MainForm1.RPrint Xor MainForm1.RPrint_Blanko) AndAlso Not MainForm1.LPrint AndAlso Not MainForm1.LPrint_Blanko
    End Function

    Public Shared Function IsCurrentStandingPreview() As Boolean
        ' Each of these four checks needs the choice to still match MainForm1, so a stale choice
        ' opens no special preview.
        Return MatchesChoice() AndAlso chosenMode = OutputMode.StandingInvoice
    End Function

    Public Shared Function IsCurrentStandingOfferPreview() As Boolean
        Return MatchesChoice() AndAlso chosenMode = OutputMode.StandingOffer
    End Function

    Public Shared Function IsCurrentAdvancePreview() As Boolean
        Return MatchesChoice() AndAlso chosenMode = OutputMode.AdvanceInvoice
    End Function

    Public Shared Function IsCurrentAdvanceOfferPreview() As Boolean
        Return MatchesChoice() AndAlso chosenMode = OutputMode.AdvanceOffer
    End Function

    ''' <summary>
    ''' Output through the plain report: refused for advance and standing documents, which have
    ''' their own previews, and for an offer whose advances are allocated to a final invoice.
    ''' </summary>
    Public Shared Function AllowCurrentOutput(owner As Form) As Boolean
        Try
            ' If the current choice leads to a special preview, the plain report must not stand in
            ' for it. Reaching this point means that preview did not open.
            If MatchesChoice() AndAlso chosenMode <> OutputMode.Plain Then
                Throw New InvalidOperationException("Die gewählte Vorschau konnte nicht geöffnet werden.")
            End If
            Using connection = OpenConnection()
                ' Looked up by invoice number when invoice paper is selected, otherwise by offer
                ' number. A document without an offer passes without further checks.
                Dim context = ReadContext(connection, CurrentContactId(), IsInvoicePaperSelected())
                If context IsNot Nothing Then
                    ' Advance and standing documents, whether offers or invoices, are refused
                    ' here.
                    If context.Kind <> StoredDocumentKind.Standard Then
                        Throw New InvalidOperationException("Anzahlungs- und Dauerrechnungsbelege werden nur über RE/AN mit ihrer eigenen Vorschau ausgegeben.")
                    End If
                    ' Only invoice output is refused when advances are allocated. The offer itself
                    ' can still be printed plainly.
                    If IsInvoicePaperSelected() AndAlso
                       FinalInvoiceAllocationStorage.LoadNumbers(connection, context.ContactId, context.OfferNumber).Count > 0 Then
                        Throw New InvalidOperationException("Zu diesem Angebot sind Anzahlungen zugeordnet; es wird als Schlussrechnung ausgegeben.")
                    End If
                End If
            End Using
            Return True
        Catch ex As Exception
            CorrectionDialogMessages.Show(owner, "Die Ausgabe wurde angehalten: " & ex.Message,
                "Belegausgabe", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Return False
        End Try
    End Function

#End Region

#Region "Aktueller Beleg"

    ''' <summary>
    ''' The stored context of the open document: looked up by invoice number when byInvoice and one
    ''' is set, otherwise by offer number (or by invoice number when only that is known).
    ''' </summary>
    Public Shared Function ReadCurrentDocumentContext(byInvoice As Boolean) As StoredDocumentContext
        ' Unlike ReadContext, this throws when the document has no offer, so callers always get a
        ' context.
        Using connection = OpenConnection()
            Dim context = ReadContext(connection, CurrentContactId(), byInvoice)
            If context Is Nothing Then Throw New InvalidOperationException("Der Beleg gehört zu keinem Angebot.")
            Return context
        End Using
    End Function

    Public Shared Function ReadCurrentZugferdEnabled() As Boolean
        ' Read again from the database on every call, so a changed setting takes effect without
        ' restarting. The document checks compare against it.
        Return InvoiceOutputConfiguration.ReadZugferdEnabled(ConnectionFactory(), Report5OutputEnvironment.Database)
    End Function

    ''' <summary>The contact's folder below the attachments path (Konfiguration 'Kontaktlink8').</summary>
    Public Shared Function ContactOutputDirectory(contactId As Long) As String
        Using connection = OpenConnection()
            Using command = connection.CreateCommand()
                ' The configured docpath for 'Kontaktlink8' is trimmed and combined with the
                ' contact id by InvoiceFileSystemStorage.
                command.CommandText = "SELECT docpath FROM Konfiguration WHERE Name=@name"
                command.Parameters.AddWithValue("@name", "Kontaktlink8")
                Return InvoiceFileSystemStorage.ContactDirectory(Trim(Convert.ToString(command.ExecuteScalar(), CultureInfo.InvariantCulture)), contactId)
            End Using
        End Using
    End Function

    Public Shared Function PdfFormatMessage(isZugferd As Boolean) As String
        ' The text depends only on the flag passed in.
        Return If(isZugferd, "ZUGFeRD-PDF (PDF/A-3 mit eingebetteter Rechnungs-XML) gespeichert.",
                  "PDF ohne eingebettete Rechnungs-XML gespeichert (E-Rechnungsformat nicht aktiv).")
    End Function

    Private Shared Function CurrentContactId() As Integer
        ' While the choice matches, its contact is used. Otherwise KontaktNr is parsed with digits
        ' only, and a failed parse gives 0.
        If MatchesChoice() Then Return chosenContactId
        Dim contactId As Integer
        Integer.TryParse(Trim(MainForm1.KontaktNr), NumberStyles.None, CultureInfo.InvariantCulture, contactId)
        Return contactId
    End Function

    Private Shared Function DocumentNumber(text As String) As Decimal
        Dim value As Decimal
        ' Digits only after Trim. For example, "" or "12.5" give 0, and 0 means "no number" to
        ' every caller.
        If Not Decimal.TryParse(Trim(text), NumberStyles.None, CultureInfo.InvariantCulture, value) Then Return 0D
        Return value
    End Function

    ''' <summary>
    ''' Nothing when the open document has no offer number (no number at all, or an invoice whose
    ''' rows carry ANR 0).
    ''' </summary>
    Private Shared Function ReadContext(connection As MySqlConnection, contactId As Integer, byInvoice As Boolean) As StoredDocumentContext
        Dim invoice = DocumentNumber(MainForm1.AktReNr)
        Dim offer = DocumentNumber(MainForm1.AktANr)
        ' Cases: with invoice 500 and offer 120, byInvoice True looks up 500 and False looks up
        ' 120. With invoice 500 and offer 0 it looks up 500 either way. With both numbers 0 the
        ' result is Nothing.
        Dim byInvoiceNumber = invoice > 0D AndAlso (byInvoice OrElse offer <= 0D)
        Dim source = If(byInvoiceNumber, invoice, offer)
        If source <= 0D Then Return Nothing
        If byInvoiceNumber Then
            Using command = connection.CreateCommand()
                ' An invoice whose rows all carry ANR 0 was written without an offer, so it has no
                ' stored context.
                command.CommandText = "SELECT COUNT(*) FROM Rechnungen WHERE RENR=@source AND ANR>0"
                command.Parameters.AddWithValue("@source", source)
                If Convert.ToInt32(command.ExecuteScalar(), CultureInfo.InvariantCulture) = 0 Then Return Nothing
            End Using
        End If
        ' The last argument tells the storage whether source is an invoice number or an offer
        ' number.
        Return New DocumentKindStorage().LoadContext(connection, contactId, source, byInvoiceNumber)
    End Function

#End Region

#Region "Anzahlung"

    ''' <summary>
    ''' For example, invoice 500 gives "R500". The transport checks compare this against the
    ''' prepared document's number.
    ''' </summary>
    Public Shared Function CurrentAdvanceNumber() As String
        Dim context = ReadCurrentDocumentContext(True)
        Dim invoice = DocumentNumber(MainForm1.AktReNr)
        If context.Kind <> StoredDocumentKind.Advance OrElse Not context.IsNumbered OrElse invoice <= 0D Then
            Throw New InvalidOperationException("Keine nummerierte Anzahlungsrechnung geöffnet.")
        End If
        Return "R" & invoice.ToString(CultureInfo.InvariantCulture)
    End Function

    Public Shared Function CreateAdvancePreview(runtimeDirectory As String) As Report5
        Dim context As StoredDocumentContext = Nothing
        ' Fills context by reference and throws unless the open document is a numbered advance
        ' invoice.
        Dim data = ReadNumberedAdvance(context)
        Dim snapshot = NumberedAdvancePdfTest.CreateGeneralSnapshot(data, ReadDefaults(runtimeDirectory), context)
        Dim report = Report5.CreateNumberedAdvanceTest(snapshot, data)
        ' The paper of the last choice, or of the print flags, as UseInvoiceLetterhead decides.
        report.ApplyInvoicePaper(UseInvoiceLetterhead)
        Return report
    End Function

    Public Shared Function CreateAdvanceOfferPreview(runtimeDirectory As String) As Report5
        Dim context = ReadCurrentDocumentContext(False)
        If context.Kind <> StoredDocumentKind.Advance Then Throw New InvalidOperationException("Gespeicherte Belegart Anzahlung erforderlich.")
        ' An advance offer is read by its offer number. The numbered advance invoice is read by
        ' its invoice number in ReadNumberedAdvance.
        Dim data = New RenverelInvoiceDataReader().ReadOffer(ConnectionFactory(), Report5OutputEnvironment.Database, CLng(context.OfferNumber))
        Return Report5.CreateGeneralAdvanceOffer(data, ReadDefaults(runtimeDirectory), context, UseInvoiceLetterhead)
    End Function

    ''' <summary>
    ''' Writes the advance invoice PDF (ZUGFeRD when the e-invoice format is active) below
    ''' workDirectory\R number and returns it for storage, mail and FiBu.
    ''' </summary>
    Public Shared Function PrepareAdvanceTransportWithPath(runtimeDirectory As String, workDirectory As String, ByRef pdfPath As String) As Report5InvoiceStorageDocument
        ' Checked before anything is written, so a stale or switched choice produces no file.
        RequireAdvanceTransportContext(Nothing)
        Dim context As StoredDocumentContext = Nothing
        Dim data = ReadNumberedAdvance(context)
        Dim defaults = ReadDefaults(runtimeDirectory)
        Dim zugferd = ReadCurrentZugferdEnabled()
        ' The snapshot's number names the subfolder below workDirectory and becomes the stored
        ' document's invoice number. The validator is created only for ZUGFeRD.
        Dim snapshot = NumberedAdvancePdfTest.CreateGeneralSnapshot(data, defaults, context)
        Dim created = New NumberedAdvancePdfTest().CreateConfiguredPdf(data, defaults, context,
            Path.Combine(runtimeDirectory, "wellaria-license.txt"), Path.Combine(workDirectory, snapshot.Number),
            If(zugferd, CreateValidator(runtimeDirectory), Nothing), zugferd)
        pdfPath = created
        ' The PDF bytes are read back from the written file. Number, contact, issue date and
        ' ZUGFeRD flag are what RequireAdvanceDocument checks later.
        Return New Report5InvoiceStorageDocument(snapshot.Number, File.ReadAllBytes(created), context.ContactId, snapshot.IssueDate,
                                                 Path.GetFileName(created), zugferd)
    End Function

    ''' <summary>
    ''' Output of an advance invoice needs its preview to be the current choice; expectedNumber,
    ''' when given, must still be the open advance invoice.
    ''' </summary>
    Public Shared Sub RequireAdvanceTransportContext(expectedNumber As String)
        ' Both conditions are needed: the advance preview must be the matching choice and the
        ' output must be on invoice paper.
        If Not IsCurrentAdvancePreview() OrElse Not IsInvoicePaperSelected() Then
            Throw New InvalidOperationException("Bitte die Anzahlungsrechnung erneut über RE öffnen.")
        End If
        Dim current = CurrentAdvanceNumber()
        ' Nothing skips the comparison. A given number must equal the open advance, for example
        ' "R500".
        If expectedNumber IsNot Nothing AndAlso expectedNumber <> current Then
            Throw New InvalidOperationException("Die geöffnete Anzahlungsrechnung wurde gewechselt.")
        End If
    End Sub

    Public Shared Sub RequireAdvanceDocument(document As Report5InvoiceStorageDocument)
        RequireAdvanceTransportContext(Nothing)
        Dim context = ReadCurrentDocumentContext(True)
        ' The prepared document becomes invalid when the number, the contact or the ZUGFeRD
        ' setting has changed since it was made.
        If document Is Nothing OrElse document.InvoiceNumber <> CurrentAdvanceNumber() OrElse
           document.ContactId <> context.ContactId OrElse document.IsZugferd <> ReadCurrentZugferdEnabled() Then
            Throw New InvalidOperationException("Die Anzahlungsrechnung wurde seit der Vorbereitung geändert.")
        End If
    End Sub

    Private Shared Function ReadNumberedAdvance(ByRef context As StoredDocumentContext) As RenverelInvoiceData
        ' Looked up by invoice number, so a numbered advance invoice yields its own context.
        context = ReadCurrentDocumentContext(True)
        Dim invoice = DocumentNumber(MainForm1.AktReNr)
        If context.Kind <> StoredDocumentKind.Advance OrElse Not context.IsNumbered OrElse invoice <= 0D Then
            Throw New InvalidOperationException("Nummerierte Anzahlungsrechnung erforderlich.")
        End If
        ' The invoice rows are read by the invoice number, not by the offer.
        Return New RenverelInvoiceDataReader().Read(ConnectionFactory(), Report5OutputEnvironment.Database, CLng(invoice))
    End Function

#End Region

#Region "Dauerrechnung"

    Public Shared Function CreateStandingPreview(runtimeDirectory As String) As Report5
        Dim context As StoredDocumentContext = Nothing
        Dim data = ReadStanding(context)
        ' The stored terms and the numbered state of the context shape the snapshot. ReadStanding
        ' has already ensured that the terms are present.
        Dim snapshot = StandingInvoiceXmlTest.CreateSnapshot(data, ReadDefaults(runtimeDirectory), context, context.StandingTerms, context.IsNumbered)
        Dim report = Report5.CreateStandingInvoiceTest(snapshot, data, context)
        report.ApplyInvoicePaper(UseInvoiceLetterhead)
        Return report
    End Function

    ''' <summary>
    ''' Writes the standing invoice or offer PDF with the terms and paper of the open preview; the
    ''' stored terms must still be these.
    ''' </summary>
    Public Shared Function CreateStandingPreviewConfiguredPdf(runtimeDirectory As String, workDirectory As String, terms As StandingInvoiceTerms,
                                                              letterhead As Boolean, zugferd As Boolean) As String
        Dim context As StoredDocumentContext = Nothing
        Dim data = ReadStanding(context)
        ' The terms of the open preview must equal the stored ones. A change in between stops the
        ' PDF and asks the user to reopen.
        If Not StandingInvoiceTermsStorage.Same(context.StandingTerms, terms) Then
            Throw New InvalidOperationException("Die Dauerrechnungsdaten wurden geändert. Bitte erneut öffnen.")
        End If
        ' The paper comes from the caller, not from UseInvoiceLetterhead. The validator exists
        ' only for ZUGFeRD.
        Return Report5StandingPdfTest.CreateConfiguredPdf(data, ReadDefaults(runtimeDirectory), context, runtimeDirectory, workDirectory,
            If(zugferd, CreateValidator(runtimeDirectory), Nothing), letterhead, zugferd)
    End Function

    Private Shared Function ReadStanding(ByRef context As StoredDocumentContext) As RenverelInvoiceData
        context = ReadCurrentDocumentContext(False)
        ' A standing document without stored payment terms cannot be rendered.
        If context.Kind <> StoredDocumentKind.Standing OrElse context.StandingTerms Is Nothing Then
            Throw New InvalidOperationException("Gespeicherte Belegart Dauerrechnung mit Zahlungsdaten erforderlich.")
        End If
        ' Always read from the offer number, even when a standing invoice number exists.
        Return New RenverelInvoiceDataReader().ReadOffer(ConnectionFactory(), Report5OutputEnvironment.Database, CLng(context.OfferNumber))
    End Function

#End Region

#Region "Schlussrechnung"

    ''' <summary>The preview requested from the payment selection, handed out once.</summary>
    Friend Shared Function TakeFinalPreview() As FinalInvoicePreviewRequest
        ' pendingFinal is emptied before the checks, so a request is handed out at most once and
        ' is discarded even when the choice no longer matches.
        Dim request = pendingFinal
        pendingFinal = Nothing
        If request Is Nothing OrElse Not MatchesChoice() OrElse chosenMode <> OutputMode.FinalInvoice Then Return Nothing
        Return request
    End Function

    ''' <summary>
    ''' The request for the open numbered final invoice with its stored allocation, or Nothing when
    ''' the current choice is no final invoice.
    ''' </summary>
    Friend Shared Function CurrentNumberedFinalRequest(runtimeDirectory As String) As FinalInvoicePreviewRequest
        ' Only the final-invoice mode of a still matching choice qualifies.
        If Not MatchesChoice() OrElse chosenMode <> OutputMode.FinalInvoice Then Return Nothing
        Using connection = OpenConnection()
            Dim context = ReadContext(connection, chosenContactId, True)
            ' Only a numbered document of standard kind qualifies. Unnumbered finals come through
            ' TakeFinalPreview instead.
            If context Is Nothing OrElse Not context.IsNumbered OrElse context.Kind <> StoredDocumentKind.Standard Then Return Nothing
            Dim data = LoadFinalSelection(connection, context.ContactId, context.OfferNumber, runtimeDirectory)
            ' A numbered standard invoice without allocated advances is no final invoice.
            If data.StoredNumbers.Count = 0 Then Return Nothing
            ' The stored allocation serves as the selection.
            Return New FinalInvoicePreviewRequest(data, data.StoredNumbers)
        End Using
    End Function

    ''' <summary>
    ''' Reads the final offer, its paid advances and the stored allocation again and requires
    ''' them to match data and the selected numbers; returns the fresh data.
    ''' </summary>
    Friend Shared Function RequireCurrentFinalSelection(data As FinalInvoiceSelectionData, numbers As IList(Of Long), runtimeDirectory As String) As FinalInvoiceSelectionData
        ' A missing or empty selection is rejected before any database access.
        If data Is Nothing OrElse numbers Is Nothing OrElse numbers.Count = 0 Then Throw New InvalidOperationException("Schlussrechnungsauswahl fehlt.")
        Using connection = OpenConnection()
            Dim current = LoadFinalSelection(connection, data.Context.ContactId, data.Context.OfferNumber, runtimeDirectory)
            ' Numbering or renumbering since the data was loaded invalidates it.
            If current.Context.IsNumbered <> data.Context.IsNumbered OrElse current.Full.InvoiceNumber <> data.Full.InvoiceNumber Then
                Throw New InvalidOperationException("Der Schlussbeleg wurde inzwischen nummeriert oder geändert.")
            End If
            AdvanceInvoiceNumberAssignment.RequireSameRows(data.Full.Rows, current.Full.Rows, False)
            ' A numbered final invoice is exactly its stored allocation.
            If data.Context.IsNumbered AndAlso Not current.StoredNumbers.SequenceEqual(numbers.OrderBy(Function(value) value)) Then
                Throw New InvalidOperationException("Die gespeicherte Anzahlungszuordnung wurde geändert.")
            End If
            ' Each selected advance must still be among the current candidates with the same rows.
            For Each number In numbers
                AdvanceInvoiceNumberAssignment.RequireSameRows(data.Find(number).Rows, current.Find(number).Rows, False)
            Next
            ' The stored amounts are validated on the fresh data, not on the older copy.
            FinalInvoiceAllocationStorage.ValidateStoredAmounts(connection, current)
            ' Both versions are prepared from the same numbers. Any difference in number, net,
            ' tax, prepaid or due amount stops the output.
            Dim before = data.Prepare(numbers)
            Dim after = current.Prepare(numbers)
            If before.Number <> after.Number OrElse before.Net <> after.Net OrElse before.Tax <> after.Tax OrElse
               before.TotalPrepaidAmount <> after.TotalPrepaidAmount OrElse before.DuePayableAmount <> after.DuePayableAmount Then
                Throw New InvalidOperationException("Die Schlussrechnungssummen haben sich geändert.")
            End If
            ' Returns the freshly read data so the PDF is built from the current state.
            Return current
        End Using
    End Function

    Friend Shared Sub RequireFinalDocument(data As FinalInvoiceSelectionData, numbers As IList(Of Long), runtimeDirectory As String, document As Report5InvoiceStorageDocument)
        ' Repeats the full re-check before comparing the document.
        Dim current = RequireCurrentFinalSelection(data, numbers, runtimeDirectory)
        Dim preparation = current.Prepare(numbers)
        ' The number is preparation.Number when numbered, otherwise "A" plus the offer number. The
        ' issue date is compared by date only.
        If document Is Nothing OrElse document.InvoiceNumber <> FinalDocumentNumber(preparation) OrElse
           document.ContactId <> current.Context.ContactId OrElse document.IssueDate <> preparation.IssueDate.Date OrElse
           document.IsZugferd <> ReadCurrentZugferdEnabled() Then
            Throw New InvalidOperationException("Die Schlussrechnung wurde seit der Vorbereitung geändert.")
        End If
    End Sub

    ''' <summary>
    ''' Writes the final invoice PDF below workDirectory and returns it for storage, mail and FiBu.
    ''' </summary>
    Friend Shared Function PrepareFinalTransport(data As FinalInvoiceSelectionData, numbers As IList(Of Long), runtimeDirectory As String,
                                                 workDirectory As String, ByRef pdfPath As String) As Report5InvoiceStorageDocument
        ' Checked again before the PDF is written, and again through the callback passed into
        ' CreateFinalPdf.
        Dim current = RequireCurrentFinalSelection(data, numbers, runtimeDirectory)
        Dim zugferd = ReadCurrentZugferdEnabled()
        Dim created = CreateFinalPdf(current, numbers, runtimeDirectory, workDirectory, zugferd)
        pdfPath = created
        ' The preparation is done on the checked current data. It supplies the document number and
        ' issue date stored with the bytes.
        Dim preparation = current.Prepare(numbers)
        Return New Report5InvoiceStorageDocument(FinalDocumentNumber(preparation), File.ReadAllBytes(created), current.Context.ContactId,
                                                 preparation.IssueDate, Path.GetFileName(created), zugferd)
    End Function

    ''' <summary>
    ''' Used by the PDF test in ChooseFinal. The ZUGFeRD setting is read at call time.
    ''' </summary>
    Friend Shared Function CreateFinalInvoicePdf(data As FinalInvoiceSelectionData, numbers As IList(Of Long), runtimeDirectory As String, workDirectory As String) As String
        Dim current = RequireCurrentFinalSelection(data, numbers, runtimeDirectory)
        Return CreateFinalPdf(current, numbers, runtimeDirectory, workDirectory, ReadCurrentZugferdEnabled())
    End Function

    Private Shared Function CreateFinalPdf(current As FinalInvoiceSelectionData, numbers As IList(Of Long), runtimeDirectory As String,
                                           workDirectory As String, zugferd As Boolean) As String
        ' The lambda lets the PDF writer rerun RequireCurrentFinalSelection with the same data and
        ' numbers.
        Return New FinalInvoicePdfTest().CreateConfiguredPdf(current, numbers, Path.Combine(runtimeDirectory, "wellaria-license.txt"), workDirectory,
            If(zugferd, CreateValidator(runtimeDirectory), Nothing), Sub() RequireCurrentFinalSelection(current, numbers, runtimeDirectory), zugferd)
    End Function

    Private Shared Function FinalDocumentNumber(preparation As FinalInvoicePreparation) As String
        ' For example, an unnumbered final for offer 1234 is identified as "A1234".
        Return If(preparation.IsNumbered, preparation.Number, "A" & preparation.OfferNumber.ToString(CultureInfo.InvariantCulture))
    End Function

    ''' <summary>
    ''' The final offer with the contact's paid, numbered advance invoices that are not allocated
    ''' to another final invoice, and this offer's stored allocation.
    ''' </summary>
    Friend Shared Function LoadFinalSelection(connection As MySqlConnection, contactId As Integer, offerNumber As Decimal, runtimeDirectory As String) As FinalInvoiceSelectionData
        Dim storage As New DocumentKindStorage()
        ' The offer context is read by offer number. Only a standard offer can be a final invoice.
        Dim fullContext = storage.LoadContext(connection, contactId, offerNumber, False)
        If fullContext.Kind <> StoredDocumentKind.Standard Then Throw New InvalidOperationException("Schlussrechnung nur für ein Standardangebot.")
        Dim factory = ConnectionFactory()
        Dim reader As New RenverelInvoiceDataReader()
        Dim full = reader.ReadOffer(factory, Report5OutputEnvironment.Database, CLng(offerNumber))
        Dim numbers As New List(Of Long)()
        Using command = connection.CreateCommand()
            ' Selects distinct invoice numbers of this contact whose offer is stored with the
            ' advance kind and that are not allocated to another contact or another final offer,
            ' in ascending order. Advances already allocated to this offer stay in the list.
            command.CommandText = "SELECT DISTINCT r.RENR FROM Rechnungen r " &
                "INNER JOIN renverel_belegart b ON b.KontaktID=r.KontaktID AND b.ANR=r.ANR AND b.Belegart=@kind " &
                "WHERE r.KontaktID=@contact AND r.RENR>0 AND NOT EXISTS (SELECT 1 FROM renverel_anzahlungszuordnung z " &
                "WHERE z.AnzahlungsRENR=r.RENR AND (z.KontaktID<>@contact OR z.SchlussANR<>@offer)) ORDER BY r.RENR"
            command.Parameters.AddWithValue("@kind", DocumentKindStorage.ToCode(StoredDocumentKind.Advance))
            command.Parameters.AddWithValue("@contact", contactId)
            command.Parameters.AddWithValue("@offer", offerNumber)
            Using rows = command.ExecuteReader()
                Do While rows.Read()
                    numbers.Add(Convert.ToInt64(rows.GetValue(0), CultureInfo.InvariantCulture))
                Loop
            End Using
        End Using
        Dim candidates As New List(Of RenverelInvoiceData)()
        Dim contexts As New List(Of StoredDocumentContext)()
        For Each number In numbers
            ' Each candidate advance is read separately by its invoice number.
            Dim advance = reader.Read(factory, Report5OutputEnvironment.Database, number)
            ' Only advances whose rows are all marked paid can be deducted.
            If advance.Rows.AsEnumerable().Any(Function(row) row.IsNull("Bezahlt") OrElse Not Convert.ToBoolean(row("Bezahlt"), CultureInfo.InvariantCulture)) Then Continue For
            candidates.Add(advance)
            ' contexts stays parallel to candidates: same index, same advance.
            contexts.Add(storage.LoadContext(connection, contactId, number, True))
        Next
        Dim data As New FinalInvoiceSelectionData(full, fullContext, ReadDefaults(runtimeDirectory), candidates, contexts)
        ' The saved allocation is added after the candidates, so a draft shows up in
        ' StoredNumbers.
        data.StoredNumbers.AddRange(FinalInvoiceAllocationStorage.LoadNumbers(connection, contactId, offerNumber))
        Return data
    End Function

#End Region

#Region "Verbindung und Vorgaben"

    ''' <summary>
    ''' The connection of the current login, checked against the RENVEREL output environment,
    ''' without pooling.
    ''' </summary>
    Private Shared Function ConnectionString() As String
        ' The setting's markers are replaced with server, database name, port and password from
        ' LoginForm1.
        Dim value As String = My.Settings.PELDATECConnectionString1.Replace("XXX", LoginForm1.Servername) _
            .Replace("YYY", LoginForm1.DBPeldaTecName) _
            .Replace("ZZZ", LoginForm1.Port) _
            .Replace("PPP", LoginForm1.PWRenverelMgtuser)
        Dim builder As New MySqlConnectionStringBuilder(value)
        ' The target must pass RequireAllowed before any connection string is returned. Every open
        ' connection and factory goes through this check.
        Report5OutputEnvironment.RequireAllowed(builder.Host, builder.Database, builder.Port, True)
        ' With pooling off, each connection opens a new physical session and closes it when
        ' disposed.
        builder.Pooling = False
        Return builder.ConnectionString
    End Function

    Private Shared Function OpenConnection() As MySqlConnection
        ' If Open fails, the connection is disposed before the exception is rethrown. On success,
        ' the caller owns the open connection and disposes it.
        Dim connection As New MySqlConnection(ConnectionString())
        Try
            connection.Open()
        Catch
            connection.Dispose()
            Throw
        End Try
        Return connection
    End Function

    Private Shared Function ConnectionFactory() As Func(Of DbConnection)
        ' The string is built and checked once. Each call of the returned function creates a new,
        ' unopened connection with it.
        Dim value = ConnectionString()
        Return Function() New MySqlConnection(value)
    End Function

    Private Shared Function ReadDefaults(runtimeDirectory As String) As RenverelInvoiceMappingOptions
        ' Report5-defaults.json from the runtime directory is read again on every call.
        Return RenverelInvoiceMappingFile.ReadGeneral(Path.Combine(runtimeDirectory, "Report5-defaults.json"))
    End Function

    Private Shared Function CreateValidator(runtimeDirectory As String) As MustangInvoiceValidator
        ' The validator uses the Java runtime and the Mustang CLI jar below the runtime
        ' directory's Werkzeuge folder.
        Dim tools = Path.Combine(runtimeDirectory, "Werkzeuge")
        Return New MustangInvoiceValidator(Path.Combine({tools, "java17", "jre", "bin", "java.exe"}), Path.Combine(tools, "Mustang-CLI-2.26.0.jar"))
    End Function

#End Region

End Class
