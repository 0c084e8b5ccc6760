Imports System.Text.RegularExpressions

''' <summary>
''' Terms of a monthly standing invoice: the first billing month, the payment rule as the user
''' wrote it (at most 1000 characters) and the first due date agreed with the customer.
''' </summary>
Public NotInheritable Class StandingInvoiceTerms

    Public ReadOnly Property FirstPeriodStart As Date
    Public ReadOnly Property PaymentRule As String
    Public ReadOnly Property FirstAgreedDueDate As Date

    Public Sub New(firstPeriodStart As Date, paymentRule As String, firstAgreedDueDate As Date)
        If firstPeriodStart.Day <> 1 Then Throw New ArgumentException("Der Abrechnungsmonat beginnt am Monatsersten.", NameOf(firstPeriodStart))
        If paymentRule IsNot Nothing AndAlso paymentRule.Length > 1000 Then Throw New ArgumentException("Die Zahlungsweise ist länger als 1000 Zeichen.", NameOf(paymentRule))
        _FirstPeriodStart = firstPeriodStart.Date
        _PaymentRule = If(paymentRule, "")
        _FirstAgreedDueDate = firstAgreedDueDate.Date
    End Sub

    ''' <summary>Last day of the first billing month.</summary>
    Public ReadOnly Property FirstPeriodEnd As Date
        Get
            Return FirstPeriodStart.AddMonths(1).AddDays(-1)
        End Get
    End Property

    ''' <summary>
    ''' The first due date a payment rule gives for the billing month that starts on periodStart,
    ''' or Nothing when the rule is not unambiguous. A rule names exactly one number:
    ''' "5. Werktag" is the fifth working day (Monday to Friday) of the month, "14 Tage" (netto,
    ''' innerhalb von …) is that many days after the month's first day, "zum 15." or "am 15." is
    ''' that day of the month.
    ''' </summary>
    Public Shared Function CalculateFirstDueDate(periodStart As Date, paymentRule As String) As Date?
        If String.IsNullOrWhiteSpace(paymentRule) Then Return Nothing
        Dim numbers = Regex.Matches(paymentRule, "\d+")
        If numbers.Count <> 1 Then Return Nothing
        Dim n As Integer
        If Not Integer.TryParse(numbers(0).Value, n) OrElse n < 1 Then Return Nothing
        Dim first As New Date(periodStart.Year, periodStart.Month, 1)
        Dim lastDay = Date.DaysInMonth(first.Year, first.Month)

        If Regex.IsMatch(paymentRule, "\d+\s*\.\s*Werktag", RegexOptions.IgnoreCase) Then
            Dim day = first
            Dim counted = 0
            While day.Month = first.Month
                If day.DayOfWeek <> DayOfWeek.Saturday AndAlso day.DayOfWeek <> DayOfWeek.Sunday Then
                    counted += 1
                    If counted = n Then Return day
                End If
                day = day.AddDays(1)
            End While
            Return Nothing
        End If
        If Regex.IsMatch(paymentRule, "\d+\s*Tag", RegexOptions.IgnoreCase) Then
            Return first.AddDays(n)
        End If
        If Regex.IsMatch(paymentRule, "\b(zum|am)\s+\d+\s*\.", RegexOptions.IgnoreCase) Then
            If n > lastDay Then Return Nothing
            Return New Date(first.Year, first.Month, n)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Throws when the payment rule gives a first due date other than the agreed one. A rule that
    ''' gives no date leaves the agreed date as the user entered it.
    ''' </summary>
    Public Sub RequireMatchingCalculatedDueDate()
        Dim calculated = CalculateFirstDueDate(FirstPeriodStart, PaymentRule)
        If calculated.HasValue AndAlso calculated.Value <> FirstAgreedDueDate Then
            Throw New InvalidOperationException("Die erste Faelligkeit " & FirstAgreedDueDate.ToString("dd.MM.yyyy") &
                " passt nicht zur Zahlungsweise (berechnet: " & calculated.Value.ToString("dd.MM.yyyy") & ").")
        End If
    End Sub

End Class
