' SiteConfig and CreditProcessorConfig: the site and credit-processor records of SystemTransaction
' (SITE_CONFIG, CREDIT_CONFIG).
Imports System.Runtime.Serialization

Namespace Server

''' <summary>
''' Only members marked DataMember cross the WCF boundary. No member of the site record is read in
''' this library.
''' </summary>
<DataContract()> _
Public Class SiteConfig
End Class

''' <summary>
''' The credit processor's record. No member of it is read in this library.
''' </summary>
<DataContract()> _
Public Class CreditProcessorConfig
End Class

End Namespace
