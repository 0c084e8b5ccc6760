''' <summary>
''' Declares a validator taking XML, PDF and report-directory paths, and four prepared document
''' kinds.
''' </summary>
Public Interface IInvoiceDocumentValidator

    Sub Validate(xmlPath As String, pdfPath As String, reportDirectory As String)

End Interface

Public Enum PreparedDocumentKind
    Standard
    Advance
    FinalWithDownPayments
    Standing
End Enum
