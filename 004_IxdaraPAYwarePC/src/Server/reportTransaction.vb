#Region "Report Transaction XSD"

Imports System.Xml

Namespace Server
    ''' <summary>
    ''' XmlSerializer maps this class to the TRANSACTION type. Value-type members (enums, Long,
    ''' Integer, Decimal) are paired with a ...Specified flag. The element is written only while
    ''' that flag is True, and each setter raises its flag, so a member never assigned is omitted
    ''' rather than sent as zero.
    ''' </summary>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="TRANSACTION"), _
     System.ComponentModel.DesignerCategory("code"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class ReportTransaction

        ''' <summary>
        ''' Holds the enum's default until COMMAND is assigned; cOMMANDFieldSpecified stays False
        ''' until then, so a new transaction carries no COMMAND element.
        ''' </summary>
        Private cOMMANDField As ReportCommand

        Private cOMMANDFieldSpecified As Boolean

        ''' <summary>
        ''' USER and PASSWORD are Strings with no flag: Nothing leaves the element out, while an
        ''' empty string writes an empty element such as &lt;USER /&gt;.
        ''' </summary>
        Private uSERField As String

        Private pASSWORDField As String

        ''' <summary>
        ''' CLIENT_ID reads as 0 both when it was never set and when it was set to 0; only
        ''' CLIENT_IDSpecified tells those two cases apart.
        ''' </summary>
        Private cLIENT_IDField As Long

        Private cLIENT_IDFieldSpecified As Boolean

        Private uSER_IDField As String

        Private uSER_PWField As String

        ''' <summary>
        ''' Paired with bATCH_SEQ_NUMFieldSpecified below and follows the same rule as CLIENT_ID:
        ''' assignment raises the flag, whatever the number.
        ''' </summary>
        Private bATCH_SEQ_NUMField As Integer

        Private bATCH_SEQ_NUMFieldSpecified As Boolean

        Private bATCH_TRACE_IDField As String

        Private rEQUEST_SEQ_NUMField As Long

        Private rEQUEST_SEQ_NUMFieldSpecified As Boolean

        ''' <summary>
        ''' The date and time bounds are plain Strings with no parsing or format checks in this
        ''' class, so whatever text is assigned is written exactly as given.
        ''' </summary>
        Private sTART_TRANS_TIMEField As String

        Private eND_TRANS_TIMEField As String

        Private sTART_TRANS_DATEField As String

        Private eND_TRANS_DATEField As String

        Private sTART_DATEField As String

        Private eND_DATEField As String

        Private aCCOUNTField As String

        Private sITEField As String

        Private tARGETField As String

        Private aCCT_NUMField As String

        Private iNVOICEField As String

        Private rEQUEST_COMMANDField As String

        ''' <summary>
        ''' Paired with eND_TRANS_AMOUNTFieldSpecified, so an amount that was never assigned is left
        ''' out rather than sent as 0.
        ''' </summary>
        Private eND_TRANS_AMOUNTField As Decimal

        Private eND_TRANS_AMOUNTFieldSpecified As Boolean

        Private tROUTDField As Integer

        Private tROUTDFieldSpecified As Boolean

        ''' <summary>
        ''' Its Specified flag, pIPELINE_STATUSFieldSpecified, is declared further down, after
        ''' rESERVED1Field.
        ''' </summary>
        Private pIPELINE_STATUSField As TransactionPipelineStatus

        ''' <summary>
        ''' Nested ReportResponse; Nothing until RESPONSE is assigned or a RESPONSE element is read.
        ''' </summary>
        Private rESPONSEField As ReportResponse

        Private fUNCTION_TYPEField As FunctionType

        Private rEPORT_DETAILField As String

        ''' <summary>
        ''' The only Specified flag the constructor raises; every other Specified flag in this class
        ''' starts False.
        ''' </summary>
        Private fUNCTION_TYPEFieldSpecified As Boolean

        Private rESERVED1Field As String

        Private pIPELINE_STATUSFieldSpecified As Boolean

        Private cURRENT_TRANSACTION_STATUSField As CurrentTransactionStatus

        ''' <summary>
        ''' Nothing until TRANSACTION_STATUS_CODE is assigned, and never filled from XML.
        ''' </summary>
        Private tRANSACTION_STATUS_CODEField() As TransactionStatusCode

        Private bATCH_STATUSField() As Ixdara.PAYwarePC.Connectors.BatchStatus

        ''' <summary>
        ''' The flag is raised here so every serialized transaction carries FUNCTION_TYPE, even when
        ''' nothing assigns it.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            ' Sets the backing flag directly instead of going through the FUNCTION_TYPE setter;
            ' clearing FUNCTION_TYPESpecified afterwards is what drops FUNCTION_TYPE from the XML.
            Me.fUNCTION_TYPEFieldSpecified = True
        End Sub

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FUNCTION_TYPE")> _
        Public Property FUNCTION_TYPE() As FunctionType
            Get
                ' The getter ignores the stored field and always returns REPORT. The serialized
                ' value is therefore REPORT whatever was assigned.
                Return FunctionType.REPORT
            End Get
            Set(ByVal value As FunctionType)
                Me.fUNCTION_TYPEField = value
                Me.fUNCTION_TYPESpecified = True
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FUNCTION_TYPESpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML; the serializer pairs it with
                ' FUNCTION_TYPE by name and writes FUNCTION_TYPE only while it is True.
                Return Me.fUNCTION_TYPEFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.fUNCTION_TYPEFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("COMMAND")> _
        Public Property COMMAND() As ReportCommand
            Get
                ' Returns the stored command even while COMMANDSpecified is False, so the value in
                ' memory and what gets serialized can differ.
                Return Me.cOMMANDField
            End Get
            Set(ByVal value As ReportCommand)
                Me.cOMMANDField = value
                ' Clearing COMMANDSpecified after this setter keeps the value in memory but drops
                ' the COMMAND element from the XML.
                Me.cOMMANDSpecified = True
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property COMMANDSpecified() As Boolean
            Get
                Return Me.cOMMANDFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Setting True without assigning COMMAND writes whatever cOMMANDField holds, which
                ' is the enum's default when COMMAND was never set.
                Me.cOMMANDFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("CLIENT_ID")> _
        Public Property CLIENT_ID() As Long
            Get
                Return Me.cLIENT_IDField
            End Get
            Set(ByVal value As Long)
                ' The flag tracks assignment, not the value. Assigning 0 still sends CLIENT_ID
                ' with 0.
                Me.cLIENT_IDField = value
                Me.cLIENT_IDSpecified = True
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CLIENT_IDSpecified() As Boolean
            Get
                Return Me.cLIENT_IDFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Setting False suppresses CLIENT_ID in the XML without changing the stored
                ' number.
                Me.cLIENT_IDFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("USER_ID")> _
        Public Property USER_ID() As String
            Get
                ' USER_ID and USER_PW are separate elements from USER and PASSWORD further down;
                ' each of the four strings is set and written on its own.
                Return Me.uSER_IDField
            End Get
            Set(ByVal Value As String)
                Me.uSER_IDField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("USER_PW")> _
        Public Property USER_PW() As String
            Get
                Return Me.uSER_PWField
            End Get
            Set(ByVal Value As String)
                Me.uSER_PWField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BATCH_SEQ_NUM")> _
        Public Property BATCH_SEQ_NUM() As Integer
            Get
                Return Me.bATCH_SEQ_NUMField
            End Get
            Set(ByVal Value As Integer)
                Me.bATCH_SEQ_NUMField = Value
                Me.bATCH_SEQ_NUMSpecified = True
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property BATCH_SEQ_NUMSpecified() As Boolean
            Get
                Return Me.bATCH_SEQ_NUMFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.bATCH_SEQ_NUMFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("BATCH_TRACE_ID")> _
        Public Property BATCH_TRACE_ID() As String
            Get
                ' Same String type as ReportResponse.BATCH_TRACE_ID, so a value can be copied
                ' between the two without conversion.
                Return Me.bATCH_TRACE_IDField
            End Get
            Set(ByVal Value As String)
                Me.bATCH_TRACE_IDField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("REQUEST_SEQ_NUM")> _
        Public Property REQUEST_SEQ_NUM() As Long
            Get
                ' Read back without checking REQUEST_SEQ_NUMSpecified, an unassigned sequence
                ' number looks the same as an assigned 0.
                Return Me.rEQUEST_SEQ_NUMField
            End Get
            Set(ByVal value As Long)
                Me.rEQUEST_SEQ_NUMField = value
                Me.rEQUEST_SEQ_NUMSpecified = True
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property REQUEST_SEQ_NUMSpecified() As Boolean
            Get
                Return Me.rEQUEST_SEQ_NUMFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.rEQUEST_SEQ_NUMFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("START_TRANS_TIME")> _
        Public Property START_TRANS_TIME() As String
            Get
                Return Me.sTART_TRANS_TIMEField
            End Get
            Set(ByVal Value As String)
                Me.sTART_TRANS_TIMEField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("END_TRANS_TIME")> _
        Public Property END_TRANS_TIME() As String
            Get
                Return Me.eND_TRANS_TIMEField
            End Get
            Set(ByVal Value As String)
                Me.eND_TRANS_TIMEField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("START_TRANS_DATE")> _
        Public Property START_TRANS_DATE() As String
            Get
                Return Me.sTART_TRANS_DATEField
            End Get
            Set(ByVal Value As String)
                Me.sTART_TRANS_DATEField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("END_TRANS_DATE")> _
        Public Property END_TRANS_DATE() As String
            Get
                Return Me.eND_TRANS_DATEField
            End Get
            Set(ByVal Value As String)
                Me.eND_TRANS_DATEField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("START_DATE")> _
        Public Property START_DATE() As String
            Get
                ' START_DATE and END_DATE are separate elements from START_TRANS_DATE and
                ' END_TRANS_DATE; setting one pair leaves the other pair Nothing and unsent.
                Return Me.sTART_DATEField
            End Get
            Set(ByVal Value As String)
                Me.sTART_DATEField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("END_DATE")> _
        Public Property END_DATE() As String
            Get
                Return Me.eND_DATEField
            End Get
            Set(ByVal Value As String)
                Me.eND_DATEField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("USER")> _
        Public Property USER() As String
            Get
                Return Me.uSERField
            End Get
            Set(ByVal Value As String)
                Me.uSERField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("PASSWORD")> _
        Public Property PASSWORD() As String
            Get
                Return Me.pASSWORDField
            End Get
            Set(ByVal Value As String)
                Me.pASSWORDField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ACCOUNT")> _
        Public Property ACCOUNT() As String
            Get
                Return Me.aCCOUNTField
            End Get
            Set(ByVal Value As String)
                Me.aCCOUNTField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("SITE")> _
        Public Property SITE() As String
            Get
                Return Me.sITEField
            End Get
            Set(ByVal value As String)
                Me.sITEField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("TARGET")> _
        Public Property TARGET() As String
            Get
                Return Me.tARGETField
            End Get
            Set(ByVal Value As String)
                Me.tARGETField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ACCT_NUM")> _
        Public Property ACCT_NUM() As String
            Get
                Return Me.aCCT_NUMField
            End Get
            Set(ByVal Value As String)
                Me.aCCT_NUMField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("INVOICE")> _
        Public Property INVOICE() As String
            Get
                Return Me.iNVOICEField
            End Get
            Set(ByVal Value As String)
                Me.iNVOICEField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("REQUEST_COMMAND")> _
        Public Property REQUEST_COMMAND() As String
            Get
                ' REQUEST_COMMAND is a free String, independent of the typed COMMAND property, and
                ' both can be sent in the same transaction.
                Return Me.rEQUEST_COMMANDField
            End Get
            Set(ByVal Value As String)
                Me.rEQUEST_COMMANDField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("REPORT_DETAIL")> _
        Public Property REPORT_DETAIL() As String
            Get
                ' Here REPORT_DETAIL is a single string, while ReportResponse uses the same
                ' element name for an array of ROW.
                Return Me.rEPORT_DETAILField
            End Get
            Set(ByVal Value As String)
                Me.rEPORT_DETAILField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("END_TRANS_AMOUNT")> _
        Public Property END_TRANS_AMOUNT() As Decimal
            Get
                ' The serializer writes Decimal with the invariant culture, so the separator is
                ' always a period whatever the machine's regional settings, e.g. 1234.56 never
                ' becomes 1234,56.
                Return Me.eND_TRANS_AMOUNTField
            End Get
            Set(ByVal Value As Decimal)
                ' The amount is written in plain decimal form with no scaling applied here, e.g.
                ' 12.5 goes out as 12.5.
                Me.eND_TRANS_AMOUNTField = Value
                Me.eND_TRANS_AMOUNTSpecified = True
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property END_TRANS_AMOUNTSpecified() As Boolean
            Get
                Return Me.eND_TRANS_AMOUNTFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                ' Clearing the flag keeps the amount in memory but leaves END_TRANS_AMOUNT out of
                ' the request.
                Me.eND_TRANS_AMOUNTFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("TROUTD")> _
        Public Property TROUTD() As Integer
            Get
                ' On deserialization, TROUTD text that is not a whole number makes reading fail,
                ' because this member is an Integer.
                Return Me.tROUTDField
            End Get
            Set(ByVal Value As Integer)
                ' TROUTD is an Integer here but a String on ReportResponse, so moving a value
                ' between the two needs a conversion.
                Me.tROUTDField = Value
                Me.tROUTDSpecified = True
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TROUTDSpecified() As Boolean
            Get
                Return Me.tROUTDFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                ' Setting False after an assignment drops TROUTD from the XML while the getter
                ' still returns the stored number.
                Me.tROUTDFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' RESPONSE and RESERVED_1 have neither a Specified flag nor an XmlElement attribute. Each
        ''' maps to an element named after the property and is omitted while Nothing.
        ''' </summary>
        Public Property RESPONSE() As ReportResponse
            Get
                ' The nested response is written as a child element named RESPONSE, with
                ' ReportResponse's own rules applied inside it, e.g. its Nothing strings are left
                ' out there too.
                Return rESPONSEField
            End Get
            Set(ByVal value As ReportResponse)
                rESPONSEField = value
            End Set
        End Property

        Public Property RESERVED_1() As String
            Get
                ' The element name comes from the property name RESERVED_1, not from the field
                ' name rESERVED1Field.
                Return rESERVED1Field
            End Get
            Set(ByVal value As String)
                rESERVED1Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property PIPELINE_STATUS() As TransactionPipelineStatus
            Get
                ' PIPELINE_STATUS has no XmlElement attribute, so its element name defaults to the
                ' property name. It is still written only while PIPELINE_STATUSSpecified is True.
                Return Me.pIPELINE_STATUSField
            End Get
            Set(ByVal Value As TransactionPipelineStatus)
                Me.pIPELINE_STATUSField = Value
                Me.pIPELINE_STATUSSpecified = True
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PIPELINE_STATUSSpecified() As Boolean
            Get
                ' The constructor does not raise this flag, so a new transaction omits
                ' PIPELINE_STATUS until it is assigned.
                Return Me.pIPELINE_STATUSFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.pIPELINE_STATUSFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' This member and the two arrays below are XmlIgnore. They are never written to or read
        ''' from XML and live only in memory with the transaction.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CURRENT_TRANSACTION_STATUS() As CurrentTransactionStatus
            Get
                ' Holds the enum's default until assigned; since it is XmlIgnore, deserializing a
                ' transaction leaves it at that default.
                Return Me.cURRENT_TRANSACTION_STATUSField
            End Get
            Set(ByVal Value As CurrentTransactionStatus)
                Me.cURRENT_TRANSACTION_STATUSField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TRANSACTION_STATUS_CODE() As TransactionStatusCode()
            Get
                ' Returns the stored array itself, so changing its elements changes what the
                ' transaction holds.
                Return Me.tRANSACTION_STATUS_CODEField
            End Get
            Set(ByVal Value As TransactionStatusCode())
                Me.tRANSACTION_STATUS_CODEField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property BATCH_STATUS() As Ixdara.PAYwarePC.Connectors.BatchStatus()
            Get
                ' Returns the stored array reference, which is Nothing until BATCH_STATUS is
                ' assigned.
                Return Me.bATCH_STATUSField
            End Get
            Set(ByVal Value As Ixdara.PAYwarePC.Connectors.BatchStatus())
                Me.bATCH_STATUSField = Value
            End Set
        End Property
    End Class
End Namespace
#End Region 'reportTransaction XSD 
