''' <summary>
''' Has no FinalWithDownPayments member, so convert to or from PreparedDocumentKind by name, not number.
''' </summary>
Public Enum StoredDocumentKind
    Standard
    Advance
    Standing
End Enum
