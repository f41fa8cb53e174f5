' Defines the data-contract classes that carry payment processor configuration through a WCF
' service. There are three containers, for check, gift and split setups. Each holds a connection
' type, five fixed MERCH_TERM_TRNS slots, and one property per processor-specific settings class.
' These are plain auto-properties with no logic, so any nested block stays Nothing unless the
' caller fills it, and nothing here picks which block applies. Under DataContractSerializer only
' members marked DataMember are serialized, and the Boolean Specified properties follow the
' XmlSerializer optional-member convention.
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace Server

''' <summary>
''' The top-level PROCESSOR_ID and DIAL_BACKUP sit beside per-slot entries that carry their own
''' PROCESSOR_ID. Its processor blocks are CARDNET, ECHO, ELVN, PTECH, PYMT, SP53 and SPS.
''' </summary>
<DataContract()> _
Public Class CheckProcessorCONFIG
    <DataMember()> _
    Public Property PROCESSOR_ID() As String

    <DataMember()> _
    Public Property CONNECTION_TYPE() As String

    <DataMember()> _
    Public Property DIAL_BACKUP() As String

    ''' <summary>
    ''' The client entries are five separate properties rather than a collection, so a sixth entry
    ''' would need a new DataMember property here and in the other containers that repeat the
    ''' pattern.
    ''' </summary>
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

    <DataMember()> _
    Public Property CARDNETCONFIG() As CARDNET_CONFIG

    <DataMember()> _
    Public Property ECHOCONFIG() As ECHO_CONFIG

    <DataMember()> _
    Public Property ELVNCONFIG() As ELVN_Config

    <DataMember()> _
    Public Property PTECHCONFIG() As PTECH_CONFIG

    <DataMember()> _
    Public Property PYMTCONFIG() As PYMT_CONFIG

    <DataMember()> _
    Public Property SP53CONFIG() As SP53_CONFIG

    <DataMember()> _
    Public Property SPSCONFIG() As SPS_CONFIG

End Class

''' <summary>
''' It has the same header shape as CheckProcessorCONFIG. The ELVN, PTECH, PYMT, SP53 and SPS types
''' are shared with the check container, so changing one of them changes both contracts.
''' </summary>
<DataContract()> _
Public Class GiftProcessorCONFIG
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

    <DataMember()> _
    Public Property BPSCONFIG() As BPS_CONFIG

    <DataMember()> _
    Public Property ELVNCONFIG() As ELVN_Config

    <DataMember()> _
    Public Property GIVEXCONFIG() As GIVEX_CONFIG

    <DataMember()> _
    Public Property PTECHCONFIG() As PTECH_CONFIG

    <DataMember()> _
    Public Property PYMTCONFIG() As PYMT_CONFIG

    <DataMember()> _
    Public Property RBSLYNKCONFIG() As RBSLYNK_Config

    <DataMember()> _
    Public Property SP53CONFIG() As SP53_CONFIG

    <DataMember()> _
    Public Property SPSCONFIG() As SPS_CONFIG

    <DataMember()> _
    Public Property SVDOTCONFIG() As SVDOT_CONFIG

    <DataMember()> _
    Public Property SVSCONFIG() As SVS_CONFIG

    <DataMember()> _
    Public Property VALUTECCONFIG() As VALUTEC_CONFIG

    <DataMember()> _
    Public Property VISACONFIG() As VISA_CONFIG

End Class

''' <summary>
''' Unlike the check and gift containers, it has no top-level PROCESSOR_ID or DIAL_BACKUP. A
''' processor id is only available per entry, through MERCH_TERM_TRNS.PROCESSOR_ID, and AMXA_CONFIG
''' is its only processor block.
''' </summary>
<DataContract()> _
Public Class SplitProcessorCONFIG
    <DataMember()> _
    Public Property CONNECTION_TYPE() As String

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


    <DataMember()> _
    Public Property AMXACONFIG() As AMXA_CONFIG


End Class

''' <summary>
''' One per-terminal entry, referenced from the CLIENT_CONFIG1 to CLIENT_CONFIG5 slots of all three
''' containers.
''' </summary>
<DataContract()> _
Public Class MERCH_TERM_TRNS
    <DataMember()> _
    Public Property PROCESSOR_ID() As String

    <DataMember()> _
    Public Property TERM_NUM() As String

    <DataMember()> _
    Public Property TERM_ID() As String

    <DataMember()> _
    Public Property CAPABILITY_CODE() As MTT_CAPABILITY_CODE

    ''' <summary>
    ''' XmlSerializer writes CAPABILITY_CODE only while this flag is True, and sets it on reading
    ''' when the element is present. Assigning CAPABILITY_CODE without setting the flag drops it
    ''' from XML output, but DataContractSerializer sends both members regardless.
    ''' </summary>
    <DataMember()> _
    Public Property CAPABILITY_CODESpecified() As Boolean

    <DataMember()> _
    Public Property TRANS_CHAR_IND() As TRANS_CHAR_IND

    ''' <summary>
    ''' Pairs with TRANS_CHAR_IND under the same convention as CAPABILITY_CODESpecified.
    ''' </summary>
    <DataMember()> _
    Public Property TRANS_CHAR_INDSpecified() As Boolean

    <DataMember()> _
    Public Property DEVICE_TYPE() As String

    <DataMember()> _
    Public Property ID_NUMBER() As String
End Class

''' <summary>
''' Within this file it is reachable only through SplitProcessorCONFIG.AMXACONFIG.
''' </summary>
<DataContract()> _
Public Class AMXA_CONFIG
    <DataMember()> _
    Public Property MERCH_NUM() As String

    <DataMember()> _
    Public Property STORE_NUM() As String

    <DataMember()> _
    Public Property INDUSTRY_CODE() As BusinessType

    ''' <summary>
    ''' This flag has XmlIgnore but no DataMember, so it is not part of the data contract and
    ''' arrives as False after a DataContractSerializer round trip. XmlIgnore stops XmlSerializer
    ''' from writing the flag as its own element while it still governs whether INDUSTRY_CODE is
    ''' emitted.
    ''' </summary>
    <XmlIgnore()> _
    Public Property INDUSTRY_CODESpecified() As Boolean

    <DataMember()> _
    Public Property MERCH_CATGRY() As String

    <DataMember()> _
    Public Property OPERATING_ENV() As String

    <DataMember()> _
    Public Property MULTI_TRANS_IND() As String

    <DataMember()> _
    Public Property TERM_OUTPUT_CAP() As String

    <DataMember()> _
    Public Property SUBMITTER_ID() As String

    ''' <summary>
    ''' The FTP credentials, SETT_PATH and file prefixes are plain strings in the contract; nothing
    ''' in this class builds or checks a path or file name from them.
    ''' </summary>
    <DataMember()> _
    Public Property FTP_USER() As String
    <DataMember()> _
     Public Property FTP_PASSWORD() As String
    <DataMember()> _
      Public Property SETT_PATH() As String
    <DataMember()> _
    Public Property SETT_FILE_PREFIX() As String
    <DataMember()> _
    Public Property RET_FILE_PREFIX() As String        'Return file Prefix
    <DataMember()> _
    Public Property CONF_FILE() As String              'Configuration file name
    <DataMember()> _
    Public Property SENDER_QUALIFIER() As String       'Sender Qualifier
    <DataMember()> _
    Public Property SENDER_ID() As String              'Sender ID
    <DataMember()> _
    Public Property CONTROL_VERSION() As String        'Control version
    <DataMember()> _
    Public Property TEST_PROD_IND() As String          'Test/Production Indicator
    <DataMember()> _
    Public Property GS_SENDER_ID() As String           'GS Sender ID
    <DataMember()> _
    Public Property GS_PCID() As String                'PCID
    <DataMember()> _
    Public Property STD_VERSION() As String            'STD Version
    ''' <summary>
    ''' Each processor block ends with a TYPE string; no code here sets or reads it.
    ''' </summary>
    <DataMember()> _
    Public Property TYPE() As String

End Class
''' <summary>
''' Reachable here only through GiftProcessorCONFIG.BPSCONFIG.
''' </summary>
<DataContract()> _
Public Class BPS_CONFIG
    <DataMember()> _
    Public Property MERCH_NUM() As String

    <DataMember()> _
    Public Property INDUSTRY_CODE() As BusinessType

    ''' <summary>
    ''' Here INDUSTRY_CODESpecified is a DataMember, so a WCF client receives the flag's value,
    ''' unlike the XmlIgnore-only flag in AMXA_CONFIG and ECHO_CONFIG.
    ''' </summary>
    <DataMember()> _
    Public Property INDUSTRY_CODESpecified() As Boolean

    <DataMember()> _
    Public Property DATAWIRE_ID() As String

    <DataMember()> _
    Public Property TPP_ID() As String

    <DataMember()> _
    Public Property PARTIAL_AUTH() As String

    <DataMember()> _
    Public Property MULTI_TRANS_IND() As String

    <DataMember()> _
    Public Property SERVICE_LEVEL() As String

    <DataMember()> _
    Public Property HARDWARE_VER() As String

    <DataMember()> _
    Public Property SOFTWARE_VER() As String

    <DataMember()> _
    Public Property FIRMWARE_VER() As String

    <DataMember()> _
    Public Property SERVICE_ID() As String

    <DataMember()> _
    Public Property APPLICATION_NAME() As String

    <DataMember()> _
    Public Property TYPE() As String

End Class
''' <summary>
''' Reachable here only through CheckProcessorCONFIG.CARDNETCONFIG; its INDUSTRY_CODESpecified is a
''' DataMember, as in BPS_CONFIG.
''' </summary>
<DataContract()> _
Public Class CARDNET_CONFIG
    <DataMember()> _
    Public Property MERCH_NUM() As String

    <DataMember()> _
    Public Property INDUSTRY_CODE() As BusinessType

    <DataMember()> _
    Public Property INDUSTRY_CODESpecified() As Boolean

    <DataMember()> _
    Public Property DEVICE_ID() As String

    <DataMember()> _
    Public Property MERCH_TYPE() As String

    <DataMember()> _
    Public Property MERCH_TAX_ID() As String

    <DataMember()> _
    Public Property MAX_BTCH_SEG() As String

    <DataMember()> _
    Public Property AUTO_STTL_CORRECT() As String

    <DataMember()> _
    Public Property TPS_VISA_ID() As String

    <DataMember()> _
    Public Property TPS_VISA_BID() As String

    <DataMember()> _
    Public Property TPS_VISA_AUAR() As String

    <DataMember()> _
    Public Property TPS_TPP_ID() As String

    <DataMember()> _
    Public Property MICR_CAPABILITY_COD() As String

    <DataMember()> _
    Public Property AppID() As String

    <DataMember()> _
    Public Property MICR_CAPABILITY_CODE() As String

    <DataMember()> _
    Public Property MERCH_FNS_NUM() As String

    <DataMember()> _
    Public Property PARTIAL_AUTH() As String

    <DataMember()> _
    Public Property TYPE() As String
End Class
''' <summary>
''' Reachable here only through CheckProcessorCONFIG.ECHOCONFIG.
''' </summary>
<DataContract()> _
Public Class ECHO_CONFIG
    <DataMember()> _
    Public Property MERCH_NUM() As String

    <DataMember()> _
    Public Property INDUSTRY_CODE() As BusinessType

    ''' <summary>
    ''' This is handled like the AMXA_CONFIG flag: it is left out of the data contract and hidden
    ''' from XmlSerializer, so only local code or XML deserialization sets it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property INDUSTRY_CODESpecified() As Boolean

    <DataMember()> _
    Public Property MERCH_PIN() As String

    <DataMember()> _
    Public Property ISP_NUM() As String

    <DataMember()> _
    Public Property ISP_PIN() As String

    <DataMember()> _
    Public Property ORDER_TYPE() As String

    <DataMember()> _
    Public Property TYPE() As String
End Class


End Namespace
