''' <summary>
''' Plain result holder with an invoice number, a Created flag and a row count.
''' </summary>
Public NotInheritable Class StandingNumberAssignmentResult

    Public Property InvoiceNumber As Long
    Public Property Created As Boolean
    Public Property RowCount As Integer

End Class
