Option Explicit On

Namespace Server
#Region " Enumerations"

    <Flags()> _
    Public Enum BusinessType 'use Bitwise Enum to flag multiple Card Types
        E = 1
        F = 2
        R = 4
        D = 8
        H = 16
    End Enum

#End Region
End Namespace
