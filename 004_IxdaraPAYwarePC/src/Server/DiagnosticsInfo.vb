Namespace Server

    '''<remarks/>
    <System.Serializable(), _
     System.Xml.Serialization.XmlType(TypeName:="TRANSACTION"), _
     System.ComponentModel.DesignerCategory("code"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")> _
    Public Class SystemTransaction

        ''' <summary>
        ''' XML transaction for system commands sent to the server. Absent reference members are
        ''' omitted from output, while value-type members rely on their Specified flags.
        ''' </summary>
        Private fUNCTION_TYPEField As FunctionType

        ''' <summary>
        ''' XmlSerializer pairs this flag with FUNCTION_TYPE by its NameSpecified naming rule: when
        ''' the flag is False the element is left out, and reading a FUNCTION_TYPE element sets it
        ''' True.
        ''' </summary>
        Private fUNCTION_TYPEFieldSpecified As Boolean

        ''' <summary>
        ''' SystemCommand is a value type, so this field can never be Nothing and starts at the
        ''' enum's zero member. Whether COMMAND was really set has to be tracked in
        ''' cOMMANDFieldSpecified.
        ''' </summary>
        Private cOMMANDField As SystemCommand

        ''' <summary>
        ''' False on a new object, so a request that never assigns COMMAND is written with no
        ''' COMMAND element rather than with the zero member.
        ''' </summary>
        Private cOMMANDFieldSpecified As Boolean

        ''' <summary>
        ''' A Nothing string is skipped by the serializer, but an empty string still produces an
        ''' empty USER_ID element. Only Nothing removes the element.
        ''' </summary>
        Private uSER_IDField As String

        Private uSER_PWField As String

        ''' <summary>
        ''' Kept apart from USER_PW. Nothing in this class copies one into the other or compares
        ''' them, so a caller that fills only one sends only that element.
        ''' </summary>
        Private pASSWORDField As String

        Private aLGORITHMField As String

        ''' <summary>
        ''' A nested SystemResponse becomes a RESPONSE child element whose contents come from
        ''' SystemResponse's own members. It is Nothing until assigned, so an outgoing request
        ''' normally carries no RESPONSE.
        ''' </summary>
        Private rESPONSEField As SystemResponse

        Private sOURCEField As String

        ''' <summary>
        ''' The five cashier slots are independent. Filling only slot 3 writes only ADD_CASHIER_3,
        ''' with no empty placeholders for slots 1 and 2.
        ''' </summary>
        Private aDD_CASHIER_1Field As String

        Private aDD_CASHIER_2Field As String

        Private aDD_CASHIER_3Field As String

        Private aDD_CASHIER_4Field As String

        Private aDD_CASHIER_5Field As String

        ''' <summary>
        ''' NEW_USER_PW and NEW_CON_USER_PW are stored and written exactly as given. No match
        ''' between them is checked here.
        ''' </summary>
        Private nEW_USER_PWField As String

        Private nEW_CON_USER_PWField As String

        Private tARGET_USERField As String

        Private pASSWORD_ANSWERField As String

        ''' <summary>
        ''' The statement text is carried verbatim. It is escaped only as any element text is: a
        ''' "&lt;" goes out as "&amp;lt;" and is restored when the XML is read back.
        ''' </summary>
        Private sQL_STMNTField As String

        Private cLIENT_IDField As String

        Private sERIAL_NUMField As String

        Private sECURITY_CODEField As String

        Private mERCHANT_CODEField As String

        ''' <summary>
        ''' SystemResponse also has VERSION, SYSTEM_CODE, SESSION_ID and SECURITY_CODE elements with
        ''' the same names. The two classes share no storage, so values move between them only
        ''' through caller code.
        ''' </summary>
        Private vERSIONField As String

        Private sYSTEM_CODEField As String

        Private sESSION_IDField As String

        ''' <summary>
        ''' All five configuration references start as Nothing. Each one a caller sets adds one
        ''' child element named after its property, and the rest add nothing.
        ''' </summary>
        Private sITE_CONFIGField As SiteConfig

        Private cREDIT_CONFIGField As CreditProcessorConfig

        Private cHECK_CONFIGField As CheckProcessorCONFIG

        Private gIFT_CONFIGField As GiftProcessorCONFIG

        Private sPLIT_CONFIGField As SplitProcessorCONFIG

        ''' <summary>
        ''' XmlSerializer creates objects through this public parameterless constructor when
        ''' reading. So the flag set below is also True on every deserialized instance, even if the
        ''' incoming XML had no FUNCTION_TYPE.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            ' Set here so FUNCTION_TYPE is written even when it is never assigned.
            Me.fUNCTION_TYPEFieldSpecified = True
        End Sub

        '''<remarks/>
        Public Property FUNCTION_TYPE() As FunctionType
            Get
                ' Always returns SYSTEM, whatever was assigned, so serialized output and reads
                ' both show SYSTEM.
                Return Server.FunctionType.SYSTEM
            End Get
            Set(ByVal value As FunctionType)
                ' The stored value is never read back through this property.
                Me.fUNCTION_TYPEField = value
                ' Assigning the property also marks it present for serialization.
                Me.fUNCTION_TYPEFieldSpecified = True
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FUNCTION_TYPESpecified() As Boolean
            Get
                ' Reads True on a new object because of the constructor, and stays True until a
                ' caller sets it False.
                Return Me.fUNCTION_TYPEFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Setting False drops FUNCTION_TYPE from the XML.
                Me.fUNCTION_TYPEFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property COMMAND() As SystemCommand
            Get
                ' Gives the enum's zero member until a value is assigned or read from XML. Check
                ' COMMANDSpecified to tell the two cases apart.
                Return Me.cOMMANDField
            End Get
            Set(ByVal value As SystemCommand)
                ' The serializer also assigns through this setter when reading, so an incoming
                ' COMMAND element both stores the value and raises the flag.
                Me.cOMMANDField = value
                ' An enum cannot be Nothing, so COMMAND is written only once it is assigned or
                ' COMMANDSpecified is set.
                Me.cOMMANDFieldSpecified = True
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property COMMANDSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML itself; it only controls whether
                ' COMMAND is emitted.
                Return Me.cOMMANDFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Setting True without assigning COMMAND sends the zero member. Setting False
                ' after an assignment hides the value from the XML, but the getter still returns
                ' it.
                Me.cOMMANDFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("USER_ID")> _
        Public Property USER_ID() As String
            Get
                ' Pure pass-through with no trimming, length check or case change. Whatever is
                ' stored is what the serializer writes.
                Return Me.uSER_IDField
            End Get
            Set(ByVal value As String)
                ' Assigning Nothing here later removes USER_ID from the next serialized output.
                Me.uSER_IDField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("USER_PW")> _
        Public Property USER_PW() As String
            Get
                ' Carried as plain element text; nothing here encodes it.
                Return Me.uSER_PWField
            End Get
            Set(ByVal value As String)
                ' Setting Nothing removes USER_PW from the output, and an empty string writes an
                ' empty element.
                Me.uSER_PWField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ALGORITHM")> _
        Public Property ALGORITHM() As String
            Get
                ' Free text. Nothing in this class ties its value to how USER_PW or PASSWORD are
                ' filled.
                Return Me.aLGORITHMField
            End Get
            Set(ByVal value As String)
                Me.aLGORITHMField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("SOURCE")> _
        Public Property SOURCE() As String
            Get
                ' Written as the SOURCE element when not Nothing, and otherwise left out.
                Return Me.sOURCEField
            End Get
            Set(ByVal value As String)
                Me.sOURCEField = value
            End Set
        End Property

        ''' <summary>
        ''' Key off account as caller has different userID and different accounts
        ''' </summary>
        ''' <remarks></remarks>
        Public Property PASSWORD() As String
            Get
                ' Returned exactly as stored. This property has no XmlElement attribute, but the
                ' element is still named PASSWORD after the property.
                Return Me.pASSWORDField
            End Get
            Set(ByVal value As String)
                Me.pASSWORDField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RESPONSE() As SystemResponse
            Get
                ' Nothing unless the caller or the XML reader supplied a RESPONSE element.
                Return Me.rESPONSEField
            End Get
            Set(ByVal value As SystemResponse)
                ' The object reference is stored, not a copy, so later changes made through the
                ' caller's reference show up when this transaction is serialized.
                Me.rESPONSEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ADD_CASHIER_1() As String
            Get
                ' Five fixed slots, each a separate element. A sixth would need another property.
                Return Me.aDD_CASHIER_1Field
            End Get
            Set(ByVal value As String)
                ' Nothing clears this slot and drops its element. The other four slots are
                ' unaffected.
                Me.aDD_CASHIER_1Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property ADD_CASHIER_2() As String
            Get
                Return Me.aDD_CASHIER_2Field
            End Get
            Set(ByVal value As String)
                Me.aDD_CASHIER_2Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property ADD_CASHIER_3() As String
            Get
                Return Me.aDD_CASHIER_3Field
            End Get
            Set(ByVal value As String)
                Me.aDD_CASHIER_3Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property ADD_CASHIER_4() As String
            Get
                Return Me.aDD_CASHIER_4Field
            End Get
            Set(ByVal value As String)
                Me.aDD_CASHIER_4Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property ADD_CASHIER_5() As String
            Get
                Return Me.aDD_CASHIER_5Field
            End Get
            Set(ByVal value As String)
                Me.aDD_CASHIER_5Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property NEW_USER_PW() As String
            Get
                ' Written as NEW_USER_PW only when not Nothing.
                Return Me.nEW_USER_PWField
            End Get
            Set(ByVal value As String)
                Me.nEW_USER_PWField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NEW_CON_USER_PW() As String
            Get
                Return Me.nEW_CON_USER_PWField
            End Get
            Set(ByVal value As String)
                Me.nEW_CON_USER_PWField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TARGET_USER() As String
            Get
                ' Written as the TARGET_USER element. Its value is independent of USER_ID, which
                ' this class never compares with it.
                Return Me.tARGET_USERField
            End Get
            Set(ByVal value As String)
                Me.tARGET_USERField = value
            End Set
        End Property

        '''<remarks/>
        Public Property PASSWORD_ANSWER() As String
            Get
                ' Stored and sent as given, with no case folding or trimming.
                Return Me.pASSWORD_ANSWERField
            End Get
            Set(ByVal value As String)
                Me.pASSWORD_ANSWERField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SQL_STMNT() As String
            Get
                Return Me.sQL_STMNTField
            End Get
            Set(ByVal value As String)
                ' The setter accepts any text, including Nothing, which removes SQL_STMNT from the
                ' output.
                Me.sQL_STMNTField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CLIENT_ID() As String
            Get
                ' Text, unlike the numeric clientId that User's checks take.
                Return Me.cLIENT_IDField
            End Get
            Set(ByVal value As String)
                Me.cLIENT_IDField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SERIAL_NUM() As String
            Get
                Return Me.sERIAL_NUMField
            End Get
            Set(ByVal value As String)
                ' SERIAL_NUM is a plain string here, like SERIAL_NUMBER on LicenseInfo, but the
                ' two are separate elements with no shared storage.
                Me.sERIAL_NUMField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SECURITY_CODE() As String
            Get
                Return Me.sECURITY_CODEField
            End Get
            Set(ByVal value As String)
                Me.sECURITY_CODEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property MERCHANT_CODE() As String
            Get
                Return Me.mERCHANT_CODEField
            End Get
            Set(ByVal value As String)
                ' No format is enforced; a numeric-looking value is still written as text.
                Me.mERCHANT_CODEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property VERSION() As String
            Get
                Return Me.vERSIONField
            End Get
            Set(ByVal value As String)
                Me.vERSIONField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SYSTEM_CODE() As String
            Get
                Return Me.sYSTEM_CODEField
            End Get
            Set(ByVal value As String)
                ' Stored unchanged; the same element name on SystemResponse is filled separately.
                Me.sYSTEM_CODEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SESSION_ID() As String
            Get
                Return Me.sESSION_IDField
            End Get
            Set(ByVal value As String)
                ' Written as the SESSION_ID element when not Nothing, so a request can be sent
                ' with or without one.
                Me.sESSION_IDField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SITE_CONFIG() As SiteConfig
            Get
                ' Nested configuration objects are written as child elements and left out when
                ' Nothing.
                Return Me.sITE_CONFIGField
            End Get
            Set(ByVal value As SiteConfig)
                ' The reference is kept, not copied. Assigning Nothing removes the SITE_CONFIG
                ' child from the next output.
                Me.sITE_CONFIGField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CREDIT_CONFIG() As CreditProcessorConfig
            Get
                Return Me.cREDIT_CONFIGField
            End Get
            Set(ByVal value As CreditProcessorConfig)
                ' Written as a CREDIT_CONFIG child element whose contents come from
                ' CreditProcessorConfig.
                Me.cREDIT_CONFIGField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CHECK_CONFIG() As CheckProcessorCONFIG
            Get
                Return Me.cHECK_CONFIGField
            End Get
            Set(ByVal value As CheckProcessorCONFIG)
                ' Written as a CHECK_CONFIG child element when not Nothing.
                Me.cHECK_CONFIGField = value
            End Set
        End Property

        '''<remarks/>
        Public Property GIFT_CONFIG() As GiftProcessorCONFIG
            Get
                Return Me.gIFT_CONFIGField
            End Get
            Set(ByVal value As GiftProcessorCONFIG)
                ' Written as a GIFT_CONFIG child element when not Nothing.
                Me.gIFT_CONFIGField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SPLIT_CONFIG() As SplitProcessorCONFIG
            Get
                Return Me.sPLIT_CONFIGField
            End Get
            Set(ByVal value As SplitProcessorCONFIG)
                ' Written as a SPLIT_CONFIG child element when not Nothing. This is the last
                ' element a fully filled request carries.
                Me.sPLIT_CONFIGField = value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
     System.Xml.Serialization.XmlType(TypeName:="RESPONSE"), _
     System.ComponentModel.DesignerCategory("code")> _
     Public Class SystemResponse
        ''' <summary>
        ''' Server reply. TERMINATION_STATUS, RESULT_CODE and INTRN_SEQ_NUM are value types, so each
        ''' is written only when its Specified flag is True.
        ''' </summary>
        Private tERMINATION_STATUSField As ResponseTerminationStatus

        ''' <summary>
        ''' False on a new response. The serializer sets it True only when it reads a
        ''' TERMINATION_STATUS element.
        ''' </summary>
        Private tERMINATION_STATUSFieldSpecified As Boolean

        ''' <summary>
        ''' RESULT text and RESULT_CODE are kept independently, so a reply may carry one without the
        ''' other, and callers should not assume both are present.
        ''' </summary>
        Private rESULTField As String

        Private rESULT_CODEField As TransactionStatusCode

        Private rESULT_CODEFieldSpecified As Boolean

        ''' <summary>
        ''' Written as decimal text; for example 42 becomes
        ''' &lt;INTRN_SEQ_NUM&gt;42&lt;/INTRN_SEQ_NUM&gt;. Non-numeric text in that element makes
        ''' Deserialize fail.
        ''' </summary>
        Private iNTRN_SEQ_NUMField As Integer

        Private iNTRN_SEQ_NUMFieldSpecified As Boolean

        Private rESPONSE_TEXTField As String

        ''' <summary>
        ''' A nested LicenseInfo written as a LICENSE child element. It stays Nothing when the reply
        ''' carries no licence data.
        ''' </summary>
        Private lICENSEField As LicenseInfo

        ''' <summary>
        ''' The element name comes from the property, CLIENT_ID, not from this field's name.
        ''' </summary>
        Private clientIDField As String

        Private sECURITY_CODEField As String

        Private vERSIONField As String

        Private sYSTEM_CODEField As String

        Private sESSION_IDField As String

        ''' <summary>
        ''' Sets no Specified flags, so a new response omits all three value-type elements until
        ''' they are assigned.
        ''' </summary>
        Public Sub New()
            ' Only the base constructor runs, so every field starts at its default: Nothing for
            ' strings and objects, zero for the enums and the integer, and False for the flags.
            MyBase.New()
        End Sub

        '''<remarks/>
        Public Property TERMINATION_STATUS() As ResponseTerminationStatus
            Get
                ' Gives the enum's zero member when the reply had no TERMINATION_STATUS. Check
                ' TERMINATION_STATUSSpecified first.
                Return Me.tERMINATION_STATUSField
            End Get
            Set(ByVal value As ResponseTerminationStatus)
                Me.tERMINATION_STATUSField = value
                ' Assigning the property marks it present. Clearing the flag afterwards drops it
                ' from the output again.
                Me.tERMINATION_STATUSFieldSpecified = True
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TERMINATION_STATUSSpecified() As Boolean
            Get
                Return Me.tERMINATION_STATUSFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' The serializer sets this True while reading, so after deserialization it shows
                ' whether the element was actually present.
                Me.tERMINATION_STATUSFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property RESULT() As String
            Get
                ' Nothing when the reply had no RESULT element, while an empty element gives an
                ' empty string.
                Return Me.rESULTField
            End Get
            Set(ByVal value As String)
                Me.rESULTField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RESULT_CODE() As TransactionStatusCode
            Get
                ' Enum values are written as member names, not numbers. An unrecognised name in
                ' the reply makes Deserialize fail.
                Return Me.rESULT_CODEField
            End Get
            Set(ByVal value As TransactionStatusCode)
                Me.rESULT_CODEField = value
                ' When RESULT_CODE is absent from the XML, reading it gives the enum's zero value.
                Me.rESULT_CODEFieldSpecified = True
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RESULT_CODESpecified() As Boolean
            Get
                Return Me.rESULT_CODEFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Setting False keeps RESULT_CODE out of the XML even after it has been assigned.
                Me.rESULT_CODEFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property INTRN_SEQ_NUM() As Integer
            Get
                ' For example, a reply without this element and one carrying
                ' <INTRN_SEQ_NUM>0</INTRN_SEQ_NUM> both return 0 here.
                Return Me.iNTRN_SEQ_NUMField
            End Get
            Set(ByVal value As Integer)
                Me.iNTRN_SEQ_NUMField = value
                ' When INTRN_SEQ_NUM is absent, the property reads 0, which cannot be told apart
                ' from a real 0 without INTRN_SEQ_NUMSpecified.
                Me.iNTRN_SEQ_NUMFieldSpecified = True
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property INTRN_SEQ_NUMSpecified() As Boolean
            Get
                Return Me.iNTRN_SEQ_NUMFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Setting True without assigning sends 0 as the sequence number.
                Me.iNTRN_SEQ_NUMFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property RESPONSE_TEXT() As String
            Get
                ' Free text from the server, carried verbatim.
                Return Me.rESPONSE_TEXTField
            End Get
            Set(ByVal value As String)
                Me.rESPONSE_TEXTField = value
            End Set
        End Property

        '''<remarks/>
        Public Property LICENSE() As LicenseInfo
            Get
                ' Nothing unless a LICENSE element was read or assigned.
                Return Me.lICENSEField
            End Get
            Set(ByVal value As LicenseInfo)
                Me.lICENSEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CLIENT_ID() As String
            Get
                Return Me.clientIDField
            End Get
            Set(ByVal value As String)
                ' Written as CLIENT_ID, the same element name that SystemTransaction uses.
                Me.clientIDField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SECURITY_CODE() As String
            Get
                Return Me.sECURITY_CODEField
            End Get
            Set(ByVal value As String)
                ' Stored independently of the SECURITY_CODE on the request that produced this
                ' response.
                Me.sECURITY_CODEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property VERSION() As String
            Get
                Return Me.vERSIONField
            End Get
            Set(ByVal value As String)
                Me.vERSIONField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SYSTEM_CODE() As String
            Get
                Return Me.sYSTEM_CODEField
            End Get
            Set(ByVal value As String)
                Me.sYSTEM_CODEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SESSION_ID() As String
            Get
                Return Me.sESSION_IDField
            End Get
            Set(ByVal value As String)
                ' Last member of the reply. Like the other strings, it is left out when Nothing.
                Me.sESSION_IDField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
     System.Xml.Serialization.XmlType(TypeName:="LICENSE"), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class LicenseInfo

        ''' <summary>
        ''' All licence values are strings, including THREADS and USERS, so nothing here checks
        ''' their format or range.
        ''' </summary>
        Private vERSIONField As String

        ''' <summary>
        ''' Because it is a string, a serial number with leading zeros or letters is kept exactly as
        ''' received.
        ''' </summary>
        Private sERIAL_NUMBERField As String

        Private tIDField As String

        ''' <summary>
        ''' THREADS and USERS hold text such as "4". Callers must parse them before using them as
        ''' counts, and a parse can fail on bad input.
        ''' </summary>
        Private tHREADSField As String

        Private uSERSField As String

        '''<remarks/>
        Public Property VERSION() As String
            Get
                ' LicenseInfo has no explicit constructor, so all five values start as Nothing and
                ' are written only once set.
                Return Me.vERSIONField
            End Get
            Set(ByVal value As String)
                Me.vERSIONField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SERIAL_NUMBER() As String
            Get
                Return Me.sERIAL_NUMBERField
            End Get
            Set(ByVal value As String)
                Me.sERIAL_NUMBERField = value
            End Set
        End Property


        '''<remarks/>
        Public Property TID() As String

            Get
                ' Written as the TID element when not Nothing.
                Return Me.tIDField
            End Get

            Set(ByVal value As String)
                Me.tIDField = value
            End Set

        End Property

        '''<remarks/>
        Public Property THREADS() As String

            Get
                Return Me.tHREADSField
            End Get

            Set(ByVal value As String)
                ' Any text is accepted; nothing here checks that it is a number.
                Me.tHREADSField = value
            End Set

        End Property

        '''<remarks/>
        Public Property USERS() As String
            Get
                Return Me.uSERSField
            End Get
            Set(ByVal value As String)
                ' Stored unchanged. Parsing and range checks are left to the caller.
                Me.uSERSField = value
            End Set
        End Property

    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.Xml.Serialization.XmlType(TypeName:="TID_RECORD"), _
     System.ComponentModel.DesignerCategory("code"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")> _
    Public Class TidRecord

        ''' <summary>
        ''' Terminal record. Elements take the mixed-case property names, such as MerchantID, not
        ''' upper-case names.
        ''' </summary>
        Private pROCESSORField As String

        ''' <summary>
        ''' MerchantID, StoreID and TerminalID are separate strings with no check that they belong
        ''' together.
        ''' </summary>
        Private mERCHANTIDField As String

        Private sTOREIDField As String

        Private tERMINALIDField As String

        ''' <summary>
        ''' Carried as text; callers must parse it to use it as a count.
        ''' </summary>
        Private mAXTRANSACTIONSField As String

        ''' <summary>
        ''' A string, matching the text CLIENT_ID on the transaction and response classes.
        ''' </summary>
        Private cLIENTIDField As String

        '''<remarks/>
        Public Property Processor() As String
            Get
                Return Me.pROCESSORField
            End Get
            Set(ByVal value As String)
                ' No list of allowed processors is enforced; any text is stored and written.
                Me.pROCESSORField = value
            End Set
        End Property

        '''<remarks/>
        Public Property MerchantID() As String
            Get
                Return Me.mERCHANTIDField
            End Get
            Set(ByVal value As String)
                Me.mERCHANTIDField = value
            End Set
        End Property

        '''<remarks/>
        Public Property StoreID() As String
            Get
                Return Me.sTOREIDField
            End Get
            Set(ByVal value As String)
                Me.sTOREIDField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TerminalID() As String
            Get
                Return Me.tERMINALIDField
            End Get
            Set(ByVal value As String)
                Me.tERMINALIDField = value
            End Set
        End Property

        '''<remarks/>
        Public Property MaxTransactions() As String
            Get
                Return Me.mAXTRANSACTIONSField
            End Get
            Set(ByVal value As String)
                ' For example, "100" goes out as <MaxTransactions>100</MaxTransactions>. A caller
                ' must convert it before comparing it with a count.
                Me.mAXTRANSACTIONSField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClientID() As String
            Get
                Return Me.cLIENTIDField
            End Get
            Set(ByVal value As String)
                ' Last of the six record values. Nothing leaves its element out of the record.
                Me.cLIENTIDField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.Xml.Serialization.XmlType(TypeName:="TID_INFO"), _
     System.ComponentModel.DesignerCategory("code"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")> _
    Public Class TidInfo

        ''' <summary>
        ''' With no XmlElement attribute, the array is written as one TID_RECORD wrapper with a
        ''' child per record. A Nothing array is omitted.
        ''' </summary>
        Private tID_RECORDField As TidRecord()

        '''<remarks/>
        Public Property TID_RECORD() As TidRecord()

            Get
                ' Returns the array instance itself, so changes made to its elements through this
                ' reference change this object's data.
                Return Me.tID_RECORDField
            End Get

            Set(ByVal value As TidRecord())
                ' Assigning an empty array, unlike Nothing, still writes an empty TID_RECORD
                ' wrapper element.
                Me.tID_RECORDField = value
            End Set

        End Property

    End Class

End Namespace
