''' <summary>
''' Plain data holders for an invoice: parties with address and contact details, a bank account, and
''' lines whose net amount is derived from quantity and unit price.
''' </summary>
Public Class InvoiceParty
    Public Property Name As String
    Public Property Street As String
    Public Property AdditionalAddress As String
    Public Property PostalCode As String
    Public Property City As String
    Public Property Country As String
    Public Property Id As String
    Public Property Email As String
    Public Property Phone As String
    Public Property Contact As String
End Class

Public Class InvoiceBankAccount
    Public Property Iban As String
    Public Property Bic As String
    Public Property AccountName As String
End Class

Public Class InvoiceLine
    Public Property Name As String
    Public Property Description As String
    ''' <summary>
    ''' New lines start with the unit code "C62", so a line that never sets a unit carries it rather
    ''' than Nothing.
    ''' </summary>
    Public Property UnitCode As String = "C62"
    Public Property SourcePosition As Integer
    Public Property Quantity As Decimal
    Public Property UnitPrice As Decimal
    Public Property TaxRate As Decimal
    ''' <summary>
    ''' Computed on every read and never stored, so it follows later changes to Quantity and
    ''' UnitPrice. TaxRate plays no part: 2 × 10.00 gives 20.00 at any rate.
    ''' </summary>
    Public ReadOnly Property Net As Decimal
        Get
            ' Rounds to two decimals, with halves going away from zero: 3 × 0.335 = 1.005 gives
            ' 1.01, not the 1.00 that banker's rounding would give.
            Return Decimal.Round(Quantity * UnitPrice, 2, MidpointRounding.AwayFromZero)
        End Get
    End Property
End Class
