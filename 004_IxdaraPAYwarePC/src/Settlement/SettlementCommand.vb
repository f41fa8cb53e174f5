' Suspend is 1, and the later members follow as 2, 3 and 4.
Namespace Settlement
Public Enum SettlementCommand
    Suspend = 1
    Settle
    Restore
    AdministrativeSettle
End Enum
End Namespace
