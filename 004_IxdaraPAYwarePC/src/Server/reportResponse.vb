#Region "Report Response XSD"

Imports System.Xml

Namespace Server
    ''' <summary>
    ''' XmlSerializer reads and writes this class as the RESPONSE type. Only TERMINATION_STATUS and
    ''' RESULT_CODE have Specified flags. Every other member is a string or an array and stays
    ''' Nothing when its element is absent.
    ''' </summary>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
     System.ComponentModel.DesignerCategory("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RESPONSE"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class ReportResponse

        ''' <summary>
        ''' BATCH_TRACE_ID, like every String member of this class, is Nothing when its element was
        ''' absent and an empty string when the element was present but empty, e.g.
        ''' &lt;BATCH_TRACE_ID/&gt; reads as "".
        ''' </summary>
        Private bATCH_TRACE_IDField As String

        ''' <summary>
        ''' Holds the enum's default until the TERMINATION_STATUS setter runs; element text that
        ''' matches no ResponseTerminationStatus member makes Deserialize throw
        ''' InvalidOperationException instead of storing a value.
        ''' </summary>
        Private tERMINATION_STATUSField As ResponseTerminationStatus

        ''' <summary>
        ''' Backing flag for TERMINATION_STATUSSpecified; it starts False on a new instance and
        ''' changes only through the two setters of that pair.
        ''' </summary>
        Private TERMINATION_STATUSFieldSpecified As Boolean

        Private rESULTField As String

        ''' <summary>
        ''' Because this is an Integer, RESULT_CODE element text that is not a whole number, e.g.
        ''' "12a", makes deserialization fail rather than leaving a value here.
        ''' </summary>
        Private rESULT_CODEField As Integer

        ''' <summary>
        ''' Starts False on a fresh instance and is read back through RESULT_CODESpecified.
        ''' </summary>
        Private rESULT_CODEFieldSpecified As Boolean

        Private iNTRN_SEQ_NUMField As String

        ''' <summary>
        ''' TROUTD content is stored without any numeric parsing, so text such as "00123" keeps its
        ''' leading zeros and non-digit text does not fail deserialization.
        ''' </summary>
        Private tROUTDField As String

        Private aUTH_CODEField As String

        Private rESPONSE_TEXTField As String

        Private rEFERENCEField As String

        Private aVS_CODEField As String

        Private cVV2_CODEField As String

        Private pAYMENT_MEDIAField As String

        Private tRANS_SEQ_NUMField As String

        Private cMRCL_TYPEField As String

        Private cMRCL_FLAGField As String

        Private cOMMERCIAL_TYPEField As String

        Private tRANS_DATEField As String

        Private tRANS_TIMEField As String

        Private aUTH_RESP_CODEField As String

        ''' <summary>
        ''' Stays Nothing until REPORT_DETAIL is assigned or its wrapper element is read.
        ''' </summary>
        Private rEPORT_DETAILField() As ROW

        Private tRANS_HISTORYField() As TRANS_HISTORY_ELEMENT

        ''' <summary>
        ''' Filled from the text of the RESPONSES_XML element.
        ''' </summary>
        Private rESPONSES_XMLField As String
        '''<remarks/>
        Public Property TERMINATION_STATUS() As ResponseTerminationStatus
            Get
                Return Me.tERMINATION_STATUSField
            End Get
            Set(ByVal Value As ResponseTerminationStatus)
                ' Deserializing goes through this setter, so TERMINATION_STATUSSpecified becomes
                ' True only when the element was present. Otherwise the property holds the enum's
                ' default value rather than a received status.
                Me.tERMINATION_STATUSField = Value
                Me.TERMINATION_STATUSSpecified = True
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TERMINATION_STATUSSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML; the serializer finds it by the
                ' name TERMINATION_STATUS plus Specified and checks it to decide whether
                ' TERMINATION_STATUS is written.
                Return Me.TERMINATION_STATUSFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                ' Setting False after a status was received makes re-serialization omit
                ' TERMINATION_STATUS, while the stored value stays readable through the property.
                Me.TERMINATION_STATUSFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property RESULT() As String
            Get
                ' Nothing when RESULT was absent; unlike RESULT_CODE there is no flag to check, so
                ' callers test the string itself.
                Return Me.rESULTField
            End Get
            Set(ByVal Value As String)
                Me.rESULTField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property RESULT_CODE() As Integer
            Get
                Return Me.rESULT_CODEField
            End Get
            Set(ByVal Value As Integer)
                ' A missing RESULT_CODE and a received 0 both read as 0 here. Only
                ' RESULT_CODESpecified tells them apart.
                Me.rESULT_CODEField = Value
                Me.RESULT_CODESpecified = True
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RESULT_CODESpecified() As Boolean
            Get
                Return Me.rESULT_CODEFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                ' Setting False makes the serializer skip RESULT_CODE when this object is written
                ' out, even though RESULT_CODE still returns the stored number.
                Me.rESULT_CODEFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property BATCH_TRACE_ID() As String
            Get
                Return Me.bATCH_TRACE_IDField
            End Get
            Set(ByVal Value As String)
                Me.bATCH_TRACE_IDField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property INTRN_SEQ_NUM() As String
            Get
                Return Me.iNTRN_SEQ_NUMField
            End Get
            Set(ByVal Value As String)
                Me.iNTRN_SEQ_NUMField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property TROUTD() As String
            Get
                ' TROUTD is kept as text here, unlike the Integer on ReportTransaction.
                Return Me.tROUTDField
            End Get
            Set(ByVal Value As String)
                Me.tROUTDField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property AUTH_CODE() As String
            Get
                Return Me.aUTH_CODEField
            End Get
            Set(ByVal Value As String)
                Me.aUTH_CODEField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property RESPONSE_TEXT() As String
            Get
                Return Me.rESPONSE_TEXTField
            End Get
            Set(ByVal Value As String)
                Me.rESPONSE_TEXTField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property REFERENCE() As String
            Get
                Return Me.rEFERENCEField
            End Get
            Set(ByVal Value As String)
                Me.rEFERENCEField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property AVS_CODE() As String
            Get
                Return Me.aVS_CODEField
            End Get
            Set(ByVal Value As String)
                Me.aVS_CODEField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property CVV2_CODE() As String
            Get
                Return Me.cVV2_CODEField
            End Get
            Set(ByVal Value As String)
                Me.cVV2_CODEField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property PAYMENT_MEDIA() As String
            Get
                Return Me.pAYMENT_MEDIAField
            End Get
            Set(ByVal Value As String)
                Me.pAYMENT_MEDIAField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property TRANS_SEQ_NUM() As String
            Get
                Return Me.tRANS_SEQ_NUMField
            End Get
            Set(ByVal Value As String)
                Me.tRANS_SEQ_NUMField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property CMRCL_TYPE() As String
            Get
                Return Me.cMRCL_TYPEField
            End Get
            Set(ByVal Value As String)
                Me.cMRCL_TYPEField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property CMRCL_FLAG() As String
            Get
                Return Me.cMRCL_FLAGField
            End Get
            Set(ByVal Value As String)
                Me.cMRCL_FLAGField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property COMMERCIAL_TYPE() As String
            Get
                Return Me.cOMMERCIAL_TYPEField
            End Get
            Set(ByVal Value As String)
                Me.cOMMERCIAL_TYPEField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property TRANS_DATE() As String
            Get
                Return Me.tRANS_DATEField
            End Get
            Set(ByVal Value As String)
                Me.tRANS_DATEField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property TRANS_TIME() As String
            Get
                Return Me.tRANS_TIMEField
            End Get
            Set(ByVal Value As String)
                Me.tRANS_TIMEField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property AUTH_RESP_CODE() As String
            Get
                Return Me.aUTH_RESP_CODEField
            End Get
            Set(ByVal Value As String)
                Me.aUTH_RESP_CODEField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute("REPORT_DETAIL")> _
        Public Property REPORT_DETAIL() As ROW()
            Get
                ' XmlArray makes REPORT_DETAIL a wrapper element whose children are read as ROW
                ' items. An empty wrapper gives an empty array, and a missing one leaves Nothing.
                Return Me.rEPORT_DETAILField
            End Get
            Set(ByVal Value As ROW())
                ' The setter keeps the given array reference, so later changes to that array's
                ' elements show through REPORT_DETAIL.
                Me.rEPORT_DETAILField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute("TRANS_HISTORY")> _
        Public Property TRANS_HISTORY() As TRANS_HISTORY_ELEMENT()
            Get
                ' TRANS_HISTORY uses the same wrapper-and-items layout, with TRANS_HISTORY_ELEMENT
                ' items.
                Return Me.tRANS_HISTORYField
            End Get
            Set(ByVal Value As TRANS_HISTORY_ELEMENT())
                ' Stores the array reference as given, the same way REPORT_DETAIL does.
                Me.tRANS_HISTORYField = Value
            End Set
        End Property

        ''' <summary>
        ''' RESPONSES_XML has no XmlElement attribute, so it maps to an element of the same name and
        ''' keeps its content as one string.
        ''' </summary>
        Public Property RESPONSES_XML() As String
            Get
                ' On writing, markup characters in the string are escaped, e.g. "<A/>" goes out as
                ' &lt;A/&gt;, so the element carries the XML as text rather than as child
                ' elements.
                Return Me.rESPONSES_XMLField
            End Get
            Set(ByVal Value As String)
                Me.rESPONSES_XMLField = Value
            End Set
        End Property

    End Class
End Namespace
#End Region  'reportResponse XSD
