''' <summary>
''' Contract for producing PDF bytes from an invoice number and existing report PDF bytes.
''' </summary>
Public Interface IReport5InvoiceProcessor

    Function CreateValidatedPdf(invoiceNumber As String, reportPdf As Byte()) As Byte()

End Interface
