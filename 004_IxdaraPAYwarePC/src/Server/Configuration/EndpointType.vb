' Enumerates two endpoint transports, HTTPS at 0 and TCP at 1.
Namespace Server.Configuration
Public Enum EndpointType
    HTTPS
    TCP
End Enum
End Namespace
