Imports System.Xml.Serialization

Namespace Connectors
#Region " Enumerations"

#Region " enum - BatchStatus "

    ''' <summary>
    ''' OPEN_BATCH is zero and so the default; the other four states take distinct negative codes
    ''' from -10000 down to -10003.
    ''' </summary>
    Public Enum BatchStatus

        OPEN_BATCH = 0
        IN_SETTLE_BATCH = -10000
        SUSPEND_BATCH = -10001
        CLEARED_BATCH = -10002
        EXCEPTION_BATCH = -10003


    End Enum

#End Region

#End Region


End Namespace
