''' <summary>
''' Holds an invoice number and the data tables behind an invoice.
''' </summary>
Public Class RenverelInvoiceData
    Public Property InvoiceNumber As Long
    Public Property Rows As DataTable
    Public Property Buyers As DataTable
    Public Property AdditionalAddresses As DataTable
End Class
