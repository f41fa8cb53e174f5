Option Explicit On

Imports System.Xml.Serialization

Namespace Server
#Region " Enumerations"

#Region " enum - INDUSTRY_CODE "

    ''' <summary>
    ''' No XmlEnum attributes, so XML serialization uses the names; D is the default.
    ''' </summary>
    Public Enum INDUSTRY_CODE
        D
        R
        F
    End Enum

#End Region

#End Region
End Namespace
