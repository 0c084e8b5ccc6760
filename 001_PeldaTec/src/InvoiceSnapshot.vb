''' <summary>
''' In-memory model for invoice preview and PDF comparison.
'''
''' This structure mirrors the data model used by the XRechnung/FacturX integration.
''' </summary>
Public Class InvoiceSnapshot

    ''' <summary>
    ''' Each approval field stores the fingerprint taken when that approval was made. The Approve
    ''' methods always clear the other two, so at most one of them is non-null.
    ''' </summary>
    Private generalPartialSignature As String
    Private generalFullSignature As String
    Private numberedAdvanceSignature As String

    ''' <summary>
    ''' True as soon as a numbered-advance approval exists, even if the data has changed since then.
    ''' IsNumberedAdvanceTest is the stricter check that also requires the data to be unchanged.
    ''' </summary>
    Friend ReadOnly Property HasNumberedAdvanceTestIdentity As Boolean
        Get
            Return numberedAdvanceSignature IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' Clears the other approvals first, so approving this kind replaces any general correction
    ''' approval instead of adding to it.
    ''' </summary>
    Friend Sub ApproveNumberedAdvanceTest()
        generalPartialSignature = Nothing
        generalFullSignature = Nothing
        numberedAdvanceSignature = PartialSignature()
    End Sub

    ''' <summary>
    ''' Recomputes the fingerprint on each read, so changing any fingerprinted field after approval
    ''' makes this false until the approval is made again.
    ''' </summary>
    Public ReadOnly Property IsNumberedAdvanceTest As Boolean
        Get
            Return numberedAdvanceSignature IsNot Nothing AndAlso numberedAdvanceSignature = PartialSignature()
        End Get
    End Property

    ''' <summary>
    ''' Same pattern as the numbered-advance approval: it discards both other approvals and
    ''' snapshots the current data.
    ''' </summary>
    Friend Sub ApproveGeneralPartialCorrection()
        numberedAdvanceSignature = Nothing
        generalFullSignature = Nothing
        generalPartialSignature = PartialSignature()
    End Sub

    Friend Sub ApproveGeneralFullCorrection()
        numberedAdvanceSignature = Nothing
        generalPartialSignature = Nothing
        generalFullSignature = PartialSignature()
    End Sub

    ''' <summary>
    ''' Stays true only while the current data still produces exactly the fingerprint captured by
    ''' ApproveGeneralFullCorrection.
    ''' </summary>
    Public ReadOnly Property IsGeneralFullCorrectionTest As Boolean
        Get
            Return generalFullSignature IsNot Nothing AndAlso generalFullSignature = PartialSignature()
        End Get
    End Property

    Public ReadOnly Property IsGeneralPartialCorrectionTest As Boolean
        Get
            Return generalPartialSignature IsNot Nothing AndAlso generalPartialSignature = PartialSignature()
        End Get
    End Property

    ''' <summary>
    ''' Builds a fingerprint of every editable field, including party, line, note and bank details,
    ''' by joining the parts with length prefixes. For example, "AB" becomes "2:AB" and Nothing
    ''' becomes "-1:", so ("A","BC") gives "1:A2:BC" and ("AB","C") gives "2:AB1:C", and the two can
    ''' never collide. Net, Tax and Gross are not listed, because they are derived from the line
    ''' fields already included.
    ''' </summary>
    Private Function PartialSignature() As String
        Dim parts As New List(Of String) From { _
            Number, IssueDate.ToString("O"), OriginalInvoiceNumber, Convert.ToString(OriginalInvoiceDate, Globalization.CultureInfo.InvariantCulture), _
            Convert.ToString(ServiceDate, Globalization.CultureInfo.InvariantCulture), Convert.ToString(BillingPeriodStart, Globalization.CultureInfo.InvariantCulture), _
            Convert.ToString(BillingPeriodEnd, Globalization.CultureInfo.InvariantCulture), SellerTaxId, SellerTaxIdScheme, PaymentTerms, _
            PaymentDays.ToString(), BuyerReference }
        For Each party As InvoiceParty In { Seller, Buyer }
            ' A missing party, collection or entry adds a marker part, and all remaining fields
            ' are still part of the fingerprint.
            If party Is Nothing Then
                parts.Add("invalid-party")
                Continue For
            End If
            parts.AddRange({ party.Name, party.Street, party.AdditionalAddress, party.PostalCode, party.City, party.Country, party.Id, party.Email, party.Phone, party.Contact })
        Next
        ' The marker records that Lines is Nothing, and the loop below then runs over an empty
        ' list. A null list and an empty list therefore give different fingerprints without
        ' throwing.
        If Lines Is Nothing Then parts.Add("invalid-lines")
        For Each line As InvoiceLine In If(Lines, New List(Of InvoiceLine)())
            If line Is Nothing Then
                parts.Add("invalid-line")
                Continue For
            End If
            parts.AddRange({ line.Name, line.Description, line.UnitCode, line.SourcePosition.ToString(), line.Quantity.ToString(Globalization.CultureInfo.InvariantCulture), line.UnitPrice.ToString(Globalization.CultureInfo.InvariantCulture), line.TaxRate.ToString(Globalization.CultureInfo.InvariantCulture) })
        Next
        If Notes Is Nothing Then
            parts.Add("invalid-notes")
        Else
            ' Notes are added as they are, so a null note turns into "-1:" through the length
            ' prefix below.
            parts.AddRange(Notes)
        End If
        If BankAccounts Is Nothing Then parts.Add("invalid-bank-accounts")
        For Each bank As InvoiceBankAccount In If(BankAccounts, New List(Of InvoiceBankAccount)())
            If bank Is Nothing Then
                parts.Add("invalid-bank")
                Continue For
            End If
            parts.AddRange({ bank.Iban, bank.Bic, bank.AccountName })
        Next
        ' Prefixing each part with its length keeps the part boundaries unambiguous, and a null
        ' part ("-1:") stays distinct from an empty one.
        Return String.Concat(parts.Select(Function(part As String) If(part Is Nothing, "-1:", part.Length.ToString() & ":" & part)))
    End Function


    Public Property OriginalInvoiceNumber As String
    Public Property OriginalInvoiceDate As Date?

    ''' <summary>
    ''' Decided only by the sign of the computed Gross, not by OriginalInvoiceNumber or
    ''' OriginalInvoiceDate.
    ''' </summary>
    Public ReadOnly Property IsCorrectionInvoice As Boolean
        Get
            Return Gross < 0D
        End Get
    End Property

    Public Property Number As String
    Public Property IssueDate As Date
    Public Property ServiceDate As Date?
    Public Property Lines As New List(Of InvoiceLine)

    Public Property Seller As InvoiceParty
    Public Property Buyer As InvoiceParty

    Public Property SellerTaxId As String
    ''' <summary>
    ''' This default and the PaymentDays default of 8 go into the fingerprint, so changing them
    ''' changes whether a snapshot still matches its approval.
    ''' </summary>
    Public Property SellerTaxIdScheme As String = "VA"

    Public Property BankAccounts As New List(Of InvoiceBankAccount)
    Public Property Notes As New List(Of String)

    Public Property PaymentTerms As String
    Public Property PaymentDays As Integer = 8
    Public Property BuyerReference As String

    Public Property BillingPeriodStart As Date?
    Public Property BillingPeriodEnd As Date?

    Public ReadOnly Property Net As Decimal
        Get
            ' Adds up each line's own Net value, so any per-line rounding comes from InvoiceLine.
            Return Lines.Sum(Function(line) line.Net)
        End Get
    End Property

    Public ReadOnly Property Tax As Decimal
        Get
            ' Tax is computed per tax rate and rounded to 2 decimals away from zero for each
            ' group, not for each line. For example, if the 19% lines' nets total 209.70, that
            ' group's tax is 39.843, which rounds to 39.84.
            Return Lines _
                .GroupBy(Function(line) line.TaxRate) _
                .Sum(Function(group)
                         Return Math.Round(group.Sum(Function(line) line.Net) * group.Key / 100D, 2, MidpointRounding.AwayFromZero)
                     End Function)
        End Get
    End Property

    Public ReadOnly Property Gross As Decimal
        Get
            ' Gross is derived fresh on every read, so it always reflects the current lines.
            Return Net + Tax
        End Get
    End Property

    ''' <summary>
    ''' Creates new line, bank-account and party objects so that editing the copy leaves this
    ''' snapshot untouched. The approval fingerprints are carried over, so the copy reports the same
    ''' test status for as long as its data matches.
    ''' </summary>
    Public Function DeepCopy() As InvoiceSnapshot
        Dim copy As New InvoiceSnapshot With { _
            .OriginalInvoiceNumber = OriginalInvoiceNumber, .OriginalInvoiceDate = OriginalInvoiceDate, .Number = Number, _
            .IssueDate = IssueDate, .ServiceDate = ServiceDate, .Seller = CopyParty(Seller), .Buyer = CopyParty(Buyer), _
            .SellerTaxId = SellerTaxId, .SellerTaxIdScheme = SellerTaxIdScheme, .PaymentTerms = PaymentTerms, .PaymentDays = PaymentDays, _
            .BuyerReference = BuyerReference, .BillingPeriodStart = BillingPeriodStart, .BillingPeriodEnd = BillingPeriodEnd }
        For Each line As InvoiceLine In Lines
            copy.Lines.Add(New InvoiceLine With { _
                .Name = line.Name, .Description = line.Description, .UnitCode = line.UnitCode, .SourcePosition = line.SourcePosition, _
                .Quantity = line.Quantity, .UnitPrice = line.UnitPrice, .TaxRate = line.TaxRate })
        Next
        For Each bank As InvoiceBankAccount In BankAccounts
            copy.BankAccounts.Add(New InvoiceBankAccount With {.Iban = bank.Iban, .Bic = bank.Bic, .AccountName = bank.AccountName})
        Next
        ' A shallow AddRange is enough here because the notes are immutable strings.
        copy.Notes.AddRange(Notes)
        copy.generalPartialSignature = generalPartialSignature
        copy.generalFullSignature = generalFullSignature
        copy.numberedAdvanceSignature = numberedAdvanceSignature
        Return copy
    End Function

    Private Shared Function CopyParty(party As InvoiceParty) As InvoiceParty
        ' A missing party stays Nothing in the copy, which keeps the "invalid-party" marker in the
        ' copy's fingerprint.
        If party Is Nothing Then Return Nothing
        Return New InvoiceParty With {.Name = party.Name, .Street = party.Street, .AdditionalAddress = party.AdditionalAddress, .PostalCode = party.PostalCode, .City = party.City, .Country = party.Country, .Id = party.Id, .Email = party.Email, .Phone = party.Phone, .Contact = party.Contact}
    End Function

    ''' <summary>
    ''' Returns a fully populated snapshot with no approval recorded, so all three Is...Test
    ''' properties are false until an Approve method is called on it.
    ''' </summary>
    Public Shared Function CreateSample() As InvoiceSnapshot
        Dim sample As New InvoiceSnapshot With {
            .Number = "TEST-2026-0001",
            .IssueDate = New Date(2026, 11, 10)
        }

        sample.Seller = New InvoiceParty With {
            .Name = "Muster Software GmbH (TEST)",
            .Street = "Musterstrasse 1",
            .PostalCode = "28195",
            .City = "Bremen",
            .Country = "DE",
            .Id = "TEST-SELLER-001",
            .Email = "rechnung@example.com",
            .Phone = "+49 421 000000",
            .Contact = "Testkontakt"
        }

        sample.Buyer = New InvoiceParty With {
            .Name = "Muster Handel GmbH (TEST)",
            .Street = "Testweg 2",
            .PostalCode = "20457",
            .City = "Hamburg",
            .Country = "DE",
            .Email = "einkauf@example.org"
        }

        sample.SellerTaxId = "201/113/40209"
        ' Overrides the "VA" default with "FC" to go with the tax number set just above.
        sample.SellerTaxIdScheme = "FC"

        sample.BankAccounts.Add(New InvoiceBankAccount With {
            .Iban = "DE89370400440532013000",
            .Bic = "COBADEFFXXX",
            .AccountName = sample.Seller.Name
        })

        sample.PaymentTerms = "Zahlbar innerhalb von 8 Tagen. TEST - nicht bezahlen."
        sample.BuyerReference = "TEST-BESTELLUNG-0001"

        sample.Lines.Add(New InvoiceLine With {
            .Name = "Software-Einrichtung (Testleistung)",
            .Quantity = 2,
            .UnitPrice = 75,
            .TaxRate = 19
        })

        ' Both sample lines share the 19% rate, so Tax rounds them as a single group.
        sample.Lines.Add(New InvoiceLine With {
            .Name = "Support-Paket (Testleistung)",
            .Quantity = 3,
            .UnitPrice = 19.9D,
            .TaxRate = 19
        })

        Return sample
    End Function

End Class
