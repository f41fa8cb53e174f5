Option Explicit On

Imports System.Xml.Serialization

Namespace Server
#Region " Enumerations"

#Region " enum - BatchCommand "

    ''' <summary>
    ''' Batch operation codes; UNKNOWN is zero, so an unset BatchCommand reads as UNKNOWN.
    ''' </summary>
    Public Enum BatchCommand
        UNKNOWN
        SETTLE
        LOCAL_SETTLE
        CLOSE
        INQUIRY
        MANAGE
        QUEUE
        TABLE
        AUTO_SETTLE
    End Enum

#End Region

#End Region
End Namespace
