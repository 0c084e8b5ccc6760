' Shows the original invoice lines in an editable grid where the user either ticks lines for a
' partial correction or chooses a full correction. Every grid edit, checkbox commit or radio
' change calls RefreshTotals, which rebuilds the selection through ReadSelection and
' GeneralPartialCorrectionSelection.Prepare. RefreshTotals then shows either the negative totals
' or the validation message and enables the continue button only on success. On continue, the
' prepared snapshot is stored and the dialog closes with OK; callers then read PreparedSelection
' or FullCorrectionRequested. The ready flag stops events raised during construction from running
' a refresh before all controls exist.
Imports System.Globalization
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

''' <summary>
''' Waehlt bei einer Korrektur entweder Positionen oder eine vollstaendige
''' negative Rechnung aus. Keine Datenbankschreibvorgaenge; daher bis zur
''' Bestaetigung lediglich In-Memory-Kopien.
''' </summary>
Public NotInheritable Class PartialCorrectionSelectionDialog
    Inherits RadForm

    ''' <summary>
    ''' Deep copy taken in the constructor, so grid work and Prepare do not touch the caller's
    ''' snapshot.
    ''' </summary>
    Private ReadOnly original As InvoiceSnapshot
    Private ReadOnly positions As New RadGridView
    Private ReadOnly partialChoice As New RadRadioButton With {
        .Text = "Teilkorrektur: Positionen und Nettobeträge auswählen",
        .AutoSize = True,
        .IsChecked = True
    }
    Private ReadOnly fullChoice As New RadRadioButton With {
        .Text = "Vollständige Korrekturrechnung",
        .AutoSize = True
    }
    Private ReadOnly totals As New RadLabel With {.AutoSize = False, .Dock = DockStyle.Fill}
    Private ReadOnly summaryHint As New RadLabel With {.AutoSize = False, .Dock = DockStyle.Fill}
    Private ReadOnly continueButton As New RadButton With {.Text = "Weiter…", .Size = New Size(150, 32), .Enabled = False}
    ''' <summary>
    ''' Stays False until the constructor has built every control, so RefreshTotals and
    ''' CommitCheckbox ignore events raised while columns and rows are added.
    ''' </summary>
    Private ready As Boolean
    ''' <summary>
    ''' Holds the result of the last successful partial continue; every refresh clears it, so an
    ''' earlier selection does not outlive a later edit.
    ''' </summary>
    Private prepared As InvoiceSnapshot
    Private Shared ReadOnly German As CultureInfo = CultureInfo.GetCultureInfo("de-DE")

    Public ReadOnly Property PreparedSelection As InvoiceSnapshot
        Get
            ' Returns a fresh copy on each call so callers cannot alter the stored result; it is
            ' Nothing when no partial selection was confirmed.
            Return If(prepared Is Nothing, Nothing, prepared.DeepCopy())
        End Get
    End Property

    Public ReadOnly Property FullCorrectionRequested As Boolean
        Get
            Return fullChoice.IsChecked
        End Get
    End Property

    ''' <summary>
    ''' allowFullCorrection only enables the full-correction radio; the partial choice starts
    ''' checked either way. RequireOriginal runs before any control is touched, so an invalid
    ''' original throws without building the form.
    ''' </summary>
    Public Sub New(source As InvoiceSnapshot, Optional allowFullCorrection As Boolean = False)
        GeneralPartialCorrectionSelection.RequireOriginal(source)
        original = source.DeepCopy()
        Text = "Korrektur zu " & If(original.Number, "")

        ThemeName = ThemeResolutionService.ApplicationThemeName
        StartPosition = FormStartPosition.CenterParent
        Size = New Size(1100, 650)
        MinimumSize = New Size(900, 540)
        Font = SystemFonts.MessageBoxFont
        MinimizeBox = False
        MaximizeBox = False
        ShowInTaskbar = False
        ShowIcon = False
        AutoScaleMode = AutoScaleMode.Dpi

        Dim layout As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 1, .RowCount = 6,
            .Padding = New Padding(16), .BackColor = Color.Transparent}
        layout.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        layout.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        layout.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        ' Row 3 holds the grid and takes all remaining height; row 4 is a fixed 78-pixel area for
        ' the two summary labels.
        layout.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        layout.RowStyles.Add(New RowStyle(SizeType.Absolute, 78))
        layout.RowStyles.Add(New RowStyle(SizeType.AutoSize))

        Dim intro As New RadLabel With {
            .AutoSize = True, .ThemeName = ThemeName, .Margin = New Padding(0, 0, 0, 12),
            .Text = "Original: " & original.Number & " vom " &
                    original.IssueDate.ToString("dd.MM.yyyy", German) &
                    Environment.NewLine &
                    "Beträge positiv eingeben. Die Korrektur wird mit negativen Beträgen berechnet."
        }
        layout.Controls.Add(intro, 0, 0)
        partialChoice.ThemeName = ThemeName
        fullChoice.ThemeName = ThemeName
        partialChoice.Margin = New Padding(0, 0, 0, 8)
        fullChoice.Margin = New Padding(0, 0, 0, 12)
        layout.Controls.Add(partialChoice, 0, 1)
        ' While disabled, the full choice cannot be picked, so only partial corrections are
        ' offered.
        fullChoice.Enabled = allowFullCorrection
        layout.Controls.Add(fullChoice, 0, 2)

        positions.Name = "PartialCorrectionPositions"
        positions.ThemeName = ThemeName
        positions.Dock = DockStyle.Fill
        positions.AllowAddNewRow = False
        positions.AllowDeleteRow = False
        positions.AllowEditRow = True
        positions.EnableSorting = False
        positions.EnableGrouping = False
        positions.EnableFiltering = False
        positions.ShowGroupPanel = False
        positions.ShowRowHeaderColumn = False
        positions.AutoSizeRows = True
        positions.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        positions.TableElement.TableHeaderHeight = 48
        ' The column order here must match the eight values added per row below: Selected,
        ' Position, Description, Quantity, Unit, Net, Tax, Credit.
        positions.Columns.Add(New GridViewCheckBoxColumn With {
            .Name = "Selected", .HeaderText = "Erstatten", .Width = 65})
        AddColumn("Position", "Position", 70)
        AddColumn("Description", "Positionstext", 360).WrapText = True

        Dim qty = AddColumn("Quantity", "Menge", 65)
        qty.DataType = GetType(Decimal)
        qty.FormatString = "{0:0.####}"
        qty.TextAlignment = ContentAlignment.MiddleRight
        AddColumn("Unit", "Einheit", 75)

        Dim netCol = AddColumn("Net", "Original netto EUR", 115)
        netCol.DataType = GetType(Decimal)
        netCol.FormatString = "{0:N2}"
        netCol.TextAlignment = ContentAlignment.MiddleRight

        ' Shows the line's TaxRate, not a tax amount.
        Dim taxCol = AddColumn("Tax", "MwSt. %", 75)
        taxCol.DataType = GetType(Decimal)
        taxCol.FormatString = "{0:N2}"
        taxCol.TextAlignment = ContentAlignment.MiddleRight

        ' This is the only editable column. ReadSelection parses it with German number rules, so
        ' 30,00 is thirty, while 30.00 is read as 3000 because the dot is the German group
        ' separator.
        Dim credit = AddColumn("Credit", "Erstattung netto EUR", 135)
        credit.ReadOnly = False
        credit.TextAlignment = ContentAlignment.MiddleRight

        ' Each row starts unticked, with the credit pre-filled as the original net in German
        ' format, so ticking a line alone already gives a valid full-line credit.
        For Each line In original.Lines
            Dim row = positions.Rows.Add(New Object(7) {
                False, line.SourcePosition, line.Name &
                If(String.IsNullOrWhiteSpace(line.Description), "", Environment.NewLine & line.Description),
                line.Quantity, DisplayUnit(line.UnitCode), line.Net, line.TaxRate,
                line.Net.ToString("N2", German)
            })
            ' The Tag carries SourcePosition, which ReadSelection passes to Prepare, where it is
            ' matched against the 1-based line index.
            positions.Rows(row).Tag = line.SourcePosition
        Next
        layout.Controls.Add(positions, 0, 3)

        totals.ThemeName = ThemeName
        ' A width cap with height 0 lets the wrapped label grow only in height.
        totals.MaximumSize = New Size(1040, 0)
        totals.LabelElement.TextWrap = True
        summaryHint.ThemeName = ThemeName
        summaryHint.MaximumSize = New Size(1040, 0)
        summaryHint.LabelElement.TextWrap = True
        Dim summaryPanel As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 1, .RowCount = 2,
                                                       .BackColor = Color.Transparent, .Padding = New Padding(0, 6, 0, 4)}
        summaryPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 50))
        summaryPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 50))
        summaryPanel.Controls.Add(totals, 0, 0)
        summaryPanel.Controls.Add(summaryHint, 0, 1)
        layout.Controls.Add(summaryPanel, 0, 4)

        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoSize = True,
            .FlowDirection = FlowDirection.RightToLeft, .BackColor = Color.Transparent}
        Dim cancel As New RadButton With {.Text = "Abbrechen", .Size = New Size(120, 32),
            .DialogResult = DialogResult.Cancel, .ThemeName = ThemeName}
        continueButton.ThemeName = ThemeName
        buttons.Controls.Add(cancel)
        buttons.Controls.Add(continueButton)
        layout.Controls.Add(buttons, 0, 5)

        Controls.Add(layout)
        CancelButton = cancel

        ' Ending an active checkbox edit on each value change commits the tick at once, which
        ' raises CellValueChanged and refreshes the totals without leaving the cell.
        AddHandler positions.ValueChanged, AddressOf CommitCheckbox
        AddHandler positions.CellValueChanged, Sub(sender, e) RefreshTotals()
        AddHandler partialChoice.ToggleStateChanged, Sub(sender, e) RefreshTotals()
        AddHandler fullChoice.ToggleStateChanged, Sub(sender, e) RefreshTotals()
        AddHandler continueButton.Click, AddressOf ContinueSelection
        ready = True
        ' First refresh after ready is set, so the summary shows the initial validation state,
        ' e.g. the prompt to select positions while nothing is ticked.
        RefreshTotals()
    End Sub

    Private Function AddColumn(name As String, heading As String, width As Integer) As GridViewTextBoxColumn
        Dim column As New GridViewTextBoxColumn With {
            .Name = name, .HeaderText = heading, .Width = width, .ReadOnly = True, .WrapText = True}
        column.FormatInfo = German
        positions.Columns.Add(column)
        Return column
    End Function

    ''' <summary>
    ''' Maps UN/ECE unit codes to German labels; any other code, including Nothing, falls to the
    ''' generic label.
    ''' </summary>
    Public Shared Function DisplayUnit(code As String) As String
        Select Case code
            Case "C62", "H87" : Return "Stück"
            Case "HUR" : Return "Stunden"
            Case "MON" : Return "Monate"
            Case "DAY" : Return "Tage"
            Case Else : Return "Andere Einheit"
        End Select
    End Function

    Private Sub CommitCheckbox(sender As Object, e As EventArgs)
        If ready AndAlso TypeOf positions.ActiveEditor Is RadCheckBoxEditor Then positions.EndEdit()
    End Sub

    ''' <summary>
    ''' Collects only ticked rows and passes them to Prepare. An empty or non-numeric credit cell
    ''' throws before Prepare runs. The callers show the InvalidOperationException messages as
    ''' summary text.
    ''' </summary>
    Private Function ReadSelection() As InvoiceSnapshot
        Dim selected As New List(Of PartialCorrectionSelection)
        For Each row As GridViewRowInfo In positions.Rows
            ' Convert.ToBoolean turns an unset cell value (Nothing) into False, so such rows count
            ' as unticked.
            If Not Convert.ToBoolean(row.Cells("Selected").Value, CultureInfo.InvariantCulture) Then Continue For
            Dim credit As Decimal
            ' German parsing with NumberStyles.Number turns "1.234,50" into 1234.5 and "30,00"
            ' into 30; text that is not a number fails.
            If Not Decimal.TryParse(Convert.ToString(row.Cells("Credit").Value, German),
                NumberStyles.Number, German, credit) Then _
                Throw New InvalidOperationException("Bitte einen gültigen Nettobetrag eingeben, z. B. 30,00.")
            selected.Add(New PartialCorrectionSelection With {
                .SourcePosition = CInt(row.Tag), .CreditNetAmount = credit})
        Next
        Return GeneralPartialCorrectionSelection.Prepare(original, selected)
    End Function

    ''' <summary>
    ''' Does nothing until construction is done. Full mode shows the negated original totals without
    ''' calling Prepare. Partial mode runs the complete validation on each change, so the button
    ''' state tracks the current grid.
    ''' </summary>
    Private Sub RefreshTotals()
        If Not ready Then Return
        prepared = Nothing
        ' The grid is locked in full mode, so edits there cannot change the outcome.
        positions.Enabled = Not FullCorrectionRequested
        continueButton.Text = If(FullCorrectionRequested, "Vollkorrektur…", "Weiter…")
        If FullCorrectionRequested Then
            SetSummary("Vollständiger Ausgleich: Netto " & (-original.Net).ToString("N2", German) &
                " EUR | MwSt. " & (-original.Tax).ToString("N2", German) & " EUR | Brutto " &
                (-original.Gross).ToString("N2", German) & " EUR" & Environment.NewLine &
                "Alle Positionen werden übernommen. Weiter zur Sicherheitsabfrage.")

            ' Follows the radio's enabled state, so it is False when full correction was not
            ' allowed.
            continueButton.Enabled = fullChoice.Enabled
        Else
            Try
                Dim selection = ReadSelection()
                SetSummary("Korrektur: Netto " & selection.Net.ToString("N2", German) & " EUR | MwSt. " &
                    selection.Tax.ToString("N2", German) & " EUR | Brutto " & selection.Gross.ToString("N2", German) &
                    " EUR" & Environment.NewLine &
                    "Weiter zur Sicherheitsabfrage. Erst nach Ihrer Bestätigung werden die Datensätze angelegt.")
                continueButton.Enabled = True
            Catch ex As InvalidOperationException
                SetSummary(ex.Message)
                continueButton.Enabled = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Splits at the first line break: the first part goes to the totals label and the rest to the
    ''' hint label. Text without a break clears the hint.
    ''' </summary>
    Private Sub SetSummary(text As String)
        Dim separator = text.IndexOf(Environment.NewLine, StringComparison.Ordinal)
        totals.Text = If(separator < 0, text, text.Substring(0, separator))
        summaryHint.Text = If(separator < 0, "", text.Substring(separator + Environment.NewLine.Length))
    End Sub

    ''' <summary>
    ''' A pending cell edit is committed first, and the dialog stays open if EndEdit fails. In
    ''' partial mode the selection is validated again, so prepared matches the grid at the moment of
    ''' confirmation. On failure the message is shown and the button stays disabled until the next
    ''' refresh.
    ''' </summary>
    Private Sub ContinueSelection(sender As Object, e As EventArgs)
        If Not FullCorrectionRequested AndAlso positions.IsInEditMode AndAlso Not positions.EndEdit() Then Return
        Try
            If Not FullCorrectionRequested Then prepared = ReadSelection()
            DialogResult = DialogResult.OK : Close()
        Catch ex As InvalidOperationException
            SetSummary(ex.Message)
            continueButton.Enabled = False
        End Try
    End Sub
End Class
