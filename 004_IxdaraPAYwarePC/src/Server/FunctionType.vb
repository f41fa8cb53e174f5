Option Explicit On

Namespace Server
#Region " Enumerations"

#Region " enum - FunctionType "

    ''' <summary>
    ''' One member per transaction kind used in IConnector; PAYMENT is zero and so the default.
    ''' </summary>
    Public Enum FunctionType
        PAYMENT
        BATCH
        REPORT
        SYSTEM
    End Enum

#End Region

#End Region
End Namespace
