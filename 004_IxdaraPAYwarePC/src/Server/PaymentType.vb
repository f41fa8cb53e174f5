' Bit flags, so types combine: CREDIT Or GIFT gives 17.
Namespace Server
<Flags()> _
Public Enum PaymentType
    UNKNOWN = 0
    CREDIT = 1
    DEBIT = 2
    CHECK = 4
    EBT = 8
    GIFT = 16
    AMXACRED = 32
End Enum
End Namespace
