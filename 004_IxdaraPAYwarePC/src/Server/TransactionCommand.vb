' Payment command codes whose implicit values continue from the last explicit one; RETURN is
' bracketed because Return is a keyword.
Namespace Server
Public Enum TransactionCommand
    UNKNOWN = 0
    SALE
    PRE_AUTH
    CREDIT
    [RETURN]
    VOID
    VOICE_AUTH
    POST_AUTH
    COMPLETION
    INCREMENTAL
    REVERSAL
    COMMERCIAL
    VERIFY
    ADD_TIP
    ''' <summary>
    ''' The explicit 15 skips 14, and REACTIVATE at 20 likewise skips 19, so KEY_LOAD ends at 49.
    ''' </summary>
    REGISTER = 15
    ADD_VALUE
    ACTIVATE
    DEACTIVATE
    REACTIVATE = 20
    POINTS
    POINTS_REDEEM
    POINTS_CANCEL
    GIFT_CLOSE
    BLOCK_ACTIVATE
    AUTHORIZE
    REPRINT
    SAF_COMPLETION
    SIGNATURE
    ADD_LEVEL3_VS
    ADD_LEVEL3_LINE_VS
    ADD_LEVEL3_MC
    ADD_LEVEL3_LINE_MC
    DELETE_LEVEL3_HEADER
    DELETE_LEVEL3_LINES
    BALANCE
    SALE_CB
    SALE_FS
    REMOVE_VALUE
    FORCE
    TABLE
    VOID_CB
    VOID_FS
    CASH_OUT
    VERIFY_PAYROLL
    VERIFY_DL
    MAC_UPDATE
    MAC_REVERSAL
    KEY_LOAD
End Enum
End Namespace
