' Short media codes valued 0 to 13, with UNKW last at 13.
Namespace Server
Public Enum PaymentMediaFilter
    AMEX
    BENF
    CBLN
    DCCB
    DISC
    ENRT
    GECC
    JAL
    JCB
    MC
    SEAR
    SWCH
    VISA
    UNKW
End Enum
End Namespace
