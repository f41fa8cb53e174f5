Option Explicit On

Imports System.Xml.Serialization

Namespace Server
#Region " Enumerations"

#Region " enum - EDC_CODE "

    ''' <summary>
    ''' Without XmlEnum attributes, XML serialization writes the member names H and T.
    ''' </summary>
    Public Enum EDC_CODE
        H
        T
    End Enum

#End Region

#End Region
End Namespace
