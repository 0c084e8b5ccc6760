''' <summary>
''' Writes one invoice's source rows, buyer rows and additional-address rows to a new UTF-8 JSON
''' file. Write first checks the input and confirms that every source row carries the same invoice
''' number. It then builds a dictionary whose three table sections come from Records, which copies
''' only the listed columns. The whole dictionary is serialized in memory before the file is opened,
''' so a serialization failure leaves no file behind.
''' </summary>
Public NotInheritable Class RenverelInvoiceCaptureFile
    ''' <summary>
    ''' Builds one dictionary per row holding only the named fields. DBNull becomes Nothing, which
    ''' is written as JSON null, and DateTime values become round-trip "o" strings. A field name
    ''' missing from the table makes row.IsNull throw, so each listed column must exist.
    ''' </summary>
    Private Shared Function Records(table As DataTable, fields As String()) As List(Of Dictionary(Of String, Object))
        Dim result = New List(Of Dictionary(Of String, Object))()
        For Each row As DataRow In table.Rows
            Dim record = New Dictionary(Of String, Object)()
            For Each field As String In fields
                Dim value As Object = If(row.IsNull(field), Nothing, row(field))
                If TypeOf value Is DateTime Then value = CDate(value).ToString("o", System.Globalization.CultureInfo.InvariantCulture)
                record.Add(field, value)
            Next
            result.Add(record)
        Next
        Return result
    End Function
    Public Shared Sub Write(data As RenverelInvoiceData, path As String)
        If data Is Nothing OrElse data.InvoiceNumber <= 0 OrElse data.Rows Is Nothing OrElse data.Buyers Is Nothing OrElse data.AdditionalAddresses Is Nothing Then Throw New ArgumentException("Rechnungsdaten erforderlich.")
        For Each row As DataRow In data.Rows.Rows
            ' A single row from another invoice aborts the export before anything is written. A
            ' DBNull RENR fails in Convert.ToInt64.
            If Convert.ToInt64(row("RENR"), System.Globalization.CultureInfo.InvariantCulture) <> data.InvoiceNumber Then Throw New InvalidOperationException("Fremde Rechnung im Datenexport.")
        Next
        Dim captureData As New Dictionary(Of String, Object)()
        ' The number is stored with an "R" prefix, so 4711 becomes "R4711". This matches the form
        ' that the mapping reader strips.
        captureData.Add("InvoiceNumber", "R" & data.InvoiceNumber.ToString(System.Globalization.CultureInfo.InvariantCulture))
        captureData.Add("Source", "PeldaTec Debug read-only invoice test")
        captureData.Add("CapturedAtUtc", Date.UtcNow.ToString("o", System.Globalization.CultureInfo.InvariantCulture))
        captureData.Add("Rows", Records(data.Rows, {"id", "KontaktID", "RENR", "PosNR", "Artikel-Nr", "Datum", "Artikeltext", "Artikeltext2", "Einheit", "Anzahl", "Einzelpreis", "MWST", "Nettobetrag", "Bruttobetrag"}))
        captureData.Add("Buyer", Records(data.Buyers, {"ID", "Vorname", "Name", "Firma", "Firma_Zusatz", "Adresse", "Adresse_Zusatz", "PLZ", "Ort", "Land"}))
        captureData.Add("AdditionalAddress", Records(data.AdditionalAddresses, {"KontaktID", "Adresse Zusatz2"}))
        ' The limit is 8 × 1024 × 1024 = 8,388,608 characters, and longer output makes Serialize
        ' throw.
        Dim serializer = New Web.Script.Serialization.JavaScriptSerializer() With {.MaxJsonLength = 8 * 1024 * 1024}
        Dim serialized As String = serializer.Serialize(captureData)
        ' CreateNew throws if the file already exists, so an existing capture is never
        ' overwritten.
        Using stream = New IO.FileStream(path, IO.FileMode.CreateNew, IO.FileAccess.Write, IO.FileShare.None)
            ' UTF8Encoding(False) writes no byte-order mark.
            Using writer = New IO.StreamWriter(stream, New System.Text.UTF8Encoding(False))
                writer.Write(serialized)
            End Using
        End Using
    End Sub
End Class
