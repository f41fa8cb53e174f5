Namespace CallbackManager
    ''' <summary>
    ''' Transport used by a callback endpoint; WCF is zero and so the default.
    ''' </summary>
    Public Enum EndPointType

        WCF
        TCPIP

    End Enum
End Namespace
