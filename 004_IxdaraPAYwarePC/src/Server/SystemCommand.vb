' Command codes with explicit values starting at 1, leaving 3 and 5 unassigned. STOP is bracketed
' because Stop is a Visual Basic keyword.
Imports System.Xml.Serialization

Namespace Server
<Serializable()> _
Public Enum SystemCommand
    SHUTDOWN = 1
    [STOP] = 2
    SYS_INFO = 4
    BLOCK = 6
    UNBLOCK = 7
    NEW_KEYSET = 8
    LOAD_KEYSET = 9
    EXPORT_KEY = 10
    ADD_USER = 11
    CHANGE_PW = 12
    DEACTIVATE = 13
    REACTIVATE = 14
    PW_EXP = 15
    LOGOUT = 16
    TABLE = 17
    ADD_CLIENTID = 18
    EDIT_CLIENTID = 19
    DELETE_CLIENTID = 20
    ADD_LICENSE = 21
End Enum
End Namespace
