' MACData: the message-authentication data that PaymentTransaction.MAC_Data carries (XmlIgnore'd;
' copied by CopyTo and SafeClone). No member of it is read anywhere; it serializes as its record does.
Namespace Server

<Serializable()> _
Public Class MACData
End Class

End Namespace
