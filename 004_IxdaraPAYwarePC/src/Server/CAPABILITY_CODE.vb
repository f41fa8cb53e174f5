Option Explicit On

Imports System.Xml.Serialization

Namespace Server
#Region " Enumerations"

#Region " enum - CAPABILITY_CODE "

    ''' <summary>
    ''' XmlEnum makes XML serialization write each member as the digit in its name, "0" to "3",
    ''' instead of ItemN.
    ''' </summary>
    Public Enum CAPABILITY_CODE
        <XmlEnum("0")> _
        Item0
        <XmlEnum("1")> _
        Item1
        <XmlEnum("2")> _
        Item2
        <XmlEnum("3")> _
        Item3
    End Enum

#End Region

#End Region
End Namespace
