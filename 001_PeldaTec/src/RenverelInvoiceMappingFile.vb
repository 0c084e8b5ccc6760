' Loads RENVEREL mapping options from JSON files and decides which file applies to an invoice.
' Read parses any file into RenverelInvoiceMappingOptions. ReadGeneral reuses Read but rejects a
' profile that holds invoice-specific data, and IsApprovedForInvoice accepts a specific file only
' when its number and expected totals check out. ReadForInvoice prefers an approved specific file
' and takes only PdfOnlyTest from the general profile. Without a specific file, it derives the
' options from the general profile through RenverelReport5AutomaticMapping.Create.
Imports System.Globalization

Public NotInheritable Class RenverelInvoiceMappingFile
    Public Shared Function ReadGeneral(path As String) As RenverelInvoiceMappingOptions
        Dim serializer = New Web.Script.Serialization.JavaScriptSerializer()
        Dim rawData As Dictionary(Of String, Object) = serializer.Deserialize(Of Dictionary(Of String, Object))(IO.File.ReadAllText(path))
        Dim result = Read(path)
        ' The general profile must have InvoiceNumber 0, be confirmed, and carry no expected
        ' totals, dates, row maps or company-suffix flag. As a result, an invoice-specific file
        ' placed at the general path is refused with an exception.
        If result.InvoiceNumber <> 0 OrElse Not result.BusinessMappingConfirmed OrElse result.ExpectedNet.HasValue OrElse result.ExpectedTax.HasValue OrElse result.ExpectedGross.HasValue OrElse result.ServiceDate.HasValue OrElse result.BillingPeriodStart.HasValue OrElse result.BillingPeriodEnd.HasValue OrElse result.UnitsByRowId.Count <> 0 OrElse result.TextTargetsByRowId.Count <> 0 OrElse result.BuyerCompanySuffixIsName Then Throw New InvalidOperationException("Allgemeines RENVEREL-Profil darf keine belegbezogenen Daten enthalten.")
        Return result
    End Function
    Public Shared Function ReadForInvoice(data As RenverelInvoiceData, specificPath As String, generalPath As String) As RenverelInvoiceMappingOptions
        If IO.File.Exists(specificPath) Then
            ' An existing but unapproved specific file throws instead of falling back to the
            ' general profile. The fallback happens only when the specific file is absent.
            If Not IsApprovedForInvoice(specificPath, data.InvoiceNumber) Then Throw New InvalidOperationException("Vorhandene Sonderzuordnung ist nicht freigegeben.")
            Dim result = Read(specificPath)
            ' If the general file is missing, the PdfOnlyTest value read from the specific file
            ' stays. If the general file exists but is invalid, ReadGeneral throws.
            If IO.File.Exists(generalPath) Then result.PdfOnlyTest = ReadGeneral(generalPath).PdfOnlyTest
            Return result
        End If
        ' The general file must exist here, because ReadAllText throws on a missing path.
        Return RenverelReport5AutomaticMapping.Create(data, ReadGeneral(generalPath))
    End Function
    Public Shared Function IsGeneralEnabled(path As String) As Boolean
        Try
            ' Any exception, including a missing file or a parse error, counts as not enabled.
            ReadGeneral(path)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Shared Function IsApprovedForInvoice(path As String, invoiceNumber As Long) As Boolean
        If invoiceNumber <= 0 OrElse Not IO.File.Exists(path) Then Return False
        Try
            Dim options = Read(path)
            If Not options.BusinessMappingConfirmed OrElse options.InvoiceNumber <> invoiceNumber OrElse Not options.ExpectedNet.HasValue OrElse Not options.ExpectedTax.HasValue OrElse Not options.ExpectedGross.HasValue Then Return False
            ' For example, net 100.00, tax 19.00 and gross 119.00 pass, while gross 119.01 fails.
            ' Net must be positive, and tax may be zero.
            Return options.ExpectedNet.Value > 0D AndAlso options.ExpectedTax.Value >= 0D AndAlso options.ExpectedGross.Value = options.ExpectedNet.Value + options.ExpectedTax.Value
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Shared Function Value(source As IDictionary(Of String, Object), key As String) As String
        ' A missing key or a null value yields "". Everything else is formatted with the invariant
        ' culture.
        If Not source.ContainsKey(key) OrElse source(key) Is Nothing Then Return ""
        Return Convert.ToString(source(key), Globalization.CultureInfo.InvariantCulture)
    End Function
    Public Shared Function Read(path As String) As RenverelInvoiceMappingOptions
        Dim serializer = New Web.Script.Serialization.JavaScriptSerializer()
        Dim data = serializer.Deserialize(Of Dictionary(Of String, Object))(IO.File.ReadAllText(path))
        Dim invoiceNumber = Value(data, "InvoiceNumber")
        ' Both "R4711" and "r4711" become "4711". An absent InvoiceNumber yields "", which
        ' Long.Parse rejects, so even a general profile needs 0 or "R0".
        If invoiceNumber.StartsWith("R", StringComparison.OrdinalIgnoreCase) Then invoiceNumber = invoiceNumber.Substring(1)
        ' BusinessMappingConfirmed, Seller, PaymentDays, BankAccounts and ReportNotes are read
        ' through the indexer, so a file lacking any of them throws KeyNotFoundException.
        Dim result As New RenverelInvoiceMappingOptions() With {
            .InvoiceNumber = Long.Parse(invoiceNumber, Globalization.CultureInfo.InvariantCulture),
            .BusinessMappingConfirmed = CBool(data("BusinessMappingConfirmed")),
            .Seller = serializer.ConvertToType(Of InvoiceParty)(data("Seller")),
            .SellerTaxId = Value(data, "SellerTaxId"),
            .PaymentTerms = Value(data, "PaymentTerms"),
            .PaymentDays = CInt(data("PaymentDays")),
            .BuyerCountryWhenMissing = Value(data, "BuyerCountry")
        }
        ' The scheme is assigned only when it is non-empty, so the options object's own default
        ' otherwise stays.
        If Value(data, "SellerTaxIdScheme") <> "" Then result.SellerTaxIdScheme = Value(data, "SellerTaxIdScheme")
        If data.ContainsKey("BuyerCompanySuffixIsName") Then result.BuyerCompanySuffixIsName = CBool(data("BuyerCompanySuffixIsName"))
        If data.ContainsKey("PdfOnlyTest") Then result.PdfOnlyTest = CBool(data("PdfOnlyTest"))
        ' All three dates are parsed with the invariant culture, and absent or null values leave
        ' them unset.
        If Value(data, "BillingPeriodStart") <> "" Then result.BillingPeriodStart = DateTime.Parse(Value(data, "BillingPeriodStart"), Globalization.CultureInfo.InvariantCulture)
        If Value(data, "BillingPeriodEnd") <> "" Then result.BillingPeriodEnd = DateTime.Parse(Value(data, "BillingPeriodEnd"), Globalization.CultureInfo.InvariantCulture)
        If Value(data, "ServiceDate") <> "" Then result.ServiceDate = DateTime.Parse(Value(data, "ServiceDate"), Globalization.CultureInfo.InvariantCulture)
        ' Value only tests for presence here. CDec converts the deserialized number itself.
        If Value(data, "ExpectedNet") <> "" Then result.ExpectedNet = CDec(data("ExpectedNet"))
        If Value(data, "ExpectedTax") <> "" Then result.ExpectedTax = CDec(data("ExpectedTax"))
        If Value(data, "ExpectedGross") <> "" Then result.ExpectedGross = CDec(data("ExpectedGross"))
        If data.ContainsKey("UnitsByRowId") Then
            ' Each map value is converted with CStr and keyed by the row id string taken from the
            ' JSON object.
            For Each item In CType(data("UnitsByRowId"), IDictionary(Of String, Object))
                result.UnitsByRowId.Add(item.Key, CStr(item.Value))
            Next
        End If
        If data.ContainsKey("TextTargetsByRowId") Then
            For Each item In CType(data("TextTargetsByRowId"), IDictionary(Of String, Object))
                result.TextTargetsByRowId.Add(item.Key, CStr(item.Value))
            Next
        End If
        For Each account As Object In CType(data("BankAccounts"), IEnumerable)
            result.BankAccounts.Add(serializer.ConvertToType(Of InvoiceBankAccount)(account))
        Next
        For Each note As Object In CType(data("ReportNotes"), IEnumerable)
            result.ReportNotes.Add(CStr(note))
        Next
        Return result
    End Function
End Class
