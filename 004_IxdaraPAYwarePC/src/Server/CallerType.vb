Option Explicit On

Namespace Server
#Region " Enumerations"

#Region " enum - CallerType "

    ''' <summary>
    ''' CUSTOMER_DB is zero, so it is the default CallerType.
    ''' </summary>
    Public Enum CallerType
        CUSTOMER_DB
        USER_AUTH
        OTHER 'special cases
    End Enum

#End Region

#End Region
End Namespace
