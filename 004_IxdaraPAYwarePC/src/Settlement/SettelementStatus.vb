' Explicit values run 1 to 3, so a default of 0 names no member.
Namespace Settlement
Public Enum SettelementStatus
    Suspended = 1
    Captured = 2
    Settle = 3
End Enum
End Namespace
