' Enumerates card brands and tender kinds, numbered 0 through 12 in order.
Namespace Server
Public Enum PaymentMedia
    MASTER_CARD
    VISA
    AMEX
    DISCOVER
    CARTE_BLANCHE
    DINER_CLUB
    JAL_JCB
    PRIVATE_LABEL
    CHECK
    DEBIT
    EBT
    GIFT_CARD
    REDEMPTION
End Enum
End Namespace
