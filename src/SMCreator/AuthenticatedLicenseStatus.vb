' License states stored as integers: zero means unvalidated, two valid, and three to six each name
' an invalid part.
Namespace SMCreator
Friend Enum AuthenticatedLicenseStatus As Integer
    Unvalidated = 0
    Unauthenticated = 1
    Valid = 2
    InvalidComputer = 3
    InvalidProduct = 4
    InvalidKey = 5
    InvalidSignature = 6
End Enum
End Namespace
