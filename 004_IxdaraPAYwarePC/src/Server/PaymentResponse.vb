' Holds a payment response as an object that XmlSerializer can read and write, with the XML type
' name RESPONSE and one element per public property, named exactly as the property. Each value
' sits in a private backing field behind a property. Value-type members that may be absent have a
' companion Boolean exposed as a ...Specified property: XmlSerializer checks it before writing the
' element and sets it when it reads one, and most value setters raise it themselves. CopyTo fills
' this instance from another one by assigning backing fields directly, so presence flags travel
' with their values. In DEBUG builds the header also defines the LogVerbose compile constant,
' which nothing in this file tests.
#If DEBUG Then
#Const LogVerbose = 1
#End If
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace Server

    ''' <summary>
    ''' Serializable lets runtime binary serialization capture every private field, including the
    ''' presence flags. DebuggerStepThrough makes the debugger step over these accessors. XmlType
    ''' names the XML type RESPONSE. The rest of the XML shape comes from public property names and
    ''' the XmlIgnore and XmlArray attributes below, so renaming a public property changes the
    ''' element name that readers of this XML must expect.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RESPONSE")> _
   Public Class PaymentResponse

#Region "General Response"
        ''' <summary>
        ''' Like every String member here without a Specified partner, BATCH_TRACE_ID is left out of
        ''' the XML by XmlSerializer while it is Nothing, and is written as an empty element when it
        ''' holds an empty string.
        ''' </summary>
        Private bATCH_TRACE_IDField As String

        'Termination status can be manual or auto
        Private tERMINATION_STATUSField As ResponseTerminationStatus

        ''' <summary>
        ''' An enum has no Nothing state, so this flag is the only thing that tells an absent
        ''' TERMINATION_STATUS element apart from one that carries the enum's default value.
        ''' </summary>
        Private tERMINATION_STATUSFieldSpecified As Boolean

        ''' <summary>
        ''' Free text kept next to the typed RESULT_CODE; nothing in this class keeps the two
        ''' consistent with each other.
        ''' </summary>
        Private rESULTField As String

        'Response status code
        Private rESULT_CODEField As TransactionStatusCode

        ''' <summary>
        ''' CopyTo copies this flag straight from the source, so a copy keeps the source's present
        ''' or absent state for RESULT_CODE.
        ''' </summary>
        Private rESULT_CODEFieldSpecified As Boolean

        ''' <summary>
        ''' Assigning any value, even the enum's default, raises TERMINATION_STATUSSpecified, so the
        ''' element is written from then on. To suppress it again, set the flag back to False after
        ''' the assignment, not before.
        ''' </summary>
        Public Property TERMINATION_STATUS() As ResponseTerminationStatus
            Get
                Return Me.tERMINATION_STATUSField
            End Get
            Set(ByVal Value As ResponseTerminationStatus)
                Me.tERMINATION_STATUSField = Value
                Me.TERMINATION_STATUSSpecified = True
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer still finds a public
        ''' Boolean named after the member plus Specified, uses it to decide whether
        ''' TERMINATION_STATUS is written, and sets it to True when it reads that element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TERMINATION_STATUSSpecified() As Boolean
            Get
                Return Me.tERMINATION_STATUSFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.tERMINATION_STATUSFieldSpecified = Value
            End Set
        End Property

        ''' <remarks>Result related to the most serious error </remarks>

        Public Property RESULT() As String
            Get
                Return Me.rESULTField
            End Get
            Set(ByVal Value As String)
                Me.rESULTField = Value
            End Set
        End Property

        ''' <remarks>Result related to the most serious error in CORE response </remarks>

        Public Property RESULT_CODE() As TransactionStatusCode
            Get
                Return Me.rESULT_CODEField
            End Get
            Set(ByVal Value As TransactionStatusCode)
                Me.rESULT_CODEField = Value
                ' Because the flag is raised here, any code that assigns RESULT_CODE through the
                ' property, including a deserializer, also marks the code as present.
                Me.RESULT_CODESpecified = True
            End Set
        End Property

        ''' <summary>
        ''' False suppresses RESULT_CODE on output. After a read, False means the input had no
        ''' RESULT_CODE element and the value is only the enum default.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RESULT_CODESpecified() As Boolean
            Get
                Return Me.rESULT_CODEFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.rESULT_CODEFieldSpecified = Value
            End Set
        End Property



        ''' <summary>
        ''' BATCH_TRACE_ID is the first of the fields that CopyTo transfers from another response.
        ''' </summary>
        Public Property BATCH_TRACE_ID() As String
            Get
                Return Me.bATCH_TRACE_IDField
            End Get
            Set(ByVal Value As String)
                Me.bATCH_TRACE_IDField = Value
            End Set
        End Property

#End Region


#Region "VFIPC API fields"
        'Note Any missing fields from VFIPC Response which doesn't fall in VFIPC API but listed in CoreTranResponse can be added below

        Private iNTRN_SEQ_NUMField As String

        ''' <summary>
        ''' Kept as text, so leading zeros or non-digit characters in the sequence number survive a
        ''' round trip unchanged.
        ''' </summary>
        Public Property INTRN_SEQ_NUM() As String
            Get
                Return Me.iNTRN_SEQ_NUMField
            End Get
            Set(ByVal Value As String)
                Me.iNTRN_SEQ_NUMField = Value
            End Set
        End Property

        ''' <summary>
        ''' An Integer with no Specified partner, so TROUTD is always written, as 0 when never set.
        ''' When reading, element text that is not a valid integer makes XmlSerializer fail the
        ''' whole read.
        ''' </summary>
        Private tROUTDField As Integer

        Public Property TROUTD() As Integer
            Get
                Return Me.tROUTDField
            End Get
            Set(ByVal Value As Integer)
                Me.tROUTDField = Value
            End Set
        End Property

        ''' <summary>
        ''' CopyTo copies AUTH_CODE; DUP_AUTH_CODE further down is separate storage and is not
        ''' copied.
        ''' </summary>
        Private aUTH_CODEField As String

        Public Property AUTH_CODE() As String
            Get
                Return Me.aUTH_CODEField
            End Get
            Set(ByVal Value As String)
                Me.aUTH_CODEField = Value
            End Set
        End Property

        ''' <summary>
        ''' Free text that CopyTo copies along with RESULT; this class applies no length or format
        ''' check to it.
        ''' </summary>
        Private rESPONSE_TEXTField As String

        Public Property RESPONSE_TEXT() As String
            Get
                Return Me.rESPONSE_TEXTField
            End Get
            Set(ByVal Value As String)
                Me.rESPONSE_TEXTField = Value
            End Set
        End Property

        ''' <summary>
        ''' Stored and serialized as received; CopyTo copies it.
        ''' </summary>
        Private rEFERENCEField As String

        Public Property REFERENCE() As String
            Get
                Return Me.rEFERENCEField
            End Get
            Set(ByVal Value As String)
                Me.rEFERENCEField = Value
            End Set
        End Property

        ''' <summary>
        ''' Raw text that this class neither interprets nor validates.
        ''' </summary>
        Private aVS_CODEField As String

        Public Property AVS_CODE() As String
            Get
                Return Me.aVS_CODEField
            End Get
            Set(ByVal Value As String)
                Me.aVS_CODEField = Value
            End Set
        End Property

        ''' <summary>
        ''' Raw text, kept separate from AVS_CODE; CopyTo copies both.
        ''' </summary>
        Private cVV2_CODEField As String

        Public Property CVV2_CODE() As String
            Get
                Return Me.cVV2_CODEField
            End Get
            Set(ByVal Value As String)
                Me.cVV2_CODEField = Value
            End Set
        End Property

        ''' <summary>
        ''' Text only; DUP_PAYMENT_MEDIA further down holds a separate value that CopyTo does not
        ''' touch.
        ''' </summary>
        Private pAYMENT_MEDIAField As String

        Public Property PAYMENT_MEDIA() As String
            Get
                Return Me.pAYMENT_MEDIAField
            End Get
            Set(ByVal Value As String)
                Me.pAYMENT_MEDIAField = Value
            End Set
        End Property

        ''' <summary>
        ''' Distinct from INTRN_SEQ_NUM above; each has its own element and its own backing field.
        ''' </summary>
        Private tRANS_SEQ_NUMField As String

        Public Property TRANS_SEQ_NUM() As String
            Get
                Return Me.tRANS_SEQ_NUMField
            End Get
            Set(ByVal Value As String)
                Me.tRANS_SEQ_NUMField = Value
            End Set
        End Property

        ''' <summary>
        ''' CMRCL_TYPE, CMRCL_FLAG and COMMERCIAL_TYPE are three independent members; setting one
        ''' never changes the others, and CopyTo copies all three.
        ''' </summary>
        Private cMRCL_TYPEField As String

        Public Property CMRCL_TYPE() As String
            Get
                Return Me.cMRCL_TYPEField
            End Get
            Set(ByVal Value As String)
                Me.cMRCL_TYPEField = Value
            End Set
        End Property

        ''' <summary>
        ''' Held as a String rather than a Boolean, so whatever text the sender supplied is written
        ''' back unchanged.
        ''' </summary>
        Private cMRCL_FLAGField As String

        Public Property CMRCL_FLAG() As String
            Get
                Return Me.cMRCL_FLAGField
            End Get
            Set(ByVal Value As String)
                Me.cMRCL_FLAGField = Value
            End Set
        End Property

        ''' <summary>
        ''' Separate from CMRCL_TYPE even though the values may overlap; both are written when set.
        ''' </summary>
        Private cOMMERCIAL_TYPEField As String

        Public Property COMMERCIAL_TYPE() As String
            Get
                Return Me.cOMMERCIAL_TYPEField
            End Get
            Set(ByVal Value As String)
                Me.cOMMERCIAL_TYPEField = Value
            End Set
        End Property

        ''' <summary>
        ''' Date kept as unparsed text in whatever format the sender used. LCL_TRANS_DATE,
        ''' LOCAL_TRANS_DATE and DUP_TRANS_DATE are separate members.
        ''' </summary>
        Private tRANS_DATEField As String

        Public Property TRANS_DATE() As String
            Get
                Return Me.tRANS_DATEField
            End Get
            Set(ByVal Value As String)
                Me.tRANS_DATEField = Value
            End Set
        End Property

        ''' <summary>
        ''' Unparsed time text; no check ties it to TRANS_DATE.
        ''' </summary>
        Private tRANS_TIMEField As String

        Public Property TRANS_TIME() As String
            Get
                Return Me.tRANS_TIMEField
            End Get
            Set(ByVal Value As String)
                Me.tRANS_TIMEField = Value
            End Set
        End Property

        ''' <summary>
        ''' AUTH_RESP_CODE is the last field in declaration order that CopyTo copies before it jumps
        ''' to RECEIPT_XML and ERRORS.
        ''' </summary>
        Private aUTH_RESP_CODEField As String

        Public Property AUTH_RESP_CODE() As String
            Get
                Return Me.aUTH_RESP_CODEField
            End Get
            Set(ByVal Value As String)
                Me.aUTH_RESP_CODEField = Value
            End Set
        End Property

        ''' <summary>
        ''' Worked case: after AVAIL_BALANCE = 0 the flag is True and an AVAIL_BALANCE element
        ''' holding 0 is written, while a response whose balance was never assigned has no
        ''' AVAIL_BALANCE element at all.
        ''' </summary>
        Private aVAIL_BALANCEField As Decimal

        Private aVAIL_BALANCEFieldSpecified As Boolean

        Public Property AVAIL_BALANCE() As Decimal
            Get
                Return Me.aVAIL_BALANCEField
            End Get
            Set(ByVal Value As Decimal)
                Me.aVAIL_BALANCEField = Value
                ' Raising the flag here is what makes a plain assignment enough to put the balance
                ' into the XML.
                Me.AVAIL_BALANCESpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property AVAIL_BALANCESpecified() As Boolean
            Get
                Return Me.aVAIL_BALANCEFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.aVAIL_BALANCEFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Like every balance and amount below, this field is not transferred by CopyTo; it keeps
        ''' this instance's own value.
        ''' </summary>
        Private aMOUNT_BALANCEField As Decimal

        Private aMOUNT_BALANCEFieldSpecified As Boolean

        Public Property AMOUNT_BALANCE() As Decimal
            Get
                Return Me.aMOUNT_BALANCEField
            End Get
            Set(ByVal Value As Decimal)
                Me.aMOUNT_BALANCEField = Value
                Me.AMOUNT_BALANCESpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property AMOUNT_BALANCESpecified() As Boolean
            Get
                Return Me.aMOUNT_BALANCEFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.aMOUNT_BALANCEFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Has its own presence flag, independent of AMOUNT_BALANCE and AVAIL_BALANCE.
        ''' </summary>
        Private pREVIOUS_BALANCEField As Decimal

        Private pREVIOUS_BALANCEFieldSpecified As Boolean

        Public Property PREVIOUS_BALANCE() As Decimal
            Get
                Return Me.pREVIOUS_BALANCEField
            End Get
            Set(ByVal Value As Decimal)
                Me.pREVIOUS_BALANCEField = Value
                Me.PREVIOUS_BALANCESpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PREVIOUS_BALANCESpecified() As Boolean
            Get
                Return Me.pREVIOUS_BALANCEFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.pREVIOUS_BALANCEFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Decimal with a presence flag; it is paired by name with LOCAL_LOCK_ID, but the two are
        ''' set and flagged independently.
        ''' </summary>
        Private lOCAL_LOCK_AMOUNTField As Decimal

        Private lOCAL_LOCK_AMOUNTFieldSpecified As Boolean

        Public Property LOCAL_LOCK_AMOUNT() As Decimal
            Get
                Return Me.lOCAL_LOCK_AMOUNTField
            End Get
            Set(ByVal Value As Decimal)
                Me.lOCAL_LOCK_AMOUNTField = Value
                Me.LOCAL_LOCK_AMOUNTSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property LOCAL_LOCK_AMOUNTSpecified() As Boolean
            Get
                Return Me.lOCAL_LOCK_AMOUNTFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.lOCAL_LOCK_AMOUNTFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the other strings here, LOCAL_LOCK_ID has a Specified partner. XmlSerializer
        ''' honours it, so while the flag is False the element is skipped even when the string holds
        ''' text.
        ''' </summary>
        Private lOCAL_LOCK_IDField As String

        Private lOCAL_LOCK_IDFieldSpecified As Boolean

        Public Property LOCAL_LOCK_ID() As String
            Get
                Return Me.lOCAL_LOCK_IDField
            End Get
            Set(ByVal Value As String)
                Me.lOCAL_LOCK_IDField = Value
                ' The flag is raised on every assignment, including an assignment of Nothing.
                Me.LOCAL_LOCK_IDSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property LOCAL_LOCK_IDSpecified() As Boolean
            Get
                Return Me.lOCAL_LOCK_IDFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.lOCAL_LOCK_IDFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Stored as one plain string, so any markup inside it is escaped as text when this object
        ''' is serialized rather than embedded as child elements.
        ''' </summary>
        Private rECEIPT_XMLField As String

        Public Property RECEIPT_XML() As String
            Get
                Return Me.rECEIPT_XMLField
            End Get
            Set(ByVal Value As String)
                Me.rECEIPT_XMLField = Value
            End Set
        End Property

        ''' <summary>
        ''' Untyped ArrayList. XmlArray names the wrapping element ERRORS: a Nothing list writes no
        ''' element, and an empty list writes an empty ERRORS element. CopyTo reads each entry as a
        ''' String, so a non-string entry makes CopyTo throw an InvalidCastException.
        ''' </summary>
        Private eRRORSField As System.Collections.ArrayList
        ''' <remarks>Previously mentioned as array of string. revised as vector of string(vector&lt;string&gt; Errors; ) in Transaction.hpp</remarks>

        <System.Xml.Serialization.XmlArrayAttribute("ERRORS")> _
        Public Property ERRORS() As System.Collections.ArrayList
            Get
                ' Returns the stored list itself, so a caller that adds to or clears the returned
                ' list changes this response directly.
                Return Me.eRRORSField
            End Get
            Set(ByVal Value As System.Collections.ArrayList)
                Me.eRRORSField = Value
            End Set
        End Property

        ''' <summary>
        ''' Separate balance with its own flag; setting AVAIL_BALANCE does not set this one.
        ''' </summary>
        Private fS_AVAIL_BALANCEField As Decimal

        Private fS_AVAIL_BALANCEFieldSpecified As Boolean

        Public Property FS_AVAIL_BALANCE() As Decimal
            Get
                Return Me.fS_AVAIL_BALANCEField
            End Get
            Set(ByVal Value As Decimal)
                Me.fS_AVAIL_BALANCEField = Value
                Me.FS_AVAIL_BALANCESpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FS_AVAIL_BALANCESpecified() As Boolean
            Get
                Return Me.fS_AVAIL_BALANCEFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.fS_AVAIL_BALANCEFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as FS_AVAIL_BALANCE, with independent storage and flag.
        ''' </summary>
        Private cB_AVAIL_BALANCEField As Decimal

        Private cB_AVAIL_BALANCEFieldSpecified As Boolean

        Public Property CB_AVAIL_BALANCE() As Decimal
            Get
                Return Me.cB_AVAIL_BALANCEField
            End Get
            Set(ByVal Value As Decimal)
                Me.cB_AVAIL_BALANCEField = Value
                Me.CB_AVAIL_BALANCESpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CB_AVAIL_BALANCESpecified() As Boolean
            Get
                Return Me.cB_AVAIL_BALANCEFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.cB_AVAIL_BALANCEFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Separate from TRACE_AUDIT_NUM; each is its own element.
        ''' </summary>
        Private tRACE_CODEField As String

        Public Property TRACE_CODE() As String
            Get
                Return Me.tRACE_CODEField
            End Get
            Set(ByVal Value As String)
                Me.tRACE_CODEField = Value
            End Set
        End Property

        ''' <summary>
        ''' ACCT_CURRENCY_CODE, CURRENCY_CODE and TRANS_CURRENCY_CODE are three independent text
        ''' members, and none is derived from another.
        ''' </summary>
        Private aCCT_CURRENCY_CODEField As String

        Public Property ACCT_CURRENCY_CODE() As String
            Get
                Return Me.aCCT_CURRENCY_CODEField
            End Get
            Set(ByVal Value As String)
                Me.aCCT_CURRENCY_CODEField = Value
            End Set
        End Property

        ''' <summary>
        ''' Account number held as plain text and serialized as is whenever it is not Nothing.
        ''' </summary>
        Private aCCT_NUMField As String

        Public Property ACCT_NUM() As String
            Get
                Return Me.aCCT_NUMField
            End Get
            Set(ByVal Value As String)
                Me.aCCT_NUMField = Value
            End Set
        End Property

        Private cURRENCY_CODEField As String


        ''' <summary>
        ''' General currency code; it is distinct from the account and transaction currency members.
        ''' </summary>
        Public Property CURRENCY_CODE() As String
            Get
                Return Me.cURRENCY_CODEField
            End Get
            Set(ByVal Value As String)
                Me.cURRENCY_CODEField = Value
            End Set
        End Property

        ''' <summary>
        ''' The property is named Invoice in mixed case, so its element is written and read as
        ''' Invoice, not INVOICE. INV_NUM and DUP_INVOICE are separate members.
        ''' </summary>
        Private iNVOICEField As String

        Public Property Invoice() As String
            Get
                Return Me.iNVOICEField
            End Get
            Set(ByVal Value As String)
                Me.iNVOICEField = Value
            End Set
        End Property

        ''' <summary>
        ''' LCL_TRANS_DATE and LOCAL_TRANS_DATE are two different elements; a value sent under one
        ''' name never fills the other.
        ''' </summary>
        Private lCL_TRANS_DATEField As String

        Public Property LCL_TRANS_DATE() As String
            Get
                Return Me.lCL_TRANS_DATEField
            End Get
            Set(ByVal Value As String)
                Me.lCL_TRANS_DATEField = Value
            End Set
        End Property

        Private lCL_TRANS_TIMEField As String

        Public Property LCL_TRANS_TIME() As String
            Get
                Return Me.lCL_TRANS_TIMEField
            End Get
            Set(ByVal Value As String)
                Me.lCL_TRANS_TIMEField = Value
            End Set
        End Property

        ''' <summary>
        ''' Separate from SVS_MERCH_NUM further down.
        ''' </summary>
        Private mERCH_NUMField As String

        Public Property MERCH_NUM() As String
            Get
                Return Me.mERCH_NUMField
            End Get
            Set(ByVal Value As String)
                Me.mERCH_NUMField = Value
            End Set
        End Property

        ''' <summary>
        ''' Text code, stored and written unchanged.
        ''' </summary>
        Private nET_ID_CODEField As String

        Public Property NET_ID_CODE() As String
            Get
                Return Me.nET_ID_CODEField
            End Get
            Set(ByVal Value As String)
                Me.nET_ID_CODEField = Value
            End Set
        End Property

        ''' <summary>
        ''' Kept as text, so any leading zeros are preserved.
        ''' </summary>
        Private pROCESSING_CODEField As String

        Public Property PROCESSING_CODE() As String
            Get
                Return Me.pROCESSING_CODEField
            End Get
            Set(ByVal Value As String)
                Me.pROCESSING_CODEField = Value
            End Set
        End Property

        ''' <summary>
        ''' RESPONSE_CODE, AUTH_RESP_CODE, PY_RESP_CODE and the typed RESULT_CODE are independent
        ''' members; nothing here maps one to another.
        ''' </summary>
        Private rESPONSE_CODEField As String

        Public Property RESPONSE_CODE() As String
            Get
                Return Me.rESPONSE_CODEField
            End Get
            Set(ByVal Value As String)
                Me.rESPONSE_CODEField = Value
            End Set
        End Property

        ''' <summary>
        ''' Plain text identifier.
        ''' </summary>
        Private sTORE_DIV_NUMField As String

        Public Property STORE_DIV_NUM() As String
            Get
                Return Me.sTORE_DIV_NUMField
            End Get
            Set(ByVal Value As String)
                Me.sTORE_DIV_NUMField = Value
            End Set
        End Property

        ''' <summary>
        ''' Audit number as text, kept apart from TRACE_CODE.
        ''' </summary>
        Private tRACE_AUDIT_NUMField As String

        Public Property TRACE_AUDIT_NUM() As String
            Get
                Return Me.tRACE_AUDIT_NUMField
            End Get
            Set(ByVal Value As String)
                Me.tRACE_AUDIT_NUMField = Value
            End Set
        End Property

        ''' <summary>
        ''' The rate is a String, so it is not parsed; its decimal separator and precision stay
        ''' exactly as sent.
        ''' </summary>
        Private tRANS_CONVERSION_RATEField As String

        Public Property TRANS_CONVERSION_RATE() As String
            Get
                Return Me.tRANS_CONVERSION_RATEField
            End Get
            Set(ByVal Value As String)
                Me.tRANS_CONVERSION_RATEField = Value
            End Set
        End Property

        ''' <summary>
        ''' Worked case: after APPROVED_AMOUNT = 12.5 the flag is True and an APPROVED_AMOUNT
        ''' element with that value is written; if the property is never assigned the flag stays
        ''' False and no element is produced.
        ''' </summary>
        Private aPPROVED_AMOUNTField As Decimal

        Private aPPROVED_AMOUNTFieldSpecified As Boolean

        Public Property APPROVED_AMOUNT() As Decimal
            Get
                Return Me.aPPROVED_AMOUNTField
            End Get
            Set(ByVal Value As Decimal)
                Me.aPPROVED_AMOUNTField = Value
                Me.APPROVED_AMOUNTSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property APPROVED_AMOUNTSpecified() As Boolean
            Get
                Return Me.aPPROVED_AMOUNTFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.aPPROVED_AMOUNTFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Decimal with a presence flag that its setter raises; CopyTo does not transfer it.
        ''' </summary>
        Private rEMAINING_BALANCEField As Decimal

        Private rEMAINING_BALANCEFieldSpecified As Boolean

        Public Property REMAINING_BALANCE() As Decimal
            Get
                Return Me.rEMAINING_BALANCEField
            End Get
            Set(ByVal Value As Decimal)
                Me.rEMAINING_BALANCEField = Value
                Me.REMAINING_BALANCESpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property REMAINING_BALANCESpecified() As Boolean
            Get
                Return Me.rEMAINING_BALANCEFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.rEMAINING_BALANCEFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' TRANS_AMOUNT's setter raises its flag, unlike AX_TRANS_AMOUNT's setter further down.
        ''' </summary>
        Private tRANS_AMOUNTField As Decimal

        Private tRANS_AMOUNTFieldSpecified As Boolean

        Public Property TRANS_AMOUNT() As Decimal
            Get
                Return Me.tRANS_AMOUNTField
            End Get
            Set(ByVal Value As Decimal)
                Me.tRANS_AMOUNTField = Value
                Me.TRANS_AMOUNTSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TRANS_AMOUNTSpecified() As Boolean
            Get
                Return Me.tRANS_AMOUNTFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.tRANS_AMOUNTFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' The element is named CASHBACK_AMNT, spelled exactly like the property.
        ''' </summary>
        Private cASHBACK_AMNTField As Decimal

        Private cASHBACK_AMNTFieldSpecified As Boolean

        Public Property CASHBACK_AMNT() As Decimal
            Get
                Return Me.cASHBACK_AMNTField
            End Get
            Set(ByVal Value As Decimal)
                Me.cASHBACK_AMNTField = Value
                Me.CASHBACK_AMNTSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CASHBACK_AMNTSpecified() As Boolean
            Get
                Return Me.cASHBACK_AMNTFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.cASHBACK_AMNTFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Same flagged pattern; an unset tip produces no TIP_AMOUNT element.
        ''' </summary>
        Private tIP_AMOUNTField As Decimal

        Private tIP_AMOUNTFieldSpecified As Boolean

        Public Property TIP_AMOUNT() As Decimal
            Get
                Return Me.tIP_AMOUNTField
            End Get
            Set(ByVal Value As Decimal)
                Me.tIP_AMOUNTField = Value
                Me.TIP_AMOUNTSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TIP_AMOUNTSpecified() As Boolean
            Get
                Return Me.tIP_AMOUNTFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.tIP_AMOUNTFieldSpecified = Value
            End Set
        End Property

        Private pY_RESP_CODEField As String

        Public Property PY_RESP_CODE() As String
            Get
                Return Me.pY_RESP_CODEField
            End Get
            Set(ByVal Value As String)
                Me.pY_RESP_CODEField = Value
            End Set
        End Property

        ''' <summary>
        ''' Batch number as text, separate from BATCH_TRACE_ID; CopyTo copies only BATCH_TRACE_ID.
        ''' </summary>
        Private bATCH_NUMField As String

        Public Property BATCH_NUM() As String
            Get
                Return Me.bATCH_NUMField
            End Get
            Set(ByVal Value As String)
                Me.bATCH_NUMField = Value
            End Set
        End Property

        ''' <summary>
        ''' The backing flag below differs from the usual name in letter case. XmlSerializer matches
        ''' the public DUP_TRANS_AMOUNTSpecified property, not the field, so the field's name has no
        ''' effect on the XML.
        ''' </summary>
        Private dUP_TRANS_AMOUNTField As Decimal

        Private dUP_TRANS_AMOUNTFieldSPecified As Boolean

        Public Property DUP_TRANS_AMOUNT() As Decimal
            Get
                Return Me.dUP_TRANS_AMOUNTField
            End Get
            Set(ByVal Value As Decimal)
                Me.dUP_TRANS_AMOUNTField = Value
                Me.DUP_TRANS_AMOUNTSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DUP_TRANS_AMOUNTSpecified() As Boolean
            Get
                Return Me.dUP_TRANS_AMOUNTFieldSPecified
            End Get
            Set(ByVal Value As Boolean)
                Me.dUP_TRANS_AMOUNTFieldSPecified = Value
            End Set
        End Property

        ''' <summary>
        ''' A free-text status, separate from the typed RESULT_CODE.
        ''' </summary>
        Private sTATUS_CODEField As String

        Public Property STATUS_CODE() As String
            Get
                Return Me.sTATUS_CODEField
            End Get
            Set(ByVal Value As String)
                Me.sTATUS_CODEField = Value
            End Set
        End Property

        ''' <summary>
        ''' DUP_TROUTD is a String, whereas TROUTD is an Integer. This one is omitted while Nothing
        ''' and accepts any text when read.
        ''' </summary>
        Private dUP_TROUTDField As String

        Public Property DUP_TROUTD() As String
            Get
                Return Me.dUP_TROUTDField
            End Get
            Set(ByVal Value As String)
                Me.dUP_TROUTDField = Value
            End Set
        End Property

        ''' <summary>
        ''' This and the other DUP_ members hold their own values; CopyTo copies none of them.
        ''' </summary>
        Private dUP_ACCT_NUMField As String

        Public Property DUP_ACCT_NUM() As String
            Get
                Return Me.dUP_ACCT_NUMField
            End Get
            Set(ByVal Value As String)
                Me.dUP_ACCT_NUMField = Value
            End Set
        End Property

        Private dUP_TRANS_TIMEField As String

        Public Property DUP_TRANS_TIME() As String
            Get
                Return Me.dUP_TRANS_TIMEField
            End Get
            Set(ByVal Value As String)
                Me.dUP_TRANS_TIMEField = Value
            End Set
        End Property

        Private dUP_TRANS_DATEField As String

        Public Property DUP_TRANS_DATE() As String
            Get
                Return Me.dUP_TRANS_DATEField
            End Get
            Set(ByVal Value As String)
                Me.dUP_TRANS_DATEField = Value
            End Set
        End Property

        Private dUP_INVOICEField As String

        Public Property DUP_INVOICE() As String
            Get
                Return Me.dUP_INVOICEField
            End Get
            Set(ByVal Value As String)
                Me.dUP_INVOICEField = Value
            End Set
        End Property

        Private dUP_AUTH_CODEField As String

        Public Property DUP_AUTH_CODE() As String
            Get
                Return Me.dUP_AUTH_CODEField
            End Get
            Set(ByVal Value As String)
                Me.dUP_AUTH_CODEField = Value
            End Set
        End Property

        Private dUP_PAYMENT_MEDIAField As String

        Public Property DUP_PAYMENT_MEDIA() As String
            Get
                Return Me.dUP_PAYMENT_MEDIAField
            End Get
            Set(ByVal Value As String)
                Me.dUP_PAYMENT_MEDIAField = Value
            End Set
        End Property

        ''' <summary>
        ''' Held and serialized as plain text like any other string member; this class does not
        ''' transform it.
        ''' </summary>
        Private pIN_BLOCKField As String

        Public Property PIN_BLOCK() As String
            Get
                Return Me.pIN_BLOCKField
            End Get
            Set(ByVal Value As String)
                Me.pIN_BLOCKField = Value
            End Set
        End Property

        ''' <summary>
        ''' Independent of MERCH_NUM.
        ''' </summary>
        Private sVS_MERCH_NUMField As String

        Public Property SVS_MERCH_NUM() As String
            Get
                Return Me.sVS_MERCH_NUMField
            End Get
            Set(ByVal Value As String)
                Me.sVS_MERCH_NUMField = Value
            End Set
        End Property

        Private tRANS_CURRENCY_CODEField As String

        Public Property TRANS_CURRENCY_CODE() As String
            Get
                Return Me.tRANS_CURRENCY_CODEField
            End Get
            Set(ByVal Value As String)
                Me.tRANS_CURRENCY_CODEField = Value
            End Set
        End Property

        ''' <summary>
        ''' CARD_BAL and CARD_BALANCE are two distinct members, each with its own flag and element.
        ''' </summary>
        Private cARD_BALField As Decimal

        Private cARD_BALFieldSpecified As Boolean

        Public Property CARD_BAL() As Decimal
            Get
                Return Me.cARD_BALField
            End Get
            Set(ByVal Value As Decimal)
                Me.cARD_BALField = Value
                Me.CARD_BALSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CARD_BALSpecified() As Boolean
            Get
                Return Me.cARD_BALFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.cARD_BALFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Independent of Invoice and DUP_INVOICE.
        ''' </summary>
        Private iNV_NUMField As String

        Public Property INV_NUM() As String
            Get
                Return Me.iNV_NUMField
            End Get
            Set(ByVal Value As String)
                Me.iNV_NUMField = Value
            End Set
        End Property

        ''' <summary>
        ''' Independent of LCL_TRANS_DATE and TRANS_DATE.
        ''' </summary>
        Private lOCAL_TRANS_DATEField As String

        Public Property LOCAL_TRANS_DATE() As String
            Get
                Return Me.lOCAL_TRANS_DATEField
            End Get
            Set(ByVal Value As String)
                Me.lOCAL_TRANS_DATEField = Value
            End Set
        End Property

        Private lOCAL_TRANS_TIMEField As String

        Public Property LOCAL_TRANS_TIME() As String
            Get
                Return Me.lOCAL_TRANS_TIMEField
            End Get
            Set(ByVal Value As String)
                Me.lOCAL_TRANS_TIMEField = Value
            End Set
        End Property

        ''' <summary>
        ''' Stored as received, without interpretation.
        ''' </summary>
        Private cAVV_RESPONSEField As String

        Public Property CAVV_RESPONSE() As String
            Get
                Return Me.cAVV_RESPONSEField
            End Get
            Set(ByVal Value As String)
                Me.cAVV_RESPONSEField = Value
            End Set
        End Property

        ''' <summary>
        ''' The setter for AMOUNT_DUE does not raise this flag, so the flag changes only through
        ''' AMOUNT_DUESpecified or when XmlSerializer reads the element.
        ''' </summary>
        Private aMOUNT_DUEField As Decimal

        Private aMOUNT_DUEFieldSpecified As Boolean

        ''' <summary>
        ''' Declared before its value property; declaration order does not affect how XmlSerializer
        ''' pairs the flag with AMOUNT_DUE.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property AMOUNT_DUESpecified() As Boolean
            Get
                Return Me.aMOUNT_DUEFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.aMOUNT_DUEFieldSpecified = Value
            End Set
        End Property

        Public Property AMOUNT_DUE() As Decimal
            Get
                Return Me.aMOUNT_DUEField
            End Get
            Set(ByVal Value As Decimal)
                ' The flag is left as it is. For example, AMOUNT_DUE = 20 on a new object leaves
                ' AMOUNT_DUESpecified False, so no AMOUNT_DUE element is written until the caller
                ' also sets AMOUNT_DUESpecified = True.
                Me.aMOUNT_DUEField = Value
            End Set
        End Property

        ''' <summary>
        ''' Same manual-flag pattern as AMOUNT_DUE.
        ''' </summary>
        Private aUTH_AMOUNTField As Decimal

        Private aUTH_AMOUNTFieldSpecified As Boolean

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property AUTH_AMOUNTSpecified() As Boolean
            Get
                Return Me.aUTH_AMOUNTFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.aUTH_AMOUNTFieldSpecified = Value
            End Set
        End Property

        Public Property AUTH_AMOUNT() As Decimal
            Get
                Return Me.aUTH_AMOUNTField
            End Get
            Set(ByVal Value As Decimal)
                ' Assigning here leaves AUTH_AMOUNTSpecified unchanged; set it as well for the
                ' value to be written.
                Me.aUTH_AMOUNTField = Value
            End Set
        End Property

        ''' <summary>
        ''' Text code, kept apart from the other response codes.
        ''' </summary>
        Private eCHO_DECLINE_CODEField As String

        Public Property ECHO_DECLINE_CODE() As String
            Get
                Return Me.eCHO_DECLINE_CODEField
            End Get
            Set(ByVal Value As String)
                Me.eCHO_DECLINE_CODEField = Value
            End Set
        End Property

        Private aVAIL_AMT_ONEField As Decimal

        Private aVAIL_AMT_ONEFieldSpecified As Boolean

        Public Property AVAIL_AMT_ONE() As Decimal
            Get
                Return Me.aVAIL_AMT_ONEField
            End Get
            Set(ByVal Value As Decimal)
                ' Like AMOUNT_DUE, this setter leaves AVAIL_AMT_ONESpecified as it was.
                Me.aVAIL_AMT_ONEField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property AVAIL_AMT_ONESpecified() As Boolean
            Get
                Return Me.aVAIL_AMT_ONEFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.aVAIL_AMT_ONEFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Manual-flag pattern: the value is written only when AX_TRANS_AMOUNTSpecified is True.
        ''' </summary>
        Private aX_TRANS_AMOUNTField As Decimal

        Private aX_TRANS_AMOUNTFieldSpecified As Boolean

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property AX_TRANS_AMOUNTSpecified() As Boolean
            Get
                Return Me.aX_TRANS_AMOUNTFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.aX_TRANS_AMOUNTFieldSpecified = Value
            End Set
        End Property

        Public Property AX_TRANS_AMOUNT() As Decimal
            Get
                Return Me.aX_TRANS_AMOUNTField
            End Get
            Set(ByVal Value As Decimal)
                ' The flag is not raised here, unlike in TRANS_AMOUNT's setter.
                Me.aX_TRANS_AMOUNTField = Value
            End Set
        End Property

        ''' <summary>
        ''' This setter raises its flag, in the same way as CARD_BAL's setter.
        ''' </summary>
        Private cARD_BALANCEField As Decimal

        Private cARD_BALANCEFieldSpecified As Boolean

        Public Property CARD_BALANCE() As Decimal
            Get
                Return Me.cARD_BALANCEField
            End Get
            Set(ByVal Value As Decimal)
                Me.cARD_BALANCEField = Value
                Me.CARD_BALANCESpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CARD_BALANCESpecified() As Boolean
            Get
                Return Me.cARD_BALANCEFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.cARD_BALANCEFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Text code stored and written unchanged.
        ''' </summary>
        Private tRAN_CODEField As String

        Public Property TRAN_CODE() As String
            Get
                Return Me.tRAN_CODEField
            End Get
            Set(ByVal Value As String)
                Me.tRAN_CODEField = Value
            End Set
        End Property

        ''' <summary>
        ''' MAC_DATA and MAC_BLOCK are separate string members.
        ''' </summary>
        Private mAC_DATAField As String

        Public Property MAC_DATA() As String
            Get
                Return Me.mAC_DATAField
            End Get
            Set(ByVal Value As String)
                Me.mAC_DATAField = Value
            End Set
        End Property

        ''' <summary>
        ''' A String rather than a Boolean, so whatever text arrives is carried through unchanged.
        ''' </summary>
        Private fORCE_KEY_LOADField As String

        Public Property FORCE_KEY_LOAD() As String
            Get
                Return Me.fORCE_KEY_LOADField
            End Get
            Set(ByVal Value As String)
                Me.fORCE_KEY_LOADField = Value
            End Set
        End Property

        ''' <summary>
        ''' TAK and TPK are plain strings that this class stores without any processing.
        ''' </summary>
        Private tAKField As String

        Public Property TAK() As String
            Get
                Return Me.tAKField
            End Get
            Set(ByVal Value As String)
                Me.tAKField = Value
            End Set
        End Property

        Private tPKField As String

        Public Property TPK() As String
            Get
                Return Me.tPKField
            End Get
            Set(ByVal Value As String)
                Me.tPKField = Value
            End Set
        End Property

        Private mAC_BLOCKField As String

        Public Property MAC_BLOCK() As String
            Get
                Return Me.mAC_BLOCKField
            End Get
            Set(ByVal Value As String)
                Me.mAC_BLOCKField = Value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the other amounts, SURCHARGE_AMOUNT is a String: it has no presence flag, is
        ''' omitted only while Nothing, and its text is not checked to be numeric.
        ''' </summary>
        Private sURCHARGE_AMOUNTField As String

        Public Property SURCHARGE_AMOUNT() As String
            Get
                Return Me.sURCHARGE_AMOUNTField
            End Get
            Set(ByVal Value As String)
                Me.sURCHARGE_AMOUNTField = Value
            End Set
        End Property


        ''' <summary>
        ''' Plain text, stored and written unchanged.
        ''' </summary>
        Private kEY_POINTERField As String

        Public Property KEY_POINTER() As String
            Get
                Return Me.kEY_POINTERField
            End Get
            Set(ByVal Value As String)
                Me.kEY_POINTERField = Value
            End Set
        End Property


        ''' <summary>
        ''' Despite its name, CopyTo copies from txRespone into this instance. The argument must not
        ''' be Nothing, because the first assignment reads one of its fields. Only the general
        ''' fields, the members from INTRN_SEQ_NUM to AUTH_RESP_CODE, RECEIPT_XML and ERRORS are
        ''' taken; every balance, amount, DUP_ and key member keeps this instance's current value.
        ''' </summary>
        Public Sub CopyTo(ByVal txRespone As PaymentResponse)
            ' Assigning backing fields instead of properties copies the Specified flags exactly.
            ' For example, a source whose RESULT_CODESpecified is False yields a copy that still
            ' omits RESULT_CODE, where going through the setter would have forced it to True.
            Me.bATCH_TRACE_IDField = txRespone.bATCH_TRACE_IDField
            Me.tERMINATION_STATUSField = txRespone.tERMINATION_STATUSField
            Me.tERMINATION_STATUSFieldSpecified = txRespone.tERMINATION_STATUSFieldSpecified
            Me.rESULTField = txRespone.rESULTField
            Me.rESULT_CODEField = txRespone.rESULT_CODEField
            Me.rESULT_CODEFieldSpecified = txRespone.rESULT_CODEFieldSpecified
            Me.iNTRN_SEQ_NUMField = txRespone.iNTRN_SEQ_NUMField
            ' TROUTD has no flag, so only the integer itself is copied.
            Me.tROUTDField = txRespone.tROUTDField
            Me.aUTH_CODEField = txRespone.aUTH_CODEField
            Me.rESPONSE_TEXTField = txRespone.rESPONSE_TEXTField
            Me.rEFERENCEField = txRespone.rEFERENCEField
            Me.aVS_CODEField = txRespone.aVS_CODEField
            Me.cVV2_CODEField = txRespone.cVV2_CODEField
            Me.pAYMENT_MEDIAField = txRespone.pAYMENT_MEDIAField
            Me.tRANS_SEQ_NUMField = txRespone.tRANS_SEQ_NUMField
            Me.cMRCL_TYPEField = txRespone.cMRCL_TYPEField
            Me.cMRCL_FLAGField = txRespone.cMRCL_FLAGField
            Me.cOMMERCIAL_TYPEField = txRespone.cOMMERCIAL_TYPEField
            Me.tRANS_DATEField = txRespone.tRANS_DATEField
            Me.tRANS_TIMEField = txRespone.tRANS_TIMEField
            Me.aUTH_RESP_CODEField = txRespone.aUTH_RESP_CODEField
            ' RECEIPT_XML is copied out of declaration order, right after AUTH_RESP_CODE.
            Me.rECEIPT_XMLField = txRespone.rECEIPT_XMLField
            ' Clearing first makes the result replace this instance's errors rather than append to
            ' them; the existing list object is kept, so any reference to it obtained earlier
            ' through ERRORS sees the new contents.
            If Me.eRRORSField IsNot Nothing Then
                Me.eRRORSField.Clear()
            End If
            Dim element As String
            ' When the source has no list, this instance keeps its list, now empty, so it then
            ' serializes an empty ERRORS element rather than none.
            If txRespone.eRRORSField IsNot Nothing Then
                If Me.eRRORSField Is Nothing Then
                    ' A new list is created only when there are source errors to hold.
                    Me.eRRORSField = New System.Collections.ArrayList
                End If
                ' Entries are added one by one, so this instance never shares the source's
                ' ArrayList, and later changes to either list do not appear in the other. Each
                ' entry is converted to String by the loop variable's type.
                For Each element In txRespone.eRRORSField
                    Me.eRRORSField.Add(element)
                Next
            End If
        End Sub
#End Region

    End Class

End Namespace
