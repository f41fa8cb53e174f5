' A lower value means higher priority: Critical is 1 and Low is 4.
Namespace Server
Public Enum TransactionPriority
    Low = 4
    Medium = 3
    High = 2
    Critical = 1
End Enum
End Namespace
