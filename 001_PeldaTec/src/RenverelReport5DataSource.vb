''' <summary>
''' Builds the data table for the PDF report from the invoice's source rows and cross-checks each
''' row against the XML invoice snapshot. Rows are processed in ascending position order and must
''' match the snapshot's number, issue date and buyer. Footer notes are skipped, and explanatory
''' text becomes a row without amounts. Every other row must match exactly one snapshot line, whose
''' quantity, price, net amount and tax rate it copies. Any mismatch throws, and at the end every
''' snapshot line must have been used.
''' </summary>
Public NotInheritable Class RenverelReport5DataSource
    Private Shared Function Text(row As DataRow, field As String) As String
        Return If(row.IsNull(field), "", Convert.ToString(row(field), Globalization.CultureInfo.InvariantCulture))
    End Function
    Public Shared Function Create(snapshot As InvoiceSnapshot, data As RenverelInvoiceData) As DataTable
        If snapshot Is Nothing OrElse data Is Nothing OrElse data.Rows Is Nothing Then Throw New ArgumentNullException("Rechnungsdaten")
        If snapshot.Number <> "R" & data.InvoiceNumber.ToString(System.Globalization.CultureInfo.InvariantCulture) Then Throw New InvalidOperationException("PDF und XML gehoeren zu verschiedenen Rechnungen.")
        ' ToDictionary throws if two snapshot lines share a SourcePosition.
        Dim linesByPosition = snapshot.Lines.ToDictionary(Function(line) line.SourcePosition)
        Dim usedPositions = New HashSet(Of Integer)()
        Dim result = New DataTable()
        result.Columns.Add("Datum", GetType(Date))
        result.Columns.Add("PosNR", GetType(Integer))
        result.Columns.Add("Artikeltext1", GetType(String))
        For Each column As String In {"Anzahl", "Einzelpreis", "Nettobetrag", "MWST"}
            result.Columns.Add(column, GetType(Decimal))
        Next
        For Each row As DataRow In data.Rows.Select("", "PosNR ASC")
            ' Only the date parts are compared, so the time of day is ignored.
            If "R" & Text(row, "RENR") <> snapshot.Number OrElse Convert.ToDateTime(row("Datum"), System.Globalization.CultureInfo.InvariantCulture).Date <> snapshot.IssueDate.Date Then Throw New InvalidOperationException("Abweichende PDF-Quelldaten.")
            ' The buyer id is the contact id offset by 10000, so KontaktID 25 must match "10025".
            If snapshot.Buyer.Id <> (10000L + Convert.ToInt64(row("KontaktID"), System.Globalization.CultureInfo.InvariantCulture)).ToString(System.Globalization.CultureInfo.InvariantCulture) Then Throw New InvalidOperationException("Abweichender PDF-Empfaenger.")
            Dim kind = RenverelInvoiceRules.Classify(row)
            If kind = "footer_note" Then Continue For
            Dim position = Convert.ToInt32(row("PosNR"), System.Globalization.CultureInfo.InvariantCulture)
            Dim description = Text(row, "Artikeltext")
            Dim details = Text(row, "Artikeltext2")
            ' A text starting with "x " gets the quantity prepended, so Anzahl 3 and "x Wartung"
            ' give "3 x Wartung". The decimal keeps its scale, so 3.00 gives "3.00 x Wartung".
            If description.StartsWith("x ", StringComparison.Ordinal) Then description = Convert.ToDecimal(row("Anzahl"), System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & description
            ' Details are appended after one space with their leading whitespace removed.
            If details <> "" Then description &= " " & details.TrimStart()
            If kind = "explanatory_text" Then
                ' Explanatory rows leave all four decimal columns empty and never consume a
                ' snapshot line.
                result.Rows.Add(snapshot.IssueDate, position, description, DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value)
                Continue For
            End If
            ' HashSet.Add returns False for a repeated position, so a second source row with the
            ' same PosNR throws.
            If Not linesByPosition.ContainsKey(position) OrElse Not usedPositions.Add(position) Then Throw New InvalidOperationException("PDF-Position nicht eindeutig im Snapshot.")
            Dim line As InvoiceLine = linesByPosition(position)
            If line.Quantity <> Convert.ToDecimal(row("Anzahl"), System.Globalization.CultureInfo.InvariantCulture) OrElse line.UnitPrice <> Convert.ToDecimal(row("Einzelpreis"), System.Globalization.CultureInfo.InvariantCulture) OrElse line.Net <> Convert.ToDecimal(row("Nettobetrag"), System.Globalization.CultureInfo.InvariantCulture) OrElse line.TaxRate <> Convert.ToDecimal(row("MWST"), System.Globalization.CultureInfo.InvariantCulture) Then Throw New InvalidOperationException("PDF-Position weicht vom XML-Snapshot ab.")
            ' The amounts come from the snapshot line, which the check above has already proven
            ' equal to the source row.
            result.Rows.Add(snapshot.IssueDate, position, description, line.Quantity, line.UnitPrice, line.Net, line.TaxRate)
        Next
        ' Every snapshot line must be consumed, and at least one priced line must exist. A table
        ' of only explanatory text therefore throws.
        If usedPositions.Count <> snapshot.Lines.Count OrElse usedPositions.Count = 0 Then Throw New InvalidOperationException("PDF-Positionen unvollstaendig.")
        Return result
    End Function
End Class
