' SiteConfig and CreditProcessorConfig: the site and credit-processor records of SystemTransaction
' (SITE_CONFIG, CREDIT_CONFIG), shaped like their siblings in ProcessorConfig.vb.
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
''' The credit processor's record, with the members that the check and gift records share.
''' </summary>
<DataContract()> _
Public Class CreditProcessorConfig
    <DataMember()> _
    Public Property PROCESSOR_ID() As String

    <DataMember()> _
    Public Property CONNECTION_TYPE() As String

    <DataMember()> _
    Public Property DIAL_BACKUP() As String

    <DataMember()> _
    Public Property CLIENT_CONFIG1() As MERCH_TERM_TRNS

    <DataMember()> _
    Public Property CLIENT_CONFIG2() As MERCH_TERM_TRNS

    <DataMember()> _
    Public Property CLIENT_CONFIG3() As MERCH_TERM_TRNS

    <DataMember()> _
    Public Property CLIENT_CONFIG4() As MERCH_TERM_TRNS

    <DataMember()> _
    Public Property CLIENT_CONFIG5() As MERCH_TERM_TRNS
End Class

End Namespace
