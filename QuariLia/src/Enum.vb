''' <summary>
''' Enumerations for request method, Dejavoo transaction kind and integration provider; Main matches
''' endpoint names against DejavooTransactionType names in lower case.
''' </summary>
Public Enum RequestType
    HttpGet = 1
    HttpPost = 2
End Enum

Public Enum DejavooTransactionType
    Sale = 1
    Void
    Return_
    TipAdjust
    Auth
    Capture
    Status
    StatusList
    Settle
    AbortTransaction
    Printer
    GetSignature
    UserChoice
    UserInput
    Disclaimer
End Enum
Public Enum IntegrationEnum
    Dejavoo = 1
    Sumup = 2

End Enum
