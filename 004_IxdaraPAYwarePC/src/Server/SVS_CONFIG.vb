Imports System.Runtime.Serialization

Namespace Server
    ''' <summary>
    ''' Data contract for one processor's settings. A DataMember without an explicit Name serializes
    ''' under its property name, so these upper-case names are the wire names and must keep their
    ''' spelling. Every member is a string, and nothing is checked on set.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute()> Public  Class SVS_CONFIG
        ''' <summary>
        ''' No DataMember in this file sets Order, so DataContractSerializer writes each class's
        ''' members in ordinal alphabetical order of their names. This class goes out as
        ''' DIVISION_NUM, MERCH_NUM, STORE_NUM, TYPE, whatever order the properties have here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property MERCH_NUM() As String

        ''' <summary>
        ''' An auto-implemented property keeps its value in a hidden backing field. Because
        ''' DataMember sits on the property, renaming the property renames the wire element and
        ''' breaks readers of the old name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property STORE_NUM() As String

        ''' <summary>
        ''' EmitDefaultValue stays at its default of True, so an unset value is still written, as a
        ''' nil element. Reading it back restores Nothing, which keeps Nothing and an empty string
        ''' distinct across the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property DIVISION_NUM() As String

        ''' <summary>
        ''' TYPE appears in all three classes as a separate string; no class reads or fills
        ''' another's.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property TYPE() As String

    End Class

    ''' <summary>
    ''' Here INDUSTRY_CODE is a plain string, unlike the BusinessType enum in VISA_CONFIG.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute()> Public Class VALUTEC_CONFIG
        ''' <summary>
        ''' MERCH_NUM uses the same wire name as in SVS_CONFIG and VISA_CONFIG, but each class is
        ''' its own contract, so the three values are never linked.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property MERCH_NUM() As String

        ''' <summary>
        ''' As a string, it takes any text on deserialization, including Nothing or an empty string,
        ''' and stores it with no conversion.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property INDUSTRY_CODE() As String

        ''' <summary>
        ''' The alphabetical wire order here is INDUSTRY_CODE, MERCH_NUM, TYPE.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property TYPE() As String

    End Class

    ''' <summary>
    ''' Every member is a plain stored value; nothing is validated or derived when it is set.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute()> Public Class VISA_CONFIG

        ''' <summary>
        ''' Only the public properties carry DataMember, so the private backing fields' names never
        ''' reach the wire and can be renamed freely. In wire order, ACQUIRER_BIN comes first, ahead
        ''' of AGENT_BANK and every other member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property MERCH_NUM() As String
            Get
                ' The stored reference comes back untouched, so the result is Nothing when the
                ' member was never set or arrived as nil.
                Return _mERCH_NUM
            End Get
            Set(ByVal value As String)
                ' DataContractSerializer fills received copies through these setters, so any logic
                ' added to a setter here also runs on incoming data.
                _mERCH_NUM = value
            End Set
        End Property
        ''' <summary>
        ''' DataContractSerializer builds the object without running a constructor, so a field
        ''' initializer added here would not apply to deserialized copies; those keep the type
        ''' default.
        ''' </summary>
        Private _mERCH_NUM As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ACQUIRER_BIN() As String
            Get
                Return _aCQUIRER_BIN
            End Get
            Set(ByVal value As String)
                _aCQUIRER_BIN = value
            End Set
        End Property
        ''' <summary>
        ''' ACQUIRER_BIN and DEBIT_BIN are distinct members, each holding its own value.
        ''' </summary>
        Private _aCQUIRER_BIN As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property STORE_NUM() As String
            Get
                Return _sTORE_NUM
            End Get
            Set(ByVal value As String)
                _sTORE_NUM = value
            End Set
        End Property
        ''' <summary>
        ''' STORE_NUM has the same name as SVS_CONFIG.STORE_NUM, but the two classes keep separate
        ''' copies.
        ''' </summary>
        Private _sTORE_NUM As String

        ''' <summary>
        ''' Holds 0 when never set, whatever BusinessType names that value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property INDUSTRY_CODE() As Ixdara.PAYwarePC.Server.BusinessType
            Get
                ' The enum is returned as stored, even when its number matches no named
                ' BusinessType member.
                Return _iNDUSTRY_CODE
            End Get
            Set(ByVal value As Ixdara.PAYwarePC.Server.BusinessType)
                ' Setting INDUSTRY_CODE leaves INDUSTRY_CODESpecified unchanged; the two are
                ' always assigned separately.
                _iNDUSTRY_CODE = value
            End Set
        End Property
        Private _iNDUSTRY_CODE As Ixdara.PAYwarePC.Server.BusinessType

        ''' <summary>
        ''' When written by XmlSerializer, a Boolean named &lt;member&gt;Specified decides whether
        ''' that member is written. While it is False, INDUSTRY_CODE is left out even if assigned.
        ''' It defaults to False, so callers set both. This flag is also a DataMember, so it travels
        ''' with the data contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property INDUSTRY_CODESpecified() As Boolean
            Get
                Return Me.iNDUSTRY_CODEFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.iNDUSTRY_CODEFieldSpecified = value
            End Set
        End Property
        ''' <summary>
        ''' The flag is in the contract, so a received copy keeps the sender's setting. If the
        ''' sender left it False, INDUSTRY_CODE still arrives, but XmlSerializer output built from
        ''' that copy omits it.
        ''' </summary>
        Private iNDUSTRY_CODEFieldSpecified As Boolean

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property MERCH_CATGRY() As String
            Get
                Return _mERCH_CATGRY
            End Get
            Set(ByVal value As String)
                _mERCH_CATGRY = value
            End Set
        End Property
        ''' <summary>
        ''' MERCH_CATGRY and STTL_MERCH_CATGRY are separate members with nothing here tying one to
        ''' the other.
        ''' </summary>
        Private _mERCH_CATGRY As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property AGENT_BANK() As String
            Get
                Return _aGENT_BANK
            End Get
            Set(ByVal value As String)
                _aGENT_BANK = value
            End Set
        End Property
        Private _aGENT_BANK As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property AGENT_CHAIN() As String
            Get
                Return _aGENT_CHAIN
            End Get
            Set(ByVal value As String)
                _aGENT_CHAIN = value
            End Set
        End Property
        Private _aGENT_CHAIN As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property MERCH_LOC_NUM() As String
            Get
                Return _mERCH_LOC_NUM
            End Get
            Set(ByVal value As String)
                _mERCH_LOC_NUM = value
            End Set
        End Property
        ''' <summary>
        ''' On the wire, MERCH_LOC_NUM comes before MERCH_NUM. The first six characters match, and
        ''' at the seventh, L sorts before N in ordinal order. The full run is MERCH_ABA_NUM,
        ''' MERCH_CATGRY, MERCH_LOC_NUM, MERCH_NUM, MERCH_STL_AGNT.
        ''' </summary>
        Private _mERCH_LOC_NUM As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property AUTO_STTL_CORRECT() As String
            Get
                Return _aUTO_STTL_CORRECT
            End Get
            Set(ByVal value As String)
                _aUTO_STTL_CORRECT = value
            End Set
        End Property
        ''' <summary>
        ''' AUTO_STTL_CORRECT is a string rather than a Boolean, so whatever text the sender puts
        ''' here is kept as is.
        ''' </summary>
        Private _aUTO_STTL_CORRECT As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property L3_MERCH_ID() As String
            Get
                Return _l3_MERCH_ID
            End Get
            Set(ByVal value As String)
                _l3_MERCH_ID = value
            End Set
        End Property
        ''' <summary>
        ''' L3_MERCH_ID sorts after INDUSTRY_CODESpecified and before the MERCH_ members, because I,
        ''' L and M fall in that order.
        ''' </summary>
        Private _l3_MERCH_ID As String

        ''' <summary>
        ''' A plain Boolean cannot show "not given", so unset and False look the same.
        ''' UCAF_COLLECT_INDSpecified carries that difference for XmlSerializer.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property UCAF_COLLECT_IND() As Boolean
            Get
                ' Under the data contract this Boolean is always sent as true or false. The
                ' receiver therefore cannot tell an unset value from a deliberate False.
                Return _uCAF_COLLECT_IND
            End Get
            Set(ByVal value As Boolean)
                _uCAF_COLLECT_IND = value
            End Set
        End Property
        ''' <summary>
        ''' The field starts False, the same value a deliberate False would give.
        ''' </summary>
        Private _uCAF_COLLECT_IND As Boolean

        ''' <summary>
        ''' XmlIgnore keeps this flag out of XML output. It has no DataMember either, so it is not
        ''' in the data contract, and a copy received over WCF always has it False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> Public Property UCAF_COLLECT_INDSpecified() As Boolean
            Get
                Return Me.uCAF_COLLECT_INDFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.uCAF_COLLECT_INDFieldSpecified = value
            End Set
        End Property
        ''' <summary>
        ''' This flag starts False. So XmlSerializer output built from a received copy leaves out
        ''' UCAF_COLLECT_IND unless a caller sets the flag again.
        ''' </summary>
        Private uCAF_COLLECT_INDFieldSpecified As Boolean

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SHARING_GRP() As String
            Get
                Return _sHARING_GRP
            End Get
            Set(ByVal value As String)
                _sHARING_GRP = value
            End Set
        End Property
        ''' <summary>
        ''' SHARING_GRP is a plain string passed through without checks.
        ''' </summary>
        Private _sHARING_GRP As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property MERCH_ABA_NUM() As String
            Get
                Return _mERCH_ABA_NUM
            End Get
            Set(ByVal value As String)
                _mERCH_ABA_NUM = value
            End Set
        End Property
        ''' <summary>
        ''' MERCH_ABA_NUM keeps its own value, apart from GIFT_MERCH_ABA_NUM.
        ''' </summary>
        Private _mERCH_ABA_NUM As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property MERCH_STL_AGNT() As String
            Get
                Return _mERCH_STL_AGNT
            End Get
            Set(ByVal value As String)
                _mERCH_STL_AGNT = value
            End Set
        End Property
        Private _mERCH_STL_AGNT As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property REIMBURSE_ATTR() As String
            Get
                Return _rEIMBURSE_ATTR
            End Get
            Set(ByVal value As String)
                _rEIMBURSE_ATTR = value
            End Set
        End Property
        Private _rEIMBURSE_ATTR As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property DEBIT_BIN() As String
            Get
                Return _dEBIT_BIN
            End Get
            Set(ByVal value As String)
                _dEBIT_BIN = value
            End Set
        End Property
        ''' <summary>
        ''' DEBIT_BIN is kept as text, so leading zeros or other characters survive a round trip
        ''' unchanged.
        ''' </summary>
        Private _dEBIT_BIN As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FCS_ID() As String
            Get
                Return _fCS_ID
            End Get
            Set(ByVal value As String)
                _fCS_ID = value
            End Set
        End Property
        ''' <summary>
        ''' FCS_ID is stored and returned as given, with no length or format rule applied.
        ''' </summary>
        Private _fCS_ID As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TYPE() As String
            Get
                Return _tYPE
            End Get
            Set(ByVal value As String)
                _tYPE = value
            End Set
        End Property
        ''' <summary>
        ''' TYPE sorts between STTL_MERCH_CATGRY and UCAF_COLLECT_IND, so UCAF_COLLECT_IND ends up
        ''' as this class's last element on the wire.
        ''' </summary>
        Private _tYPE As String

        ''' <summary>
        ''' The GIFT_ members are separate values alongside AGENT_BANK, AGENT_CHAIN, MERCH_ABA_NUM,
        ''' MERCH_STL_AGNT and REIMBURSE_ATTR. Nothing copies one set into the other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property GIFT_AGENT_BANK() As String
            Get
                Return _gIFT_AGENT_BANK
            End Get
            Set(ByVal value As String)
                _gIFT_AGENT_BANK = value
            End Set
        End Property
        Private _gIFT_AGENT_BANK As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property GIFT_AGENT_CHAIN() As String
            Get
                Return _gIFT_AGENT_CHAIN
            End Get
            Set(ByVal value As String)
                _gIFT_AGENT_CHAIN = value
            End Set
        End Property
        Private _gIFT_AGENT_CHAIN As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property GIFT_MERCH_ABA_NUM() As String
            Get
                Return _gIFT_MERCH_ABA_NUM
            End Get
            Set(ByVal value As String)
                _gIFT_MERCH_ABA_NUM = value
            End Set
        End Property
         Private _gIFT_MERCH_ABA_NUM As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property GIFT_MERCH_STL_AGNT() As String
            Get
                Return _gIFT_MERCH_STL_AGNT
            End Get
            Set(ByVal value As String)
                _gIFT_MERCH_STL_AGNT = value
            End Set
        End Property
        Private _gIFT_MERCH_STL_AGNT As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property GIFT_REIMBURSE_ATTR() As String
            Get
                Return _gIFT_REIMBURSE_ATTR
            End Get
            Set(ByVal value As String)
                _gIFT_REIMBURSE_ATTR = value
            End Set
        End Property
        Private _gIFT_REIMBURSE_ATTR As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property GIFT_ISSUER() As String
            Get
                Return _gIFT_ISSUER
            End Get
            Set(ByVal value As String)
                _gIFT_ISSUER = value
            End Set
        End Property
        ''' <summary>
        ''' GIFT_ISSUER and GIFT_RECV_INST_ID have no matching non-gift member in this class.
        ''' </summary>
        Private _gIFT_ISSUER As String


        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property GIFT_RECV_INST_ID() As String
            Get
                Return _gIFT_RECV_INST_ID
            End Get
            Set(ByVal value As String)
                _gIFT_RECV_INST_ID = value
            End Set
        End Property
        Private _gIFT_RECV_INST_ID As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property PARTIAL_AUTH() As String
            Get
                Return _pARTIAL_AUTH
            End Get
            Set(ByVal value As String)
                _pARTIAL_AUTH = value
            End Set
        End Property
        ''' <summary>
        ''' PARTIAL_AUTH is not converted to a Boolean, so later code sees exactly the text that
        ''' arrived.
        ''' </summary>
        Private _pARTIAL_AUTH As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property MVV() As String
            Get
                Return _mVV
            End Get
            Set(ByVal value As String)
                _mVV = value
            End Set
        End Property
        ''' <summary>
        ''' MVV is a plain string with no check on set.
        ''' </summary>
        Private _mVV As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SETTLE_ID() As String
            Get
                Return _sETTLE_ID
            End Get
            Set(ByVal value As String)
                _sETTLE_ID = value
            End Set
        End Property
        ''' <summary>
        ''' In wire order the S members run SETTLE_ID, SETTLE_PROC, SHARING_GRP, STORE_NUM,
        ''' STTL_MERCH_CATGRY. For example, STORE_NUM precedes STTL_MERCH_CATGRY because O sorts
        ''' before T at the third character.
        ''' </summary>
        Private _sETTLE_ID As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property STTL_MERCH_CATGRY() As String
            Get
                Return _sTTL_MERCH_CATGRY
            End Get
            Set(ByVal value As String)
                _sTTL_MERCH_CATGRY = value
            End Set
        End Property
        Private _sTTL_MERCH_CATGRY As String

        ''' <summary>
        ''' PARAMS is one free-form string, and no format is parsed here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property PARAMS() As String
            Get
                Return _pARAMS
            End Get
            Set(ByVal value As String)
                ' Any text is accepted. Characters that are special in XML are escaped by the
                ' serializer on write and restored on read, so the string round-trips verbatim.
                _pARAMS = value
            End Set
        End Property
        Private _pARAMS As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SETTLE_PROC() As String
            Get
                Return _sETTLE_PROC
            End Get
            Set(ByVal value As String)
                _sETTLE_PROC = value
            End Set
        End Property
        ''' <summary>
        ''' SETTLE_PROC is the last member declared, but on the wire it falls between SETTLE_ID and
        ''' SHARING_GRP, because position there follows the name and not declaration order.
        ''' </summary>
        Private _sETTLE_PROC As String

    End Class

End Namespace
