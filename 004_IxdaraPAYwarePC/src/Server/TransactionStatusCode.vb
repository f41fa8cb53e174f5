' Transaction status codes whose XmlEnum text repeats each member's number, so XML output carries
' numbers rather than names. SUCCESS is the only negative value, at -1.
Imports System.Xml.Serialization

Namespace Server
<Serializable()> _
Public Enum TransactionStatusCode
    <XmlEnum("-1")> [SUCCESS] = -1
    <XmlEnum("0")> UNKNOWN = 0
    <XmlEnum("1")> IN_SETTLEMENT = 1
    <XmlEnum("2")> [SETTLED] = 2
    <XmlEnum("3")> CLEARED = 3
    ''' <summary>
    ''' CAPTURED through DELETE_LEVEL3 take implicit values 4 to 19, so inserting or moving a member
    ''' here would separate its value from its XmlEnum text.
    ''' </summary>
    <XmlEnum("4")> CAPTURED
    <XmlEnum("5")> APPROVED
    <XmlEnum("6")> DECLINED
    <XmlEnum("7")> VOIDED
    <XmlEnum("8")> DEFERRED
    <XmlEnum("9")> ADMIN_OK
    <XmlEnum("10")> COMPLETED
    <XmlEnum("11")> SYSTEM_OK
    <XmlEnum("12")> SUSPENDED
    <XmlEnum("13")> RESTORED
    <XmlEnum("14")> REPORT_OK
    <XmlEnum("15")> ENQUEUED
    <XmlEnum("16")> PARTCOMP
    <XmlEnum("17")> TIP_MODIFIED
    <XmlEnum("18")> ADD_LEVEL3
    <XmlEnum("19")> DELETE_LEVEL3
    <XmlEnum("30")> [VERIFIED] = 30
    ''' <summary>
    ''' Implicitly 31, one past VERIFIED.
    ''' </summary>
    <XmlEnum("31")> [AUTHORIZED]
    <XmlEnum("40")> MAC_UPDATE_PENDING = 40
    <XmlEnum("41")> MAC_UPDATED = 41
    <XmlEnum("55")> [ERROR] = 55
    <XmlEnum("3600")> ERR_FTP_CONN = 3600
    <XmlEnum("3605")> ERR_BTCH_EMPTY = 3605
    <XmlEnum("3700")> TRANS_NOT_FOUND = 3700
    <XmlEnum("9001")> NOT_PROCESSED = 9001
    ''' <summary>
    ''' Listed after 9001 but explicitly numbered, so its position has no effect on its value.
    ''' </summary>
    <XmlEnum("440")> VOICE_AUTH_REQUIRED = 440
    <XmlEnum("441")> MGR_OVERRIDE_REQUIRED = 441
    <XmlEnum("442")> MAC_REJECTED = 442
End Enum
End Namespace
