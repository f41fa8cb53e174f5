Namespace CommManager
    ''' <summary>
    ''' Status values for a modem link, from port open and dialing through data exchange to hang-up;
    ''' Dialing is zero and so the default.
    ''' </summary>
    Public Enum ModemStatus
        Dialing
        Redialing
        Connected
        Line_Busy
        No_Carrier
        Ready
        Idle
        Carrier_Detected
        Hanging_Up
        Port_Open
        Port_Closed
        Sending_Data
        Receiving_Data
        Processing_Response
        Transaction_Completed
        Hangup_Completed
        Please_Wait
    End Enum
End Namespace
