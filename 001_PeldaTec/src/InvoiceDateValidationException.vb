''' <summary>
''' Wird ausgeloest, wenn bei der Rechnungsausgabe ein Datum nicht
''' ueberprueft werden kann. Die Ausgabe wird dann abgebrochen und
''' der Grund wird in der Exception-Nachricht uebergeben.
''' </summary>
Public NotInheritable Class InvoiceDateValidationException
    Inherits System.InvalidOperationException

    Public Sub New(reason As String)
        ' Reason is inserted unchanged between the fixed prefix and the hint; a Nothing reason
        ' leaves an empty gap.
        MyBase.New("Die Rechnungsausgabe wurde angehalten: " & reason & System.Environment.NewLine & "Bitte die Leistungsangabe in der Rechnung korrigieren und die Vorschau erneut oeffnen.")
    End Sub
End Class
