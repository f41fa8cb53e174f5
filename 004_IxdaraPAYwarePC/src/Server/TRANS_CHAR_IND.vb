' Item7 has value 1 but XmlSerializer writes it as the text 7.
Imports System.Xml.Serialization

Namespace Server
<Serializable()> _
Public Enum TRANS_CHAR_IND
    <XmlEnum("")> Item
    <XmlEnum("7")> Item7
End Enum
End Namespace
