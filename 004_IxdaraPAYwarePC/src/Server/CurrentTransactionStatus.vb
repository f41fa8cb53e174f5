Option Explicit On

Namespace Server
#Region " Enumerations"

#Region " enum - CurrentTransactionStatus "

    Public Enum CurrentTransactionStatus
        PROCESSING ' default / Not-previously-submitted
        EXTENDED_PROCESSING 'only occurs when then Clerk Sends a transaction and then is forced to look up the result (Gateway Timeout)
        COMPLETE ' after Managers Completes a Deposit Transactions
    End Enum

#End Region

#End Region
End Namespace
