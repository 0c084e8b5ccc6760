''' <summary>
''' Holds the outcome of creating a correction record.
''' </summary>
Public Class CorrectionRecordCreationResult
    Public Property InvoiceNumber As Long
    Public Property OfferNumber As Long
    Public Property Created As Boolean
    Public Property RowCount As Integer
End Class
