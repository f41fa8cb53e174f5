' Values run 0 to 5 in code, but Item7, whose value is 5, serializes as 7.
Imports System.Xml.Serialization

Namespace Server
<Serializable()> _
Public Enum TERM_CLASS As Integer
    <XmlEnum("0")> Item0
    <XmlEnum("1")> Item1
    <XmlEnum("2")> Item2
    <XmlEnum("3")> Item3
    <XmlEnum("4")> Item4
    <XmlEnum("7")> Item7
End Enum
End Namespace
