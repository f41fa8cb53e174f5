' Declares one exception type for an ACK packet that could not be recognized, plus a set of
' per-processor configuration records. Each record is a set of string, enum or Integer settings,
' exposed as get/set properties over private backing fields. None of the classes holds logic,
' keeps shared state or needs calls in a set order; callers or a serializer fill them in and read
' them back. Each record is a DataContract, so DataContractSerializer reads and writes only the
' properties tagged DataMember. The XmlIgnore Boolean ...Specified properties follow the
' XmlSerializer convention for optional value-type elements.
Namespace Server
#Region "ACK packet not recognized"
''' <summary>
''' Thrown as a plain Exception subtype with no extra fields, so a handler can tell it apart only by
''' its type and message. It carries no inner exception, so any caught cause is not attached when it
''' is raised.
''' </summary>
Public Class ACKPACKET_NOT_RECOGNIZED_EXCEPTION
    Inherits Exception

    Public Sub New()
        ' The parameterless form always supplies the same fixed text to Exception, so every
        ' instance built this way reads identically in logs and Message.
        MyBase.new("ACK Packet was not recognized")
    End Sub

    Public Sub New(ByVal _strMessage As String)
        ' Passes the caller's text straight to Exception without checking or adding to it; an
        ' empty or Nothing argument leaves Message to whatever Exception produces for that input.
        MyBase.new(_strMessage)
    End Sub

End Class
#End Region

#Region "Configuration Classes"

#Region "HPS_CONFIG"
''' <summary>
''' Settings record with a DataContract that gives no Name or Namespace, so its contract name is the
''' class name and its namespace comes from the .NET namespace. Renaming or moving the class
''' therefore changes the XML it reads and writes. Without an Order on any DataMember,
''' DataContractSerializer writes members alphabetically, not in declaration order.
''' </summary>
<System.Runtime.Serialization.DataContract()> _
Public Class HPS_CONFIG
    ''' <summary>
    ''' The backing fields carry no DataMember, so only the properties below travel through
    ''' DataContractSerializer. DataContractSerializer does not run constructors or field
    ''' initializers when it reads an object, so a default added to any of these fields would not
    ''' apply to deserialized instances.
    ''' </summary>
    Private mERCH_NUMField As String
    Private aCQUIRER_BINField As String
    Private sTORE_NUMField As String
    ''' <summary>
    ''' A value-type field can't be Nothing, so when no value is set it holds the enum's zero value.
    ''' The paired Specified flag on the next line is what records whether a value was actually set.
    ''' </summary>
    Private iNDUSTRY_CODEField As BusinessType
    Private iNDUSTRY_CODEFieldSpecified As Boolean
    Private mERCH_CATGRYField As String
    Private mERCH_LOC_NUMField As String
    Private mULTI_TRANS_INDField As String
    Private fSA_VERIFY_INDField As String
    Private mVVField As String
    Private dB_AGENT_BANKField As String
    Private dB_CHAIN_NUMField As String
    Private dB_SHARING_GROUPField As String
    Private dB_MERCH_ABA_NUMField As String
    Private dB_MERCH_STL_AGNTField As String
    Private dB_REIMBURSE_ATTRField As String
    Private tYPEField As String

    ''' <summary>
    ''' The DataMember takes its name from the property, so the element is MERCH_NUM.
    ''' DataContractSerializer needs both Get and Set on a DataMember property, so making this
    ''' read-only would break deserialization.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    Public Property MERCH_NUM() As String
        Get
            Return mERCH_NUMField
        End Get
        Set(ByVal value As String)
            mERCH_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property ACQUIRER_BIN() As String
        Get
            Return aCQUIRER_BINField
        End Get
        Set(ByVal value As String)
            aCQUIRER_BINField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property STORE_NUM() As String
        Get
            Return sTORE_NUMField
        End Get
        Set(ByVal value As String)
            sTORE_NUMField = value
        End Set
    End Property

    ''' <summary>
    ''' Under XmlSerializer this element is written only while INDUSTRY_CODESpecified is True, and
    ''' reading the element sets that flag to True. Under DataContractSerializer the flag plays no
    ''' part, and the value is always written.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    Public Property INDUSTRY_CODE() As BusinessType
        Get
            Return iNDUSTRY_CODEField
        End Get
        Set(ByVal value As BusinessType)
            iNDUSTRY_CODEField = value
        End Set
    End Property

    ''' <summary>
    ''' Not a DataMember, so DataContractSerializer ignores it. XmlIgnore keeps the flag itself out
    ''' of XmlSerializer output while the serializer still uses it by name. Code that sets
    ''' INDUSTRY_CODE for XmlSerializer output must also set this to True, or the element is left
    ''' out.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> _
    Public Property INDUSTRY_CODESpecified() As Boolean
        Get
            Return iNDUSTRY_CODEFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            iNDUSTRY_CODEFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other string settings here, the text is stored as given, with no trimming, length
    ''' or format check. A missing element reads back as Nothing, because DataMember elements are
    ''' optional by default.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    Public Property MERCH_CATGRY() As String
        Get
            Return mERCH_CATGRYField
        End Get
        Set(ByVal value As String)
            mERCH_CATGRYField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property MERCH_LOC_NUM() As String
        Get
            Return mERCH_LOC_NUMField
        End Get
        Set(ByVal value As String)
            mERCH_LOC_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property MULTI_TRANS_IND() As String
        Get
            Return mULTI_TRANS_INDField
        End Get
        Set(ByVal value As String)
            mULTI_TRANS_INDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property FSA_VERIFY_IND() As String
        Get
            Return fSA_VERIFY_INDField
        End Get
        Set(ByVal value As String)
            fSA_VERIFY_INDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property MVV() As String
        Get
            Return mVVField
        End Get
        Set(ByVal value As String)
            mVVField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property DB_AGENT_BANK() As String
        Get
            Return dB_AGENT_BANKField
        End Get
        Set(ByVal value As String)
            dB_AGENT_BANKField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property DB_CHAIN_NUM() As String
        Get
            Return dB_CHAIN_NUMField
        End Get
        Set(ByVal value As String)
            dB_CHAIN_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property DB_SHARING_GROUP() As String
        Get
            Return dB_SHARING_GROUPField
        End Get
        Set(ByVal value As String)
            dB_SHARING_GROUPField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property DB_MERCH_ABA_NUM() As String
        Get
            Return dB_MERCH_ABA_NUMField
        End Get
        Set(ByVal value As String)
            dB_MERCH_ABA_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property DB_MERCH_STL_AGNT() As String
        Get
            Return dB_MERCH_STL_AGNTField
        End Get
        Set(ByVal value As String)
            dB_MERCH_STL_AGNTField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property DB_REIMBURSE_ATTR() As String
        Get
            Return dB_REIMBURSE_ATTRField
        End Get
        Set(ByVal value As String)
            dB_REIMBURSE_ATTRField = value
        End Set
    End Property

    ''' <summary>
    ''' The brackets escape the Visual Basic keyword Type; they are not part of the name, so the
    ''' serialized member is TYPE. Every configuration class in this file has this same member.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    Public Property [TYPE]() As String
        Get
            Return tYPEField
        End Get
        Set(ByVal value As String)
            tYPEField = value
        End Set
    End Property
End Class
#End Region

#Region " SP53_CONFIG"
''' <summary>
''' Has three value-type settings (EDC_CODE, INDUSTRY_CODE, TERM_CLASS), each paired with its own
''' Specified flag that works the same way as in HPS_CONFIG. The remaining members are plain strings
''' that need no flag, because Nothing already marks them as unset.
''' </summary>
<System.Runtime.Serialization.DataContract()> _
Public Class SP53_CONFIG
    Private mERCH_NUMField As String
    Private bANK_IDField As String
    ''' <summary>
    ''' The property built on this field has the same name as its type, EDC_CODE. Inside this class,
    ''' a reference to EDC_CODE can therefore mean either the member or the type, depending on
    ''' context.
    ''' </summary>
    Private eDC_CODEField As EDC_CODE
    Private eDC_CODEFieldSpecified As Boolean
    Private iNDUSTRY_CODEField As BusinessType
    Private iNDUSTRY_CODEFieldSpecified As Boolean
    Private sSL_USERField As String
    Private sSL_PWDField As String
    Private tERM_CLASSField As TERM_CLASS
    Private tERM_CLASSFieldSpecified As Boolean
    Private pARTIAL_AUTHField As String
    Private tYPEField As String

    <System.Runtime.Serialization.DataMember()> _
    Public Property MERCH_NUM() As String
        Get
            Return mERCH_NUMField
        End Get
        Set(ByVal value As String)
            mERCH_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property BANK_ID() As String
        Get
            Return bANK_IDField
        End Get
        Set(ByVal value As String)
            bANK_IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property EDC_CODE() As EDC_CODE
        Get
            Return eDC_CODEField
        End Get
        Set(ByVal value As EDC_CODE)
            eDC_CODEField = value
        End Set
    End Property

    ''' <summary>
    ''' Governs only XmlSerializer output of EDC_CODE, in the same way INDUSTRY_CODESpecified does
    ''' for INDUSTRY_CODE. A freshly built object has False here, so EDC_CODE is left out until a
    ''' caller sets this flag.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> _
    Public Property EDC_CODESpecified() As Boolean
        Get
            Return eDC_CODEFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            eDC_CODEFieldSpecified = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property INDUSTRY_CODE() As BusinessType
        Get
            Return iNDUSTRY_CODEField
        End Get
        Set(ByVal value As BusinessType)
            iNDUSTRY_CODEField = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property INDUSTRY_CODESpecified() As Boolean
        Get
            Return iNDUSTRY_CODEFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            iNDUSTRY_CODEFieldSpecified = value
        End Set
    End Property

    'regular ftp user
    <System.Runtime.Serialization.DataMember()> _
    Public Property SSL_USER() As String
        Get
            Return sSL_USERField
        End Get
        Set(ByVal value As String)
            sSL_USERField = value
        End Set
    End Property

    'password
    <System.Runtime.Serialization.DataMember()> _
    Public Property SSL_PWD() As String
        Get
            ' Held and returned as plain text. As a DataMember, it is written out with the other
            ' settings whenever this object is serialized by either serializer.
            Return sSL_PWDField
        End Get
        Set(ByVal value As String)
            sSL_PWDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property TERM_CLASS() As TERM_CLASS
        Get
            Return tERM_CLASSField
        End Get
        Set(ByVal value As TERM_CLASS)
            tERM_CLASSField = value
        End Set
    End Property

    ''' <summary>
    ''' Pairs with TERM_CLASS in the same way as the other Specified flags. Leaving it False means
    ''' XmlSerializer output has no TERM_CLASS element, even when TERM_CLASS holds a nonzero value.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> _
    Public Property TERM_CLASSSpecified() As Boolean
        Get
            Return tERM_CLASSFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            tERM_CLASSFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a string rather than a Boolean, so the code here applies no fixed set of allowed
    ''' values. Comparing or interpreting the text is left to whoever reads it.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    Public Property PARTIAL_AUTH() As String
        Get
            Return pARTIAL_AUTHField
        End Get
        Set(ByVal value As String)
            pARTIAL_AUTHField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property [TYPE]() As String
        Get
            Return tYPEField
        End Get
        Set(ByVal value As String)
            tYPEField = value
        End Set
    End Property
End Class
#End Region

#Region " SPS_CONFIG"
''' <summary>
''' Every member here is a String, so unlike most records in this file it has no Specified flags. It
''' is the only configuration class without MERCH_NUM. Any member missing from the input simply
''' reads back as Nothing.
''' </summary>
<System.Runtime.Serialization.DataContract()> _
Public Class SPS_CONFIG
    Private dL_THRESHOLD_VALUEField As String
    Private gIFT_TYPEField As String
    Private iNDUSTRY_CODEField As String
    Private tYPEField As String

    ''' <summary>
    ''' Although named as a threshold, the value is kept as text and never parsed here. A value such
    ''' as "50.00" stays a string, and any numeric comparison must convert it first.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    Public Property DL_THRESHOLD_VALUE() As String
        Get
            Return dL_THRESHOLD_VALUEField
        End Get
        Set(ByVal value As String)
            dL_THRESHOLD_VALUEField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property GIFT_TYPE() As String
        Get
            Return gIFT_TYPEField
        End Get
        Set(ByVal value As String)
            gIFT_TYPEField = value
        End Set
    End Property

    ''' <summary>
    ''' Declared as String here, while most other records type INDUSTRY_CODE as BusinessType. Moving
    ''' the value between those records takes an explicit conversion, and text that does not match
    ''' an enum member name will fail to convert.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    Public Property INDUSTRY_CODE() As String
        Get
            Return iNDUSTRY_CODEField
        End Get
        Set(ByVal value As String)
            iNDUSTRY_CODEField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property [TYPE]() As String
        Get
            Return tYPEField
        End Get
        Set(ByVal value As String)
            tYPEField = value
        End Set
    End Property
End Class
#End Region

#Region "PYMT_CONFIG"
''' <summary>
''' Mixes string settings with two value-type settings, INDUSTRY_CODE (BusinessType) and
''' INTERAC_DEBIT_FLAG (Integer). Each value-type setting has a Specified flag for XmlSerializer;
''' the string settings have none.
''' </summary>
<System.Runtime.Serialization.DataContract()> _
Public Class PYMT_CONFIG
    Private mERCH_NUMField As String
    Private iNDUSTRY_CODEField As BusinessType
    Private iNDUSTRY_CODEFieldSpecified As Boolean
    Private cLIENT_NUMField As String
    Private sYS_INFORMATIONField As String
    Private nETCONNECT_USRField As String
    Private nETCONNECT_PWDField As String
    ''' <summary>
    ''' An Integer defaults to 0, so an unset flag and an explicit 0 look the same in this field.
    ''' Example: DataContractSerializer reading XML with no INTERAC_DEBIT_FLAG element leaves 0
    ''' here, and INTERAC_DEBIT_FLAGSpecified stays False in both cases, because the flag is not a
    ''' DataMember.
    ''' </summary>
    Private iNTERAC_DEBIT_FLAGField As Integer
    Private iNTERAC_DEBIT_FLAGFieldSpecified As Boolean
    Private cAT_LEVELField As String
    Private pARTIAL_AUTHField As String
    Private tYPEField As String

    <System.Runtime.Serialization.DataMember()> _
    Public Property MERCH_NUM() As String
        Get
            Return mERCH_NUMField
        End Get
        Set(ByVal value As String)
            mERCH_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property INDUSTRY_CODE() As BusinessType
        Get
            Return iNDUSTRY_CODEField
        End Get
        Set(ByVal value As BusinessType)
            iNDUSTRY_CODEField = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property INDUSTRY_CODESpecified() As Boolean
        Get
            Return iNDUSTRY_CODEFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            iNDUSTRY_CODEFieldSpecified = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property CLIENT_NUM() As String
        Get
            Return cLIENT_NUMField
        End Get
        Set(ByVal value As String)
            cLIENT_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property SYS_INFORMATION() As String
        Get
            Return sYS_INFORMATIONField
        End Get
        Set(ByVal value As String)
            sYS_INFORMATIONField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property NETCONNECT_USR() As String
        Get
            Return nETCONNECT_USRField
        End Get
        Set(ByVal value As String)
            nETCONNECT_USRField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property NETCONNECT_PWD() As String
        Get
            Return nETCONNECT_PWDField
        End Get
        Set(ByVal value As String)
            nETCONNECT_PWDField = value
        End Set
    End Property

    ''' <summary>
    ''' Accepts any Integer; no range is enforced, so values such as -1 or 2 are stored unchanged.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    Public Property INTERAC_DEBIT_FLAG() As Integer
        Get
            Return iNTERAC_DEBIT_FLAGField
        End Get
        Set(ByVal value As Integer)
            iNTERAC_DEBIT_FLAGField = value
        End Set
    End Property

    ''' <summary>
    ''' With XmlSerializer, True writes INTERAC_DEBIT_FLAG even when it is 0, and False omits it
    ''' even when it is 1. Deserializing an INTERAC_DEBIT_FLAG element through XmlSerializer sets
    ''' this flag back to True.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> _
    Public Property INTERAC_DEBIT_FLAGSpecified() As Boolean
        Get
            Return iNTERAC_DEBIT_FLAGFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            iNTERAC_DEBIT_FLAGFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' The lowercase public and as keywords make no difference, since Visual Basic keywords are not
    ''' case-sensitive; this declares a member exactly like the others.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    public Property CAT_LEVEL() as String
        Get
            Return cAT_LEVELField
        End Get
        Set(ByVal value As String)
            cAT_LEVELField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    public Property PARTIAL_AUTH() as String
        Get
            Return pARTIAL_AUTHField
        End Get
        Set(ByVal value As String)
            pARTIAL_AUTHField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property [TYPE]() As String
        Get
            Return tYPEField
        End Get
        Set(ByVal value As String)
            tYPEField = value
        End Set
    End Property
End Class
#End Region

#Region " PTECH_CONFIG"
''' <summary>
''' Follows the same pattern as PYMT_CONFIG. INDUSTRY_CODE is the only value-type setting, so
''' INDUSTRY_CODESpecified is the only flag, and every routing, sequence and class setting is free
''' text.
''' </summary>
<System.Runtime.Serialization.DataContract()> _
Public Class PTECH_CONFIG
    Private mERCH_NUMField As String
    Private iNDUSTRY_CODEField As BusinessType
    Private iNDUSTRY_CODEFieldSpecified As Boolean
    Private cLIENT_NUMField As String
    Private nETCONNECT_USRField As String
    Private nETCONNECT_PWDField As String
    Private rOUTING_INDICATORField As String
    Private tRANS_SEQ_FLAGField As String
    Private tRANS_CLASSField As String
    Private cHECK_PROCESSORField As String
    Private mULTI_TRANS_INDField As String
    Private tYPEField As String

    <System.Runtime.Serialization.DataMember()> _
    Public Property MERCH_NUM() As String
        Get
            Return mERCH_NUMField
        End Get
        Set(ByVal value As String)
            mERCH_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property INDUSTRY_CODE() As BusinessType
        Get
            Return iNDUSTRY_CODEField
        End Get
        Set(ByVal value As BusinessType)
            iNDUSTRY_CODEField = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property INDUSTRY_CODESpecified() As Boolean
        Get
            Return iNDUSTRY_CODEFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            iNDUSTRY_CODEFieldSpecified = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property CLIENT_NUM() As String
        Get
            Return cLIENT_NUMField
        End Get
        Set(ByVal value As String)
            cLIENT_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property NETCONNECT_USR() As String
        Get
            Return nETCONNECT_USRField
        End Get
        Set(ByVal value As String)
            nETCONNECT_USRField = value
        End Set
    End Property

    ''' <summary>
    ''' Stored and returned as plain text, with no transformation. As a DataMember, it is written
    ''' out with the rest of the record when serialized.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    Public Property NETCONNECT_PWD() As String
        Get
            Return nETCONNECT_PWDField
        End Get
        Set(ByVal value As String)
            nETCONNECT_PWDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property ROUTING_INDICATOR() As String
        Get
            Return rOUTING_INDICATORField
        End Get
        Set(ByVal value As String)
            rOUTING_INDICATORField = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a string, so no sequencing happens in this class. Any stepping of the value must
    ''' be done by the caller, which writes it back through the setter.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    Public Property TRANS_SEQ_FLAG() As String
        Get
            Return tRANS_SEQ_FLAGField
        End Get
        Set(ByVal value As String)
            tRANS_SEQ_FLAGField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property TRANS_CLASS() As String
        Get
            Return tRANS_CLASSField
        End Get
        Set(ByVal value As String)
            tRANS_CLASSField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property CHECK_PROCESSOR() As String
        Get
            Return cHECK_PROCESSORField
        End Get
        Set(ByVal value As String)
            cHECK_PROCESSORField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property MULTI_TRANS_IND() As String
        Get
            Return mULTI_TRANS_INDField
        End Get
        Set(ByVal value As String)
            mULTI_TRANS_INDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property [TYPE]() As String
        Get
            Return tYPEField
        End Get
        Set(ByVal value As String)
            tYPEField = value
        End Set
    End Property
End Class
#End Region

#Region " SVDOT_CONFIG"
''' <summary>
''' Every member is a String, so no Specified flags are needed. The properties are declared in a
''' different order from the fields (DATAWIRE_ID comes before TRANS_GROUP_ID). Since
''' DataContractSerializer orders members alphabetically when no Order is set, neither order changes
''' the XML.
''' </summary>
<System.Runtime.Serialization.DataContract()> _
Public Class SVDOT_CONFIG
    Private mERCH_NUMField As String
    Private sTORE_NUMField As String
    Private sIC_CODEField As String
    Private tRANS_GROUP_IDField As String
    Private mERCHANT_KEYField As String
    Private dATAWIRE_IDField As String
    Private mULTI_TRANS_INDField As String
    Private aPPLICATION_NAMEField As String
    Private sERVICE_IDField As String
    Private tYPEField As String

    <System.Runtime.Serialization.DataMember()> _
    Public Property MERCH_NUM() As String
        Get
            Return mERCH_NUMField
        End Get
        Set(ByVal value As String)
            mERCH_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property STORE_NUM() As String
        Get
            Return sTORE_NUMField
        End Get
        Set(ByVal value As String)
            sTORE_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property SIC_CODE() As String
        Get
            Return sIC_CODEField
        End Get
        Set(ByVal value As String)
            sIC_CODEField = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other string settings, this is held as given, and as a DataMember it is written out
    ''' whenever the record is serialized.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    Public Property MERCHANT_KEY() As String
        Get
            Return mERCHANT_KEYField
        End Get
        Set(ByVal value As String)
            mERCHANT_KEYField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property DATAWIRE_ID() As String
        Get
            Return dATAWIRE_IDField
        End Get
        Set(ByVal value As String)
            dATAWIRE_IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property TRANS_GROUP_ID() As String
        Get
            Return tRANS_GROUP_IDField
        End Get
        Set(ByVal value As String)
            tRANS_GROUP_IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property MULTI_TRANS_IND() As String
        Get
            Return mULTI_TRANS_INDField
        End Get
        Set(ByVal value As String)
            mULTI_TRANS_INDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property APPLICATION_NAME() As String
        Get
            Return aPPLICATION_NAMEField
        End Get
        Set(ByVal value As String)
            aPPLICATION_NAMEField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property SERVICE_ID() As String
        Get
            Return sERVICE_IDField
        End Get
        Set(ByVal value As String)
            sERVICE_IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property [TYPE]() As String
        Get
            Return tYPEField
        End Get
        Set(ByVal value As String)
            tYPEField = value
        End Set
    End Property
End Class
#End Region

#Region " ELVN_Config "
''' <summary>
''' Unlike PYMT_CONFIG, this record declares INTERAC_DEBIT_FLAG as a String. Copying the setting
''' between the two records needs a conversion, and text such as "Y" has no Integer form. Only
''' INDUSTRY_CODE has a Specified flag here.
''' </summary>
<System.Runtime.Serialization.DataContract()> _
Public Class ELVN_Config
    Private mERCH_NUMField As String
    Private iNDUSTRY_CODEField As BusinessType
    Private iNDUSTRY_CODEFieldSpecified As Boolean
    Private aPPLICATION_STATUSField As String
    Private vERSION_NUMBERField As String
    Private vERSION_IDField As String
    Private pROCESS_TYPEField As String
    Private hOST_CLOSEField As String
    Private nV_SEQ_NUMField As String
    Private pINLESS_DEBITField As String
    Private iNTERAC_DEBIT_FLAGField As String
    Private dEVICE_TAGField As String
    Private rEGISTRATION_KEYField As String
    Private dCC_INDField As String
    Private eCS_INDField As String
    Private pARTIAL_AUTHField As String
    Private tYPEField As String

    <System.Runtime.Serialization.DataMember()> _
    Public Property MERCH_NUM() As String
        Get
            Return mERCH_NUMField
        End Get
        Set(ByVal value As String)
            mERCH_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property INDUSTRY_CODE() As BusinessType
        Get
            Return iNDUSTRY_CODEField
        End Get
        Set(ByVal value As BusinessType)
            iNDUSTRY_CODEField = value
        End Set
    End Property

    ''' <summary>
    ''' Works like the INDUSTRY_CODESpecified flags in the other records: it matters only to
    ''' XmlSerializer, and it stays False on a new object until set.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> _
    Public Property INDUSTRY_CODESpecified() As Boolean
        Get
            Return iNDUSTRY_CODEFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            iNDUSTRY_CODEFieldSpecified = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property APPLICATION_STATUS() As String
        Get
            Return aPPLICATION_STATUSField
        End Get
        Set(ByVal value As String)
            aPPLICATION_STATUSField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property VERSION_NUMBER() As String
        Get
            Return vERSION_NUMBERField
        End Get
        Set(ByVal value As String)
            vERSION_NUMBERField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property VERSION_ID() As String
        Get
            Return vERSION_IDField
        End Get
        Set(ByVal value As String)
            vERSION_IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property PROCESS_TYPE() As String
        Get
            Return pROCESS_TYPEField
        End Get
        Set(ByVal value As String)
            pROCESS_TYPEField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property HOST_CLOSE() As String
        Get
            Return hOST_CLOSEField
        End Get
        Set(ByVal value As String)
            hOST_CLOSEField = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as text, so leading zeros such as "0007" survive a round trip. Nothing in this class
    ''' increments or validates it.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    Public Property NV_SEQ_NUM() As String
        Get
            Return nV_SEQ_NUMField
        End Get
        Set(ByVal value As String)
            nV_SEQ_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property PINLESS_DEBIT() As String
        Get
            Return pINLESS_DEBITField
        End Get
        Set(ByVal value As String)
            pINLESS_DEBITField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property INTERAC_DEBIT_FLAG() As String
        Get
            Return iNTERAC_DEBIT_FLAGField
        End Get
        Set(ByVal value As String)
            iNTERAC_DEBIT_FLAGField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property DEVICE_TAG() As String
        Get
            Return dEVICE_TAGField
        End Get
        Set(ByVal value As String)
            dEVICE_TAGField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property REGISTRATION_KEY() As String
        Get
            Return rEGISTRATION_KEYField
        End Get
        Set(ByVal value As String)
            rEGISTRATION_KEYField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property DCC_IND() As String
        Get
            Return dCC_INDField
        End Get
        Set(ByVal value As String)
            dCC_INDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property ECS_IND() As String
        Get
            Return eCS_INDField
        End Get
        Set(ByVal value As String)
            eCS_INDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property PARTIAL_AUTH() As String
        Get
            Return pARTIAL_AUTHField
        End Get
        Set(ByVal value As String)
            pARTIAL_AUTHField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property [TYPE]() As String
        Get
            Return tYPEField
        End Get
        Set(ByVal value As String)
            tYPEField = value
        End Set
    End Property
End Class
#End Region

#Region "GLOB_Config"
''' <summary>
''' Every member is a String, INDUSTRY_CODE included, so there is no Specified flag. The lowercase
''' keywords throughout the class have no effect on compilation.
''' </summary>
<System.Runtime.Serialization.DataContract()> _
Public Class GLOB_Config
    Private mERCH_NUMField As String
    Private bANK_IDField As String
    Private iNDUSTRY_CODEField As String
    Private sYS_INFORMATIONField As String
    Private aPP_IDField As String
    Private tYPEField As String

    <System.Runtime.Serialization.DataMember()> _
    public Property MERCH_NUM() as String
        Get
            Return mERCH_NUMField
        End Get
        Set(ByVal value As String)
            mERCH_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    public Property BANK_ID() as String
        Get
            Return bANK_IDField
        End Get
        Set(ByVal value As String)
            bANK_IDField = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike most records here, this one holds INDUSTRY_CODE as text rather than BusinessType. No
    ''' check ties its value to that enum's member names.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    public Property INDUSTRY_CODE() as String
        Get
            Return iNDUSTRY_CODEField
        End Get
        Set(ByVal value As String)
            iNDUSTRY_CODEField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    public Property SYS_INFORMATION() as String
        Get
            Return sYS_INFORMATIONField
        End Get
        Set(ByVal value As String)
            sYS_INFORMATIONField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    public Property APP_ID() as String
        Get
            Return aPP_IDField
        End Get
        Set(ByVal value As String)
            aPP_IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    public Property [TYPE]() as String
        Get
            Return tYPEField
        End Get
        Set(ByVal value As String)
            tYPEField = value
        End Set
    End Property
End Class
#End Region

#Region " RBSLYNK_Config"
''' <summary>
''' Same layout as the other BusinessType records: one INDUSTRY_CODE/INDUSTRY_CODESpecified pair for
''' XmlSerializer, with the remaining settings as strings that read back as Nothing when absent.
''' </summary>
<System.Runtime.Serialization.DataContract()> _
Public Class RBSLYNK_Config
    Private mERCH_NUMField As String
    Private iNDUSTRY_CODEField As BusinessType
    Private iNDUSTRY_CODEFieldSpecified As Boolean
    Private cHECK_DIGITField As String
    Private hARDWARE_TYPEField As String
    Private sOFTWARE_VERSIONField As String
    Private fIRMWARE_VERSIONField As String
    Private lAST_SEQ_NUMField As String
    Private mULTI_TRANS_INDField As String
    Private cAPTURE_TYPEField As String
    Private rECV_INST_IDField As String
    Private mICR_READER_STATUSField As String
    Private pARTIAL_AUTHField As String
    Private tYPEField As String

    <System.Runtime.Serialization.DataMember()> _
    Public Property MERCH_NUM() As String
        Get
            Return mERCH_NUMField
        End Get
        Set(ByVal value As String)
            mERCH_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property INDUSTRY_CODE() As BusinessType
        Get
            Return iNDUSTRY_CODEField
        End Get
        Set(ByVal value As BusinessType)
            iNDUSTRY_CODEField = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property INDUSTRY_CODESpecified() As Boolean
        Get
            Return iNDUSTRY_CODEFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            iNDUSTRY_CODEFieldSpecified = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property CHECK_DIGIT() As String
        Get
            Return cHECK_DIGITField
        End Get
        Set(ByVal value As String)
            cHECK_DIGITField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property HARDWARE_TYPE() As String
        Get
            Return hARDWARE_TYPEField
        End Get
        Set(ByVal value As String)
            hARDWARE_TYPEField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property SOFTWARE_VERSION() As String
        Get
            Return sOFTWARE_VERSIONField
        End Get
        Set(ByVal value As String)
            sOFTWARE_VERSIONField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property FIRMWARE_VERSION() As String
        Get
            Return fIRMWARE_VERSIONField
        End Get
        Set(ByVal value As String)
            fIRMWARE_VERSIONField = value
        End Set
    End Property

    ''' <summary>
    ''' Held as a string, so this record never computes or advances a sequence number. Code that
    ''' advances it must parse, change and store the value back itself.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    Public Property LAST_SEQ_NUM() As String
        Get
            Return lAST_SEQ_NUMField
        End Get
        Set(ByVal value As String)
            lAST_SEQ_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property MULTI_TRANS_IND() As String
        Get
            Return mULTI_TRANS_INDField
        End Get
        Set(ByVal value As String)
            mULTI_TRANS_INDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property CAPTURE_TYPE() As String
        Get
            Return cAPTURE_TYPEField
        End Get
        Set(ByVal value As String)
            cAPTURE_TYPEField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property RECV_INST_ID() As String
        Get
            Return rECV_INST_IDField
        End Get
        Set(ByVal value As String)
            rECV_INST_IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property MICR_READER_STATUS() As String
        Get
            Return mICR_READER_STATUSField
        End Get
        Set(ByVal value As String)
            mICR_READER_STATUSField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property PARTIAL_AUTH() As String
        Get
            Return pARTIAL_AUTHField
        End Get
        Set(ByVal value As String)
            pARTIAL_AUTHField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property [TYPE]() As String
        Get
            Return tYPEField
        End Get
        Set(ByVal value As String)
            tYPEField = value
        End Set
    End Property
End Class
#End Region

#Region "FDMSOMAHA_CONFIG"
''' <summary>
''' Holds its identifiers (DEVICE_ID, DID, TID, SID, APP_ID) and SRS_URL as strings. INDUSTRY_CODE
''' is its only value-type setting, with the usual Specified flag.
''' </summary>
<System.Runtime.Serialization.DataContract()> _
Public Class FDMSOMAHA_CONFIG
    Private mERCH_NUMField As String
    Private eTC_TYPEField As String
    Private iNDUSTRY_CODEField As BusinessType
    Private iNDUSTRY_CODEFieldSpecified As Boolean
    Private dEVICE_IDField As String
    Private dIDField As String
    Private tIDField As String
    Private sIDField As String
    Private sRS_URLField As String
    Private aPP_IDField As String
    Private tYPEField As String

    <System.Runtime.Serialization.DataMember()> _
    Public Property MERCH_NUM() As String
        Get
            Return mERCH_NUMField
        End Get
        Set(ByVal value As String)
            mERCH_NUMField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property ETC_TYPE() As String
        Get
            Return eTC_TYPEField
        End Get
        Set(ByVal value As String)
            eTC_TYPEField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property INDUSTRY_CODE() As BusinessType
        Get
            Return iNDUSTRY_CODEField
        End Get
        Set(ByVal value As BusinessType)
            iNDUSTRY_CODEField = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> _
    Public Property INDUSTRY_CODESpecified() As Boolean
        Get
            Return iNDUSTRY_CODEFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            iNDUSTRY_CODEFieldSpecified = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property DEVICE_ID() As String
        Get
            Return dEVICE_IDField
        End Get
        Set(ByVal value As String)
            dEVICE_IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property DID() As String
        Get
            Return dIDField
        End Get
        Set(ByVal value As String)
            dIDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property TID() As String
        Get
            Return tIDField
        End Get
        Set(ByVal value As String)
            tIDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property SID() As String
        Get
            Return sIDField
        End Get
        Set(ByVal value As String)
            sIDField = value
        End Set
    End Property

    ''' <summary>
    ''' The address is stored as a plain string and is not parsed or checked here, so a malformed
    ''' value is only detected when some caller tries to use it.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    Public Property SRS_URL() As String
        Get
            Return sRS_URLField
        End Get
        Set(ByVal value As String)
            sRS_URLField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property APP_ID() As String
        Get
            Return aPP_IDField
        End Get
        Set(ByVal value As String)
            aPP_IDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property [TYPE]() As String
        Get
            Return tYPEField
        End Get
        Set(ByVal value As String)
            tYPEField = value
        End Set
    End Property
End Class
#End Region

#Region "GIVEX_CONFIG"
''' <summary>
''' The smallest record in the file, with three strings and no value-type members, so there are no
''' Specified flags. Each member is optional on read and comes back as Nothing if absent.
''' </summary>
<System.Runtime.Serialization.DataContract()> _
Public Class GIVEX_CONFIG
    Private mERCH_NUMField As String
    Private pWField As String
    Private tYPEField As String

    <System.Runtime.Serialization.DataMember()> _
    Public Property MERCH_NUM() As String
        Get
            Return mERCH_NUMField
        End Get
        Set(ByVal value As String)
            mERCH_NUMField = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as plain text like every other member, and written out with MERCH_NUM and TYPE
    ''' whenever the record is serialized.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    Public Property PW() As String
        Get
            Return pWField
        End Get
        Set(ByVal value As String)
            pWField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember()> _
    Public Property [TYPE]() As String
        Get
            Return tYPEField
        End Get
        Set(ByVal value As String)
            tYPEField = value
        End Set
    End Property
End Class
#End Region

#End Region
End Namespace
