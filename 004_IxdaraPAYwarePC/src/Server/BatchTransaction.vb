' Describes, for XmlSerializer, one batch message whose XML type is named TRANSACTION, and holds
' its values between serialization and the calling code. Each public property simply wraps a
' private field, with one exception: the FUNCTION_TYPE getter returns a fixed value. Most
' value-typed elements are paired with a Boolean property named after them plus Specified. The
' serializer reads that flag to decide whether to write the element, and sets it when it reads the
' element back. Assigning a value through its property always raises the flag, so to suppress an
' element, clear the flag after the last assignment, not before.
Imports Ixdara.PAYware.BussinessEntities.BEIdleProcess
Imports Ixdara.PAYware.BussinessEntities
Imports Ixdara.PAYwarePC.Messages
Imports System.Windows.Forms

Namespace Server

    ''' <summary>
    ''' XmlType gives the type the XML name TRANSACTION rather than the class name, so schemas and
    ''' other code that read this XML must use that name. Serializable lets runtime serializers copy
    ''' every private field, including each Specified flag and the password. DebuggerStepThrough
    ''' makes the debugger step over these accessors.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="TRANSACTION"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42"), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class BatchTransaction

        ''' <summary>
        ''' Each value-typed field with a flag works as a pair, and the flag, not the value, decides
        ''' whether the element is written. A fresh object holds COMMAND at its enum's zero value
        ''' with the flag False, so no COMMAND element appears until something is assigned.
        ''' </summary>
        Private cOMMANDField As BatchCommand
        Private cOMMANDFieldSpecified As Boolean
        Private pAYMENT_TYPEField As PaymentType
        Private pAYMENT_TYPEFieldSpecified As Boolean
        Private cLIENT_IDField As Long
        Private cLIENT_IDFieldSpecified As Boolean
        ''' <summary>
        ''' String fields have no flag. The serializer leaves out a string element whose value is
        ''' Nothing and writes an empty element for an empty string, so Nothing is the only way to
        ''' omit one.
        ''' </summary>
        Private uSER_IDField As String
        ''' <summary>
        ''' The password is kept as ordinary text, and this class passes it to the serializer
        ''' unchanged beside USER_ID.
        ''' </summary>
        Private uSER_PWField As String
        Private bATCH_NUMField As Integer
        Private bATCH_NUMFieldSpecified As Boolean
        Private bATCH_SEQ_NUMField As Integer
        Private bATCH_SEQ_NUMFieldSpecified As Boolean
        ''' <summary>
        ''' The trace id is free text with no flag; it is omitted only while Nothing.
        ''' </summary>
        Private bATCH_TRACE_IDField As String
        Private rEQUEST_SEQ_NUMField As Integer
        Private rEQUEST_SEQ_NUMFieldSpecified As Boolean
        ''' <summary>
        ''' The start, end and batch date and time fields are strings. Nothing here parses them or
        ''' checks that a start comes before its end, so the caller must produce whatever format the
        ''' receiving side expects.
        ''' </summary>
        Private sTART_TRANS_TIMEField As String
        Private eND_TRANS_TIMEField As String
        Private sTART_TRANS_DATEField As String
        Private eND_TRANS_DATEField As String
        Private sTART_DATEField As String
        Private eND_DATEField As String
        Private eND_BATCH_DATEField As String
        Private eND_BATCH_TIMEField As String
        ''' <summary>
        ''' Decimal amounts are written by the serializer in culture-invariant form. For example,
        ''' 12.5 appears as 12.5 even on a machine whose locale uses a comma as the decimal
        ''' separator.
        ''' </summary>
        Private bT_NET_AMOUNTField As Decimal
        Private bT_NET_AMOUNTFieldSpecified As Boolean
        Private tOT_NUM_ITEMSField As Integer
        Private tOT_NUM_ITEMSFieldSpecified As Boolean
        Private tOT_CRDT_SALE_CNTField As Integer
        Private tOT_CRDT_SALE_CNTFieldSpecified As Boolean
        Private tOT_CRDT_SALE_AMTField As Decimal
        Private tOT_CRDT_SALE_AMTFieldSpecified As Boolean
        Private tOT_CRDT_RTNS_CNTField As Integer
        Private tOT_CRDT_RTNS_CNTFieldSpecified As Boolean
        Private tOT_CRDT_RTNS_AMTField As Decimal
        Private tOT_CRDT_RTNS_AMTFieldSpecified As Boolean
        Private tOT_DBT_SALE_CNTField As Integer
        Private tOT_DBT_SALE_CNTFieldSpecified As Boolean
        Private tOT_DBT_SALE_AMTField As Decimal
        Private tOT_DBT_SALE_AMTFieldSpecified As Boolean
        Private tOT_DBT_RTNS_CNTField As Integer
        Private tOT_DBT_RTNS_CNTFieldSpecified As Boolean
        Private tOT_DBT_RTNS_AMTField As Decimal
        Private tOT_DBT_RTNS_AMTFieldSpecified As Boolean
        Private aCH_EFF_DATEField As String
        ''' <summary>
        ''' MANAGE_TYPE, unlike the other typed elements, has no Specified companion, so whether it
        ''' appears depends only on the serializer's default rules for its type.
        ''' </summary>
        Private mANAGE_TYPEField As Ixdara.PAYwarePC.Connectors.ManageType
        Private sOURCEField As String
        Private tROUTDField As Integer
        Private tROUTDFieldSpecified As Boolean
        ''' <summary>
        ''' RESPONSE is held as a single BatchResponse object, and its inner layout comes from that
        ''' type's own serialization attributes.
        ''' </summary>
        Private rESPONSEField As BatchResponse
        ''' <summary>
        ''' The setter stores this field, but the FUNCTION_TYPE getter returns a constant instead of
        ''' reading it; only the matching flag affects the output.
        ''' </summary>
        Private fUNCTION_TYPEField As FunctionType
        Private fUNCTION_TYPEFieldSpecified As Boolean
        ''' <summary>
        ''' FORCE through MODIFIER are free-form strings with no flags and no element attribute, so
        ''' each is written under its property name when it is not Nothing.
        ''' </summary>
        Private fORCEField As String
        Private tYPEField As String
        Private qUEUE_TYPEField As String
        Private eXCLUDE_CODEField As String
        Private sQL_STMNTField As String
        Private fILTER_BY_PYMT_TYPEField As String
        Private mODIFIERField As String

        ''' <summary>
        ''' Raises the FUNCTION_TYPE flag at construction, so even an otherwise empty object writes
        ''' a FUNCTION_TYPE element. Every other flag starts False.
        ''' </summary>
        Public Sub New()
            fUNCTION_TYPEFieldSpecified = True
        End Sub

        ''' <summary>
        ''' TYPE, QUEUE_TYPE, EXCLUDE_CODE, SQL_STMNT and FILTER_BY_PYMT_TYPE carry no attributes.
        ''' Each maps to an element named after its property and is skipped while it holds Nothing.
        ''' </summary>
        Public Property TYPE() As String
            Get
                Return tYPEField
            End Get
            Set(ByVal value As String)
                tYPEField = value
            End Set
        End Property
        Public Property QUEUE_TYPE() As String
            Get
                Return qUEUE_TYPEField
            End Get
            Set(ByVal value As String)
                qUEUE_TYPEField = value
            End Set
        End Property
        Public Property EXCLUDE_CODE() As String
            Get
                Return eXCLUDE_CODEField
            End Get
            Set(ByVal value As String)
                eXCLUDE_CODEField = value
            End Set
        End Property
        ''' <summary>
        ''' The statement text is stored and serialized exactly as assigned; this class neither
        ''' inspects nor runs it.
        ''' </summary>
        Public Property SQL_STMNT() As String
            Get
                Return sQL_STMNTField
            End Get
            Set(ByVal value As String)
                sQL_STMNTField = value
            End Set
        End Property
        Public Property FILTER_BY_PYMT_TYPE() As String
            Get
                Return fILTER_BY_PYMT_TYPEField
            End Get
            Set(ByVal value As String)
                fILTER_BY_PYMT_TYPEField = value
            End Set
        End Property

        ''' <summary>
        ''' FUNCTION_TYPE is the only property whose getter ignores its backing field, which decides
        ''' what the serializer writes for this element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FUNCTION_TYPE")> _
        Public Property FUNCTION_TYPE() As FunctionType
            Get
                ' This always returns BATCH, whatever was last assigned. The written element
                ' therefore always reads BATCH. Reading the property after deserialization also
                ' gives BATCH, even if the incoming XML held another value.
                Return FunctionType.BATCH
            End Get
            Set(ByVal value As FunctionType)
                ' The incoming value is kept and the flag raised, but the getter above never uses
                ' the kept value.
                fUNCTION_TYPEField = value
                fUNCTION_TYPEFieldSpecified = True
            End Set
        End Property

        ''' <summary>
        ''' Setting this flag to False is the only way to drop FUNCTION_TYPE from the output,
        ''' because both the constructor and the FUNCTION_TYPE setter set it to True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FUNCTION_TYPESpecified() As Boolean
            Get
                Return fUNCTION_TYPEFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                fUNCTION_TYPEFieldSpecified = value
            End Set
        End Property
        ''' <summary>
        ''' FORCE is stored as text. No values are enforced here, so any string, including an empty
        ''' one, is written as given.
        ''' </summary>
        Public Property FORCE() As String
            Get
                Return fORCEField
            End Get
            Set(ByVal value As String)
                fORCEField = value
            End Set
        End Property

        ''' <summary>
        ''' MODIFIER follows the same plain-string rule: it is omitted only while Nothing.
        ''' </summary>
        Public Property MODIFIER() As String
            Get
                Return mODIFIERField
            End Get
            Set(ByVal value As String)
                mODIFIERField = value
            End Set
        End Property

        ''' <summary>
        ''' COMMAND is the first of the value-typed elements that use the paired-flag pattern
        ''' repeated through TROUTD.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("COMMAND")> _
        Public Property COMMAND() As BatchCommand
            Get
                Return cOMMANDField
            End Get
            Set(ByVal value As BatchCommand)
                cOMMANDField = value
                ' Raising the flag in the setter means an explicit assignment is written even when
                ' it equals the default. For example, COMMAND set to its enum's zero value
                ' produces an element, while an object where COMMAND was never set writes none.
                cOMMANDFieldSpecified = True
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer still finds it by name to
        ''' decide whether COMMAND is written, and sets it when a COMMAND element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property COMMANDSpecified() As Boolean
            Get
                Return cOMMANDFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                cOMMANDFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' PAYMENT_TYPE uses the same pattern. An unassigned payment type is not written, rather
        ''' than being sent as the enum's zero value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PAYMENT_TYPE")> _
        Public Property PAYMENT_TYPE() As PaymentType
            Get
                Return pAYMENT_TYPEField
            End Get
            Set(ByVal value As PaymentType)
                pAYMENT_TYPEField = value
                pAYMENT_TYPEFieldSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PAYMENT_TYPESpecified() As Boolean
            Get
                Return pAYMENT_TYPEFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                pAYMENT_TYPEFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' CLIENT_ID is a 64-bit Long, so identifiers beyond the Integer range are kept and written
        ''' in full.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("CLIENT_ID")> _
        Public Property CLIENT_ID() As Long
            Get
                Return cLIENT_IDField
            End Get
            Set(ByVal value As Long)
                cLIENT_IDField = value
                cLIENT_IDFieldSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CLIENT_IDSpecified() As Boolean
            Get
                Return cLIENT_IDFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                cLIENT_IDFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' USER_ID has no flag; when it is left as Nothing, no USER_ID element is written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("USER_ID")> _
        Public Property USER_ID() As String
            Get
                Return uSER_IDField
            End Get
            Set(ByVal value As String)
                uSER_IDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("USER_PW")> _
        Public Property USER_PW() As String
            Get
                Return uSER_PWField
            End Get
            Set(ByVal value As String)
                uSER_PWField = value
            End Set
        End Property

        ''' <summary>
        ''' The batch number is an Integer. Whether it is written depends on BATCH_NUMSpecified, not
        ''' on whether the number is zero.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("BATCH_NUM")> _
        Public Property BATCH_NUM() As Integer
            Get
                Return bATCH_NUMField
            End Get
            Set(ByVal value As Integer)
                bATCH_NUMField = value
                ' For example, setting BATCH_NUM to 0 raises the flag and writes a BATCH_NUM
                ' element containing 0. Setting BATCH_NUMSpecified to False afterwards removes the
                ' element, while the field still holds 0.
                bATCH_NUMFieldSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property BATCH_NUMSpecified() As Boolean
            Get
                Return bATCH_NUMFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                bATCH_NUMFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Call order matters here. Clearing BATCH_SEQ_NUMSpecified and then assigning
        ''' BATCH_SEQ_NUM turns the flag back on, so the element is written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("BATCH_SEQ_NUM")> _
        Public Property BATCH_SEQ_NUM() As Integer
            Get
                Return bATCH_SEQ_NUMField
            End Get
            Set(ByVal value As Integer)
                bATCH_SEQ_NUMField = value
                bATCH_SEQ_NUMFieldSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property BATCH_SEQ_NUMSpecified() As Boolean
            Get
                Return bATCH_SEQ_NUMFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                bATCH_SEQ_NUMFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The trace id is a string and so carries no flag, unlike the numeric batch fields around
        ''' it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("BATCH_TRACE_ID")> _
        Public Property BATCH_TRACE_ID() As String
            Get
                Return bATCH_TRACE_IDField
            End Get
            Set(ByVal value As String)
                bATCH_TRACE_IDField = value
            End Set
        End Property

        ''' <summary>
        ''' After deserialization, REQUEST_SEQ_NUMSpecified tells an absent element apart from one
        ''' that really held 0, since both leave the property at 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("REQUEST_SEQ_NUM")> _
        Public Property REQUEST_SEQ_NUM() As Integer
            Get
                Return rEQUEST_SEQ_NUMField
            End Get
            Set(ByVal value As Integer)
                rEQUEST_SEQ_NUMField = value
                rEQUEST_SEQ_NUMFieldSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property REQUEST_SEQ_NUMSpecified() As Boolean
            Get
                Return rEQUEST_SEQ_NUMFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                rEQUEST_SEQ_NUMFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' START_TRANS_TIME and the other date and time properties through END_BATCH_TIME accept
        ''' any text, including Nothing, and nothing parses them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("START_TRANS_TIME")> _
        Public Property START_TRANS_TIME() As String
            Get
                Return sTART_TRANS_TIMEField
            End Get
            Set(ByVal value As String)
                sTART_TRANS_TIMEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("END_TRANS_TIME")> _
        Public Property END_TRANS_TIME() As String
            Get
                Return eND_TRANS_TIMEField
            End Get
            Set(ByVal value As String)
                eND_TRANS_TIMEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("START_TRANS_DATE")> _
        Public Property START_TRANS_DATE() As String
            Get
                Return sTART_TRANS_DATEField
            End Get
            Set(ByVal value As String)
                sTART_TRANS_DATEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("END_TRANS_DATE")> _
        Public Property END_TRANS_DATE() As String
            Get
                Return eND_TRANS_DATEField
            End Get
            Set(ByVal value As String)
                eND_TRANS_DATEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("START_DATE")> _
        Public Property START_DATE() As String
            Get
                Return sTART_DATEField
            End Get
            Set(ByVal value As String)
                sTART_DATEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("END_DATE")> _
        Public Property END_DATE() As String
            Get
                Return eND_DATEField
            End Get
            Set(ByVal value As String)
                eND_DATEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("END_BATCH_DATE")> _
        Public Property END_BATCH_DATE() As String
            Get
                Return eND_BATCH_DATEField
            End Get
            Set(ByVal value As String)
                eND_BATCH_DATEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("END_BATCH_TIME")> _
        Public Property END_BATCH_TIME() As String
            Get
                Return eND_BATCH_TIMEField
            End Get
            Set(ByVal value As String)
                eND_BATCH_TIMEField = value
            End Set
        End Property

        ''' <summary>
        ''' BT_NET_AMOUNT is stored on its own. Nothing here derives it from the credit and debit
        ''' totals or checks it against them, so sales of 100.00 less returns of 20.00 do not set it
        ''' to 80.00; the caller must assign it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("BT_NET_AMOUNT")> _
        Public Property BT_NET_AMOUNT() As Decimal
            Get
                Return bT_NET_AMOUNTField
            End Get
            Set(ByVal value As Decimal)
                bT_NET_AMOUNTField = value
                bT_NET_AMOUNTFieldSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property BT_NET_AMOUNTSpecified() As Boolean
            Get
                Return bT_NET_AMOUNTFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                bT_NET_AMOUNTFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' TOT_NUM_ITEMS is likewise independent of the four count properties below, and the setter
        ''' accepts any Integer, including negative values.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("TOT_NUM_ITEMS")> _
        Public Property TOT_NUM_ITEMS() As Integer
            Get
                Return tOT_NUM_ITEMSField
            End Get
            Set(ByVal value As Integer)
                tOT_NUM_ITEMSField = value
                tOT_NUM_ITEMSFieldSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TOT_NUM_ITEMSSpecified() As Boolean
            Get
                Return tOT_NUM_ITEMSFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                tOT_NUM_ITEMSFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Credit totals come in count and amount pairs, each with its own flag. If only the count
        ''' is assigned, the count is written and the amount is left out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("TOT_CRDT_SALE_CNT")> _
        Public Property TOT_CRDT_SALE_CNT() As Integer
            Get
                Return tOT_CRDT_SALE_CNTField
            End Get
            Set(ByVal value As Integer)
                tOT_CRDT_SALE_CNTField = value
                tOT_CRDT_SALE_CNTFieldSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TOT_CRDT_SALE_CNTSpecified() As Boolean
            Get
                Return tOT_CRDT_SALE_CNTFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                tOT_CRDT_SALE_CNTFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The credit sale amount is a Decimal, set apart from its count. Nothing checks that a
        ''' zero count goes with a zero amount.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("TOT_CRDT_SALE_AMT")> _
        Public Property TOT_CRDT_SALE_AMT() As Decimal
            Get
                Return tOT_CRDT_SALE_AMTField
            End Get
            Set(ByVal value As Decimal)
                tOT_CRDT_SALE_AMTField = value
                tOT_CRDT_SALE_AMTFieldSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TOT_CRDT_SALE_AMTSpecified() As Boolean
            Get
                Return tOT_CRDT_SALE_AMTFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                tOT_CRDT_SALE_AMTFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("TOT_CRDT_RTNS_CNT")> _
        Public Property TOT_CRDT_RTNS_CNT() As Integer
            Get
                Return tOT_CRDT_RTNS_CNTField
            End Get
            Set(ByVal value As Integer)
                tOT_CRDT_RTNS_CNTField = value
                tOT_CRDT_RTNS_CNTFieldSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TOT_CRDT_RTNS_CNTSpecified() As Boolean
            Get
                Return tOT_CRDT_RTNS_CNTFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                tOT_CRDT_RTNS_CNTFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The credit return amount is stored as assigned; the sign is not checked here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("TOT_CRDT_RTNS_AMT")> _
        Public Property TOT_CRDT_RTNS_AMT() As Decimal
            Get
                Return tOT_CRDT_RTNS_AMTField
            End Get
            Set(ByVal value As Decimal)
                tOT_CRDT_RTNS_AMTField = value
                tOT_CRDT_RTNS_AMTFieldSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TOT_CRDT_RTNS_AMTSpecified() As Boolean
            Get
                Return tOT_CRDT_RTNS_AMTFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                tOT_CRDT_RTNS_AMTFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("TOT_DBT_SALE_CNT")> _
        Public Property TOT_DBT_SALE_CNT() As Integer
            Get
                Return tOT_DBT_SALE_CNTField
            End Get
            Set(ByVal value As Integer)
                tOT_DBT_SALE_CNTField = value
                tOT_DBT_SALE_CNTFieldSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TOT_DBT_SALE_CNTSpecified() As Boolean
            Get
                Return tOT_DBT_SALE_CNTFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                tOT_DBT_SALE_CNTFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("TOT_DBT_SALE_AMT")> _
        Public Property TOT_DBT_SALE_AMT() As Decimal
            Get
                Return tOT_DBT_SALE_AMTField
            End Get
            Set(ByVal value As Decimal)
                tOT_DBT_SALE_AMTField = value
                tOT_DBT_SALE_AMTFieldSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TOT_DBT_SALE_AMTSpecified() As Boolean
            Get
                Return tOT_DBT_SALE_AMTFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                tOT_DBT_SALE_AMTFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Debit totals repeat the credit pattern. When reading a deserialized object, check each
        ''' matching Specified flag to tell a missing total from a real zero.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("TOT_DBT_RTNS_CNT")> _
        Public Property TOT_DBT_RTNS_CNT() As Integer
            Get
                Return tOT_DBT_RTNS_CNTField
            End Get
            Set(ByVal value As Integer)
                tOT_DBT_RTNS_CNTField = value
                tOT_DBT_RTNS_CNTFieldSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TOT_DBT_RTNS_CNTSpecified() As Boolean
            Get
                Return tOT_DBT_RTNS_CNTFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                tOT_DBT_RTNS_CNTFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("TOT_DBT_RTNS_AMT")> _
        Public Property TOT_DBT_RTNS_AMT() As Decimal
            Get
                Return tOT_DBT_RTNS_AMTField
            End Get
            Set(ByVal value As Decimal)
                tOT_DBT_RTNS_AMTField = value
                tOT_DBT_RTNS_AMTFieldSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TOT_DBT_RTNS_AMTSpecified() As Boolean
            Get
                Return tOT_DBT_RTNS_AMTFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                tOT_DBT_RTNS_AMTFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The ACH effective date is plain text with no flag and no format check.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ACH_EFF_DATE")> _
        Public Property ACH_EFF_DATE() As String
            Get
                Return aCH_EFF_DATEField
            End Get
            Set(ByVal value As String)
                aCH_EFF_DATEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("MANAGE_TYPE")> _
        Public Property MANAGE_TYPE() As Ixdara.PAYwarePC.Connectors.ManageType
            Get
                Return mANAGE_TYPEField
            End Get
            Set(ByVal value As Ixdara.PAYwarePC.Connectors.ManageType)
                mANAGE_TYPEField = value
            End Set
        End Property

        ''' <summary>
        ''' SOURCE is free text, written when it is not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SOURCE")> _
        Public Property SOURCE() As String
            Get
                Return sOURCEField
            End Get
            Set(ByVal value As String)
                sOURCEField = value
            End Set
        End Property

        ''' <summary>
        ''' TROUTD uses a paired flag. If it is left unset, the flag stays False and the element is
        ''' skipped, even though the property reads 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("TROUTD")> _
        Public Property TROUTD() As Integer
            Get
                Return tROUTDField
            End Get
            Set(ByVal value As Integer)
                tROUTDField = value
                tROUTDFieldSpecified = True
            End Set
        End Property

        ''' <summary>
        ''' Like the other flags, this one is set by the TROUTD setter and by the serializer when a
        ''' TROUTD element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TROUTDSpecified() As Boolean
            Get
                Return tROUTDFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                tROUTDFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' RESPONSE has no element attribute, so its element takes the property name, and no flag
        ''' controls whether it appears.
        ''' </summary>
        Public Property RESPONSE() As BatchResponse
            Get
                Return rESPONSEField
            End Get
            Set(ByVal value As BatchResponse)
                rESPONSEField = value
            End Set
        End Property
    End Class

End Namespace
