' Ergebnis einer Vergabe der Anzahlungsrechnungsnummer.
Public NotInheritable Class AdvanceNumberAssignmentResult
   ''' <summary>
   ''' Holds values only; the properties are not validated here.
   ''' </summary>
   Public Property InvoiceNumber As Long
   Public Property Created As Boolean
   Public Property RowCount As Integer
End Class
