' Holds a batch settlement response as plain objects that XmlSerializer fills from XML, or writes
' back to XML, under a top element type named RESPONSE. BatchResponse is the root. It carries
' batch-level totals and status as scalar properties, an optional SETTLE_DETAIL with four parallel
' arrays of per-category result elements, a wrapped list of SETTLE_EXCEPTION_DETAIL entries, and a
' bare repeated list of SETTLE_TRANS records that reuse part of the same shape. Each category
' element holds its own wrapped list of EXCEPTION_DETAIL_ELEMENT text nodes. No property validates
' or converts anything, so callers parse the string-typed numbers themselves and must set each
' Specified flag together with its value before serializing.
Option Explicit On
Option Strict On

Imports System
Imports System.Xml.Serialization
Imports Ixdara.SVCS.BusinessEntities

Namespace Server
''' <summary>
''' The XmlType name RESPONSE, not the class name, names this type in XML. With no XmlRoot
''' attribute, XmlSerializer also uses that name for the root element, so a document rooted at
''' RESPONSE maps onto this class. Serializable lets the private fields take part in runtime
''' serialization as well. DebuggerStepThrough makes the debugger step over every accessor below.
''' </summary>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="RESPONSE")>  _
Public Class BatchResponse
    
    ''' <summary>
    ''' Each property below reads or writes exactly one of these fields with no copy and no check.
    ''' An array assigned through a setter is therefore the same instance later returned by the
    ''' getter, and changes made through either reference are seen by both.
    ''' </summary>
    Private sETTLED_DETAILSField As SETTLED_DETAILS
    
    Private tERMINATION_STATUSField As ResponseTerminationStatus
    
    Private rESULT_CODEField As TransactionStatusCode
    
    ''' <summary>
    ''' Being an Integer rather than a String, this value is always written, as 0 when never set.
    ''' Non-numeric text in the input makes deserialization fail instead of being kept.
    ''' </summary>
    Private iNTRN_SEQ_NUMField As Integer
    
    Private rESULTField As String
    
    Private sETTLE_EXCEPTION_DETAILSField() As SETTLE_EXCEPTION_DETAIL
    
    Private sETTLE_DETAILField As SETTLE_DETAIL
    
    ''' <summary>
    ''' From here the backing fields use an underscore prefix instead of the Field suffix. Only the
    ''' field name differs: XML names come from the properties, so renaming a field changes no XML.
    ''' </summary>
    Private _PY_RESP_CODE As String
    
    Private _BT_OPEN_DATE_TIME As String
    
    Private _BT_TRANS_COUNT As String
    
    Private _BATCH_BALANCE As String
    
    Private _RESPONSE_TEXT As String
    
    Private _BT_CLOSE_DATE_TIME As String
    
    Private _BATCH_NUM As String
    
    Private sETTLEMENT_CODEField As String
    
    Private sALES_COUNTField As String
    
    Private sALES_AMOUNTField As String
    
    Private rETURNS_COUNTField As String
    
    Private rETURNS_AMOUNTField As String
    
    Private sALE_COUNTField As String
    
    Private sALE_AMOUNTField As String
    
    Private rETURN_COUNTField As String
    
    Private rETURN_AMOUNTField As String
    
    Private bATCH_CONTROL_NUMField As String
    
    Private qUEUE_DETAILField As String
    
    Private eXCEPTIONField As String
    
    Private eXCEPTION_DETAILField As String
    
    Private bATCH_AMOUNT_HOSTField As String
    
    Private bATCH_SEQ_NUM_HOSTField As String
    
    Private bATCH_COUNT_HOSTField As String
    
    Private bATCH_TOTALField As String
    
    Private bATCH_COUNTField As String
    
    Private bATCH_SEQ_NUMField As String
    
    ''' <summary>
    ''' A Decimal can never be Nothing, so the companion flag below is the only way to tell an
    ''' absent total from a real 0.
    ''' </summary>
    Private tOT_GIFT_AMTField As Decimal
    
    Private tOT_GIFT_AMTFieldSpecified As Boolean
    
    ''' <summary>
    ''' This String also has a flag, even though Nothing could already mark absence. As a result the
    ''' element is left out whenever the flag is False, even if text was assigned.
    ''' </summary>
    Private tOT_GIFT_CNTField As String
    
    Private tOT_GIFT_CNTFieldSpecified As Boolean
    
    Private sETTLE_TRANSField() As SETTLE_TRANS
    
    ''' <summary>
    ''' Form Unqualified means the child element is written and matched by local name without
    ''' namespace qualification. The same applies to every member in this file that carries this
    ''' setting.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property SETTLED_DETAILS() As SETTLED_DETAILS
        Get
            Return Me.sETTLED_DETAILSField
        End Get
        Set
            Me.sETTLED_DETAILSField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This enum comes from the BusinessEntities namespace. As a value type with no Specified flag,
    ''' it is always written. Input text that matches none of its serialized names makes
    ''' deserialization throw rather than leave a default.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property TERMINATION_STATUS() As ResponseTerminationStatus
        Get
            Return Me.tERMINATION_STATUSField
        End Get
        Set
            Me.tERMINATION_STATUSField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlElement on an array means there is no wrapper element. Each entry is its own SETTLE_TRANS
    ''' element directly under the root, so three sibling SETTLE_TRANS elements read into a
    ''' three-item array in document order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property SETTLE_TRANS() As SETTLE_TRANS()
        Get
            Return Me.sETTLE_TRANSField
        End Get
        Set
            Me.sETTLE_TRANSField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The coded result at batch level is an enum and rejects unknown codes. The per-category
    ''' elements further down keep their RESULT_CODE as plain text instead.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESULT_CODE() As TransactionStatusCode
        Get
            Return Me.rESULT_CODEField
        End Get
        Set
            Me.rESULT_CODEField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property INTRN_SEQ_NUM() As Integer
        Get
            Return Me.iNTRN_SEQ_NUMField
        End Get
        Set
            Me.iNTRN_SEQ_NUMField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This is free text kept beside the coded RESULT_CODE; nothing here keeps the two consistent.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESULT() As String
        Get
            Return Me.rESULTField
        End Get
        Set
            Me.rESULTField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Unlike SETTLE_TRANS, this list has a wrapper element. A SETTLE_EXCEPTION_DETAILS element
    ''' holding two SETTLE_EXCEPTION_DETAIL children reads into a two-item array, and children with
    ''' any other name are not taken as items. With IsNullable False, a Nothing entry gets no
    ''' xsi:nil placeholder when written.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("SETTLE_EXCEPTION_DETAIL", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
    Public Property SETTLE_EXCEPTION_DETAILS() As SETTLE_EXCEPTION_DETAIL()
        Get
            Return Me.sETTLE_EXCEPTION_DETAILSField
        End Get
        Set
            Me.sETTLE_EXCEPTION_DETAILSField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This is a single nested object, not a list. When the element is absent from the input the
    ''' property stays Nothing, so callers must check it before reaching into its four arrays. When
    ''' it is Nothing on output, no SETTLE_DETAIL element is written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property SETTLE_DETAIL() As SETTLE_DETAIL
        Get
            Return Me.sETTLE_DETAILField
        End Get
        Set
            Me.sETTLE_DETAILField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property PY_RESP_CODE() As String
        Get
            Return Me._PY_RESP_CODE
        End Get
        Set
            Me._PY_RESP_CODE = value
        End Set
    End Property
    
    ''' <summary>
    ''' Open and close times are kept as the raw text received. Nothing here parses them, so any
    ''' date handling and its format assumptions belong to the caller.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BT_OPEN_DATE_TIME() As String
        Get
            Return Me._BT_OPEN_DATE_TIME
        End Get
        Set
            Me._BT_OPEN_DATE_TIME = value
        End Set
    End Property
    
    ''' <summary>
    ''' Counts and balances like this one are Strings. Text such as 0012 round-trips unchanged, but
    ''' any arithmetic needs an explicit parse, which can fail on empty or malformed text.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BT_TRANS_COUNT() As String
        Get
            Return Me._BT_TRANS_COUNT
        End Get
        Set
            Me._BT_TRANS_COUNT = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BATCH_BALANCE() As String
        Get
            Return Me._BATCH_BALANCE
        End Get
        Set
            Me._BATCH_BALANCE = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESPONSE_TEXT() As String
        Get
            Return Me._RESPONSE_TEXT
        End Get
        Set
            Me._RESPONSE_TEXT = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BT_CLOSE_DATE_TIME() As String
        Get
            Return Me._BT_CLOSE_DATE_TIME
        End Get
        Set
            Me._BT_CLOSE_DATE_TIME = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BATCH_NUM() As String
        Get
            Return Me._BATCH_NUM
        End Get
        Set
            Me._BATCH_NUM = value
        End Set
    End Property
    
    ''' <summary>
    ''' From here on, properties carry no XmlElement attribute. XmlSerializer still maps each public
    ''' read-write property to a child element named exactly after the property, only with the
    ''' default form instead of the explicit Unqualified one.
    ''' </summary>
    Public Property SETTLEMENT_CODE() As String
        Get
            Return Me.sETTLEMENT_CODEField
        End Get
        Set
            Me.sETTLEMENT_CODEField = value
        End Set
    End Property
    
    ''' <summary>
    ''' SALES_COUNT and SALE_COUNT, and likewise the AMOUNT and RETURNS/RETURN pairs, are distinct
    ''' elements. XML matches names exactly, so an input using one spelling fills only that property
    ''' and leaves its twin Nothing.
    ''' </summary>
    Public Property SALES_COUNT() As String
        Get
            Return Me.sALES_COUNTField
        End Get
        Set
            Me.sALES_COUNTField = value
        End Set
    End Property
    
    Public Property SALES_AMOUNT() As String
        Get
            Return Me.sALES_AMOUNTField
        End Get
        Set
            Me.sALES_AMOUNTField = value
        End Set
    End Property
    
    Public Property RETURNS_COUNT() As String
        Get
            Return Me.rETURNS_COUNTField
        End Get
        Set
            Me.rETURNS_COUNTField = value
        End Set
    End Property
    
    Public Property RETURNS_AMOUNT() As String
        Get
            Return Me.rETURNS_AMOUNTField
        End Get
        Set
            Me.rETURNS_AMOUNTField = value
        End Set
    End Property
    
    Public Property SALE_COUNT() As String
        Get
            Return Me.sALE_COUNTField
        End Get
        Set
            Me.sALE_COUNTField = value
        End Set
    End Property
    
    Public Property SALE_AMOUNT() As String
        Get
            Return Me.sALE_AMOUNTField
        End Get
        Set
            Me.sALE_AMOUNTField = value
        End Set
    End Property
    
    Public Property RETURN_COUNT() As String
        Get
            Return Me.rETURN_COUNTField
        End Get
        Set
            Me.rETURN_COUNTField = value
        End Set
    End Property
    
    Public Property RETURN_AMOUNT() As String
        Get
            Return Me.rETURN_AMOUNTField
        End Get
        Set
            Me.rETURN_AMOUNTField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Every member in this run is a String, so values stay exactly as received and an absent
    ''' element simply leaves the property Nothing.
    ''' </summary>
    Public Property BATCH_CONTROL_NUM() As String
        Get
            Return Me.bATCH_CONTROL_NUMField
        End Get
        Set
            Me.bATCH_CONTROL_NUMField = value
        End Set
    End Property
    
    Public Property QUEUE_DETAIL() As String
        Get
            Return Me.qUEUE_DETAILField
        End Get
        Set
            Me.qUEUE_DETAILField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Here EXCEPTION is a single text element, unlike the SETTLE_EXCEPTION_DETAILS list above.
    ''' </summary>
    Public Property EXCEPTION() As String
        Get
            Return Me.eXCEPTIONField
        End Get
        Set
            Me.eXCEPTIONField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This uses the same element name as the EXCEPTION_DETAIL array on CREDIT_ELEMENT and its
    ''' siblings, but here it is one String. The two shapes are not interchangeable when moving data
    ''' between the root and the per-category level.
    ''' </summary>
    Public Property EXCEPTION_DETAIL() As String
        Get
            Return Me.eXCEPTION_DETAILField
        End Get
        Set
            Me.eXCEPTION_DETAILField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The _HOST values sit beside BATCH_TOTAL, BATCH_COUNT and BATCH_SEQ_NUM as separate elements.
    ''' This class never compares or reconciles the pairs.
    ''' </summary>
    Public Property BATCH_AMOUNT_HOST() As String
        Get
            Return Me.bATCH_AMOUNT_HOSTField
        End Get
        Set
            Me.bATCH_AMOUNT_HOSTField = value
        End Set
    End Property
    
    Public Property BATCH_SEQ_NUM_HOST() As String
        Get
            Return Me.bATCH_SEQ_NUM_HOSTField
        End Get
        Set
            Me.bATCH_SEQ_NUM_HOSTField = value
        End Set
    End Property
    
    Public Property BATCH_COUNT_HOST() As String
        Get
            Return Me.bATCH_COUNT_HOSTField
        End Get
        Set
            Me.bATCH_COUNT_HOSTField = value
        End Set
    End Property
    
    Public Property BATCH_TOTAL() As String
        Get
            Return Me.bATCH_TOTALField
        End Get
        Set
            Me.bATCH_TOTALField = value
        End Set
    End Property
    
    Public Property BATCH_COUNT() As String
        Get
            Return Me.bATCH_COUNTField
        End Get
        Set
            Me.bATCH_COUNTField = value
        End Set
    End Property
    
    Public Property BATCH_SEQ_NUM() As String
        Get
            Return Me.bATCH_SEQ_NUMField
        End Get
        Set
            Me.bATCH_SEQ_NUMField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlSerializer links a Boolean named TOT_GIFT_AMTSpecified to TOT_GIFT_AMT. When the flag is
    ''' False, the TOT_GIFT_AMT element is omitted on output; on input, the flag is set True when
    ''' the element is present. XmlIgnore keeps the flag itself out of the XML. For example,
    ''' assigning 25.50 to TOT_GIFT_AMT alone writes nothing until this flag is True.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TOT_GIFT_AMTSpecified() As Boolean
        Get
            Return Me.tOT_GIFT_AMTFieldSpecified
        End Get
        Set
            Me.tOT_GIFT_AMTFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Decimal text must follow XML number rules, with a dot as the separator and no grouping
    ''' commas, or deserialization fails. When absent, the value reads as 0 and its flag stays
    ''' False.
    ''' </summary>
    Public Property TOT_GIFT_AMT() As Decimal
        Get
            Return Me.tOT_GIFT_AMTField
        End Get
        Set
            Me.tOT_GIFT_AMTField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The String count follows the same pattern. Set the flag True together with a value to emit
    ''' the element; reading a document without TOT_GIFT_CNT leaves the value Nothing and the flag
    ''' False.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TOT_GIFT_CNTSpecified() As Boolean
        Get
            Return Me.tOT_GIFT_CNTFieldSpecified
        End Get
        Set
            Me.tOT_GIFT_CNTFieldSpecified = value
        End Set
    End Property
    
    Public Property TOT_GIFT_CNT() As String
        Get
            Return Me.tOT_GIFT_CNTField
        End Get
        Set
            Me.tOT_GIFT_CNTField = value
        End Set
    End Property
End Class

''' <summary>
''' This is one repeated settlement record under the root. It has the result, status, exception and
''' detail members that BatchResponse also has, with the same nested types, but none of the batch
''' totals. Its element name comes from the SETTLE_TRANS property on BatchResponse.
''' </summary>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="SETTLE_TRANS")>  _
Public Class SETTLE_TRANS
    
    Private sETTLED_DETAILSField As SETTLED_DETAILS
    
    Private rESULT_CODEField As TransactionStatusCode
    
    Private rESULTField As String
    
    Private sETTLE_EXCEPTION_DETAILSField() As SETTLE_EXCEPTION_DETAIL
    
    Private sETTLE_DETAILField As SETTLE_DETAIL
    
    Private _RESPONSE_TEXT As String
    
    Private tERMINATION_STATUSField As ResponseTerminationStatus
    
    ''' <summary>
    ''' The types match the root's members of the same name. Code that reads SETTLED_DETAILS,
    ''' SETTLE_DETAIL or the exception list from BatchResponse therefore works unchanged on each
    ''' SETTLE_TRANS entry.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property SETTLED_DETAILS() As SETTLED_DETAILS
        Get
            Return Me.sETTLED_DETAILSField
        End Get
        Set
            Me.sETTLED_DETAILSField = value
        End Set
    End Property
    
    ''' <summary>
    ''' As at the root, this enum rejects unknown codes at deserialization time, whereas the
    ''' per-category RESULT_CODE strings accept any text.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESULT_CODE() As TransactionStatusCode
        Get
            Return Me.rESULT_CODEField
        End Get
        Set
            Me.rESULT_CODEField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESULT() As String
        Get
            Return Me.rESULTField
        End Get
        Set
            Me.rESULTField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This is a wrapped list as at the root: a SETTLE_EXCEPTION_DETAILS wrapper around
    ''' SETTLE_EXCEPTION_DETAIL items, none written as nil.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
     System.Xml.Serialization.XmlArrayItemAttribute("SETTLE_EXCEPTION_DETAIL", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
    Public Property SETTLE_EXCEPTION_DETAILS() As SETTLE_EXCEPTION_DETAIL()
        Get
            Return Me.sETTLE_EXCEPTION_DETAILSField
        End Get
        Set
            Me.sETTLE_EXCEPTION_DETAILSField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property SETTLE_DETAIL() As SETTLE_DETAIL
        Get
            Return Me.sETTLE_DETAILField
        End Get
        Set
            Me.sETTLE_DETAILField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESPONSE_TEXT() As String
        Get
            Return Me._RESPONSE_TEXT
        End Get
        Set
            Me._RESPONSE_TEXT = value
        End Set
    End Property
    
    ''' <summary>
    ''' As a value-type enum with no Specified flag, this status is always emitted for every record,
    ''' even when never assigned.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property TERMINATION_STATUS() As ResponseTerminationStatus
        Get
            Return Me.tERMINATION_STATUSField
        End Get
        Set
            Me.tERMINATION_STATUSField = value
        End Set
    End Property
End Class

''' <summary>
''' AnonymousType means the schema type has no name of its own. The element name comes from the
''' referencing property, here the SETTLE_DETAIL member of BatchResponse and of SETTLE_TRANS. The
''' four arrays are independent, and any of them is Nothing when its wrapper element is absent from
''' the input.
''' </summary>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class SETTLE_DETAIL
    
    Private cREDITField() As CREDIT_ELEMENT
    
    Private cHECKField() As CHECK_ELEMENT
    
    Private gIFTField() As GIFT_ELEMENT
    
    ''' <summary>
    ''' This field backs the AMXACRED property. XML names follow the property, so the shorter field
    ''' name never appears in documents.
    ''' </summary>
    Private aMXAField() As AMXACRED_ELEMENT
    
    ''' <summary>
    ''' A CREDIT wrapper holding two CREDIT_ELEMENT children reads into a two-item array. Items must
    ''' be named CREDIT_ELEMENT; other child names inside the wrapper are not read as items.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("CREDIT_ELEMENT", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
    Public Property CREDIT() As CREDIT_ELEMENT()
        Get
            Return Me.cREDITField
        End Get
        Set
            Me.cREDITField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This list follows the same wrapper-and-item pattern, with a CHECK wrapper around
    ''' CHECK_ELEMENT items of their own type.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("CHECK_ELEMENT", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
    Public Property CHECK() As CHECK_ELEMENT()
        Get
            Return Me.cHECKField
        End Get
        Set
            Me.cHECKField = value
        End Set
    End Property
    
    ''' <summary>
    ''' A GIFT wrapper holds GIFT_ELEMENT items. This list is separate from the TOT_GIFT totals on
    ''' the root, and nothing ties their counts or amounts together.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("GIFT_ELEMENT", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
    Public Property GIFT() As GIFT_ELEMENT()
        Get
            Return Me.gIFTField
        End Get
        Set
            Me.gIFTField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The AMXACRED wrapper holds AMXACRED_ELEMENT items. The wrapper name comes from the property,
    ''' even though the backing field is named differently.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("AMXACRED_ELEMENT", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
    Public Property AMXACRED() As AMXACRED_ELEMENT()
        Get
            Return Me.aMXAField
        End Get
        Set
            Me.aMXAField = value
        End Set
    End Property
End Class

''' <summary>
''' This pairs a sequence number with a reason string. The same type serves the exception lists of
''' both BatchResponse and SETTLE_TRANS.
''' </summary>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class SETTLE_EXCEPTION_DETAIL
    
    ''' <summary>
    ''' As an Integer, a missing SEQ_NUM reads as 0, which cannot be told apart from an explicit 0.
    ''' Non-numeric text fails deserialization.
    ''' </summary>
    Private sEQ_NUMField As Integer
    
    Private rEASONField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property SEQ_NUM() As Integer
        Get
            Return Me.sEQ_NUMField
        End Get
        Set
            Me.sEQ_NUMField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property REASON() As String
        Get
            Return Me.rEASONField
        End Get
        Set
            Me.rEASONField = value
        End Set
    End Property
End Class

''' <summary>
''' This holds the result for one category inside SETTLE_DETAIL. CHECK_ELEMENT, GIFT_ELEMENT and
''' AMXACRED_ELEMENT below have the same members and XML mapping but are separate types with no
''' shared base. A change to this shape must be repeated in each, and code cannot pass one where
''' another is expected.
''' </summary>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class CREDIT_ELEMENT
    
    ''' <summary>
    ''' Every member here, including the sequence bounds and RESULT_CODE, is a String. An unfamiliar
    ''' code or malformed number is kept as text instead of stopping deserialization.
    ''' </summary>
    Private tRANS_SEQ_FIRSTField As String
    
    Private bATCH_COUNTField As String
    
    Private tRANS_SEQ_LASTField As String
    
    Private rESULT_CODEField As String
    
    Private bATCH_BALANCEField As String
    
    Private rESPONSE_TEXTField As String
    
    Private bATCH_SEQ_NUMField As String
    
    Private rESULTField As String
    
    Private eXCEPTION_DETAILField() As EXCEPTION_DETAIL_ELEMENT
    
    ''' <summary>
    ''' The first and last sequence values are stored separately as text, and nothing checks their
    ''' order. Comparing them needs parsing: as strings, 9 sorts after 10.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property TRANS_SEQ_FIRST() As String
        Get
            Return Me.tRANS_SEQ_FIRSTField
        End Get
        Set
            Me.tRANS_SEQ_FIRSTField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BATCH_COUNT() As String
        Get
            Return Me.bATCH_COUNTField
        End Get
        Set
            Me.bATCH_COUNTField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property TRANS_SEQ_LAST() As String
        Get
            Return Me.tRANS_SEQ_LASTField
        End Get
        Set
            Me.tRANS_SEQ_LASTField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Here the result code is text, not the TransactionStatusCode enum used at the root, so
    ''' mapping it onto that enum is left to the caller.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESULT_CODE() As String
        Get
            Return Me.rESULT_CODEField
        End Get
        Set
            Me.rESULT_CODEField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BATCH_BALANCE() As String
        Get
            Return Me.bATCH_BALANCEField
        End Get
        Set
            Me.bATCH_BALANCEField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESPONSE_TEXT() As String
        Get
            Return Me.rESPONSE_TEXTField
        End Get
        Set
            Me.rESPONSE_TEXTField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BATCH_SEQ_NUM() As String
        Get
            Return Me.bATCH_SEQ_NUMField
        End Get
        Set
            Me.bATCH_SEQ_NUMField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESULT() As String
        Get
            Return Me.rESULTField
        End Get
        Set
            Me.rESULTField = value
        End Set
    End Property
    
    ''' <summary>
    ''' An EXCEPTION_DETAIL wrapper holding one EXCEPTION_DETAIL_ELEMENT whose content is "abc"
    ''' reads into a one-item array whose Value is "abc". With no wrapper in the input, the property
    ''' stays Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("EXCEPTION_DETAIL_ELEMENT", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property EXCEPTION_DETAIL() As EXCEPTION_DETAIL_ELEMENT()
        Get
            Return Me.eXCEPTION_DETAILField
        End Get
        Set
            Me.eXCEPTION_DETAILField = value
        End Set
    End Property
End Class

''' <summary>
''' This has the same nine members and mapping as CREDIT_ELEMENT. It is reached only through the
''' CHECK array of SETTLE_DETAIL.
''' </summary>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class CHECK_ELEMENT
    
    Private tRANS_SEQ_FIRSTField As String
    
    Private bATCH_COUNTField As String
    
    Private tRANS_SEQ_LASTField As String
    
    Private rESULT_CODEField As String
    
    Private bATCH_BALANCEField As String
    
    Private rESPONSE_TEXTField As String
    
    Private bATCH_SEQ_NUMField As String
    
    Private rESULTField As String
    
    ''' <summary>
    ''' Like its siblings, this list holds EXCEPTION_DETAIL_ELEMENT text nodes rather than plain
    ''' strings.
    ''' </summary>
    Private eXCEPTION_DETAILField() As EXCEPTION_DETAIL_ELEMENT
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property TRANS_SEQ_FIRST() As String
        Get
            Return Me.tRANS_SEQ_FIRSTField
        End Get
        Set
            Me.tRANS_SEQ_FIRSTField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BATCH_COUNT() As String
        Get
            Return Me.bATCH_COUNTField
        End Get
        Set
            Me.bATCH_COUNTField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property TRANS_SEQ_LAST() As String
        Get
            Return Me.tRANS_SEQ_LASTField
        End Get
        Set
            Me.tRANS_SEQ_LASTField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESULT_CODE() As String
        Get
            Return Me.rESULT_CODEField
        End Get
        Set
            Me.rESULT_CODEField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BATCH_BALANCE() As String
        Get
            Return Me.bATCH_BALANCEField
        End Get
        Set
            Me.bATCH_BALANCEField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESPONSE_TEXT() As String
        Get
            Return Me.rESPONSE_TEXTField
        End Get
        Set
            Me.rESPONSE_TEXTField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BATCH_SEQ_NUM() As String
        Get
            Return Me.bATCH_SEQ_NUMField
        End Get
        Set
            Me.bATCH_SEQ_NUMField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESULT() As String
        Get
            Return Me.rESULTField
        End Get
        Set
            Me.rESULTField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This is the same wrapper and item naming as in CREDIT_ELEMENT; each item's text is read
    ''' through its Value property.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("EXCEPTION_DETAIL_ELEMENT", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property EXCEPTION_DETAIL() As EXCEPTION_DETAIL_ELEMENT()
        Get
            Return Me.eXCEPTION_DETAILField
        End Get
        Set
            Me.eXCEPTION_DETAILField = value
        End Set
    End Property
End Class

''' <summary>
''' This has the same shape and mapping as CREDIT_ELEMENT, reached through the GIFT array of
''' SETTLE_DETAIL.
''' </summary>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class GIFT_ELEMENT
    
    Private tRANS_SEQ_FIRSTField As String
    
    Private bATCH_COUNTField As String
    
    Private tRANS_SEQ_LASTField As String
    
    Private rESULT_CODEField As String
    
    Private bATCH_BALANCEField As String
    
    Private rESPONSE_TEXTField As String
    
    Private bATCH_SEQ_NUMField As String
    
    Private rESULTField As String
    
    Private eXCEPTION_DETAILField() As EXCEPTION_DETAIL_ELEMENT
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property TRANS_SEQ_FIRST() As String
        Get
            Return Me.tRANS_SEQ_FIRSTField
        End Get
        Set
            Me.tRANS_SEQ_FIRSTField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BATCH_COUNT() As String
        Get
            Return Me.bATCH_COUNTField
        End Get
        Set
            Me.bATCH_COUNTField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property TRANS_SEQ_LAST() As String
        Get
            Return Me.tRANS_SEQ_LASTField
        End Get
        Set
            Me.tRANS_SEQ_LASTField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESULT_CODE() As String
        Get
            Return Me.rESULT_CODEField
        End Get
        Set
            Me.rESULT_CODEField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BATCH_BALANCE() As String
        Get
            Return Me.bATCH_BALANCEField
        End Get
        Set
            Me.bATCH_BALANCEField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESPONSE_TEXT() As String
        Get
            Return Me.rESPONSE_TEXTField
        End Get
        Set
            Me.rESPONSE_TEXTField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BATCH_SEQ_NUM() As String
        Get
            Return Me.bATCH_SEQ_NUMField
        End Get
        Set
            Me.bATCH_SEQ_NUMField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESULT() As String
        Get
            Return Me.rESULTField
        End Get
        Set
            Me.rESULTField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Exception text for this category is listed as EXCEPTION_DETAIL_ELEMENT items inside an
    ''' EXCEPTION_DETAIL wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("EXCEPTION_DETAIL_ELEMENT", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property EXCEPTION_DETAIL() As EXCEPTION_DETAIL_ELEMENT()
        Get
            Return Me.eXCEPTION_DETAILField
        End Get
        Set
            Me.eXCEPTION_DETAILField = value
        End Set
    End Property
End Class

''' <summary>
''' This has the same shape and mapping as CREDIT_ELEMENT, reached through the AMXACRED array of
''' SETTLE_DETAIL.
''' </summary>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class AMXACRED_ELEMENT
    
    Private tRANS_SEQ_FIRSTField As String
    
    Private bATCH_COUNTField As String
    
    Private tRANS_SEQ_LASTField As String
    
    Private rESULT_CODEField As String
    
    Private bATCH_BALANCEField As String
    
    Private rESPONSE_TEXTField As String
    
    Private bATCH_SEQ_NUMField As String
    
    Private rESULTField As String
    
    Private eXCEPTION_DETAILField() As EXCEPTION_DETAIL_ELEMENT
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property TRANS_SEQ_FIRST() As String
        Get
            Return Me.tRANS_SEQ_FIRSTField
        End Get
        Set
            Me.tRANS_SEQ_FIRSTField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BATCH_COUNT() As String
        Get
            Return Me.bATCH_COUNTField
        End Get
        Set
            Me.bATCH_COUNTField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property TRANS_SEQ_LAST() As String
        Get
            Return Me.tRANS_SEQ_LASTField
        End Get
        Set
            Me.tRANS_SEQ_LASTField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESULT_CODE() As String
        Get
            Return Me.rESULT_CODEField
        End Get
        Set
            Me.rESULT_CODEField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BATCH_BALANCE() As String
        Get
            Return Me.bATCH_BALANCEField
        End Get
        Set
            Me.bATCH_BALANCEField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESPONSE_TEXT() As String
        Get
            Return Me.rESPONSE_TEXTField
        End Get
        Set
            Me.rESPONSE_TEXTField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property BATCH_SEQ_NUM() As String
        Get
            Return Me.bATCH_SEQ_NUMField
        End Get
        Set
            Me.bATCH_SEQ_NUMField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property RESULT() As String
        Get
            Return Me.rESULTField
        End Get
        Set
            Me.rESULTField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This is the last copy of the per-category exception list and is mapped exactly as in the
    ''' three sibling types.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("EXCEPTION_DETAIL_ELEMENT", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property EXCEPTION_DETAIL() As EXCEPTION_DETAIL_ELEMENT()
        Get
            Return Me.eXCEPTION_DETAILField
        End Get
        Set
            Me.eXCEPTION_DETAILField = value
        End Set
    End Property
End Class

''' <summary>
''' This wraps one text node so that exception details can appear as a list of elements rather than
''' a single string.
''' </summary>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class EXCEPTION_DETAIL_ELEMENT
    
    Private valueField As String
    
    ''' <summary>
    ''' XmlText maps Value to the element's character content instead of a child element. Inside
    ''' Set, the implicit parameter named value is matched in preference to the property of the same
    ''' name, so the field receives the incoming text rather than its own current value.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
End Class

End Namespace
