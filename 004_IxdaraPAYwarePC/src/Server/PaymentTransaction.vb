Imports System


Namespace Server
#Region "Enums"
#End Region

#Region "Class MACData"
#End Region

''' <summary>
''' Request record sent to the payment server as XML. XmlSerializer takes element names from the
''' public property names, so renaming a property changes what the server receives. Number and enum
''' properties have a paired XxxSpecified flag. The setter turns the flag on, and the element is
''' written only while it is True. String and object properties have no flag: Nothing omits the
''' element, and an empty string writes an empty one. Binary formatters that honor Serializable copy
''' the private fields directly, so SafeClone masking covers only the XML made by ToString.
''' DebuggerStepThrough makes the debugger step over every member here, including CopyTo, SafeClone
''' and ToString.
''' </summary>
<Serializable(), _
Xml.Serialization.XmlType(TypeName:="TRANSACTION"), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class PaymentTransaction

    ''' <summary>
    ''' Backing fields for the properties below. Visual Basic names are case-insensitive, so the
    ''' Field suffix, not the lower-case first letter, keeps each field distinct from its property.
    ''' </summary>
    Private fUNCTION_TYPEField As FunctionType

    ''' <summary>
    ''' The only Specified flag the constructor turns on. Every other flag in this record starts
    ''' False and stays False until its value property is assigned or the flag is set directly.
    ''' </summary>
    Private fUNCTION_TYPEFieldSpecified As Boolean

    ''' <summary>
    ''' Holds the last assigned command. Until COMMAND is assigned, the flag below is False, so the
    ''' request carries no COMMAND element rather than the enum's default value.
    ''' </summary>
    Private cOMMANDField As TransactionCommand

    Private cOMMANDFieldSpecified As Boolean

    Private pAYMENT_TYPEField As PaymentType

    Private pAYMENT_TYPEFieldSpecified As Boolean

    ''' <summary>
    ''' Long rather than Integer, so a client id such as 3000000000, above the Integer limit of
    ''' 2147483647, is stored and written without overflow.
    ''' </summary>
    Private cLIENT_IDField As Long
    Private cLIENT_IDFieldSpecified As Boolean
    ''' <summary>
    ''' SafeClone copies USER_ID in full. Of this id and password pair, only USER_PW is in its
    ''' masking list.
    ''' </summary>
    Private uSER_IDField As String
    Private uSER_PWField As String
    ''' <summary>
    ''' Not in SafeClone's masking list, so any statement text assigned here appears unchanged in
    ''' ToString output.
    ''' </summary>
    Private sQL_STMNTField As String
    Private pASSWORDField As String
    ''' <summary>
    ''' The unmasked card number lives here for the record's whole life. Masking happens only in the
    ''' separate copy SafeClone builds, which finds this value through the ACCT_NUM property name.
    ''' </summary>
    Private aCCT_NUMField As String

    Private eXP_MONTHField As String

    Private eXP_DATEField As String

    Private eXP_YEARField As String

    Private tRACK_DATAField As String

    ''' <summary>
    ''' Decimal rather than Double, so an amount built as 0.1 plus 0.2 stays exactly 0.3 instead of
    ''' picking up binary rounding before it is written.
    ''' </summary>
    Private tRANS_AMOUNTField As Decimal

    Private tRANS_AMOUNTFieldSpecified As Boolean

    Private cARDHOLDERField As String

    Private iNVOICEField As String

    ''' <summary>
    ''' A default 0 here cannot be told from an assigned 0 by value alone. The flag below records
    ''' which of the two it is.
    ''' </summary>
    Private tROUTDField As Integer

    Private tROUTDFieldSpecified As Boolean

    ''' <summary>
    ''' SByte values serialize as plain signed decimal text, so a stored -1 is written as -1 and a
    ''' stored 5 as 5.
    ''' </summary>
    Private pRESENT_FLAGField As SByte

    Private pRESENT_FLAGFieldSpecified As Boolean

    Private fORCE_FLAGField As String

    Private eNQUEUEField As String

    Private qUASICASHField As String

    Private aUTH_CODEField As String

    Private sHIFT_IDField As String

    Private cLERK_IDField As String

    Private eCOMM_GOODS_INDField As String

    Private tRANS_SEQ_FLAGField As String

    Private pOST_TYPEField As String

    Private cDD_DATAField As String

    Private cVV2Field As String

    Private cV_PRESENCE_INDField As SByte

    Private cV_PRESENCE_INDFieldSpecified As Boolean

    Private cARD_ID_CODEField As SByte

    Private cARD_ID_CODEFieldSpecified As Boolean

    Private cV_RSP_TYPEField As String

    Private cAVVField As String

    Private xIDField As String

    Private eCIField As String

    Private rECURRINGField As String

    Private iNSTALLMENTField As String

    ''' <summary>
    ''' INSTALLMENT_NUM and INSTALLMENT_TOTAL each have their own flag, so either element can be
    ''' written without the other.
    ''' </summary>
    Private iNSTALLMENT_NUMField As Integer

    Private iNSTALLMENT_NUMFieldSpecified As Boolean

    Private iNSTALLMENT_TOTALField As Integer

    Private iNSTALLMENT_TOTALFieldSpecified As Boolean

    Private cMRCL_FLAGField As String

    Private cOMMERCIAL_FLAGField As String

    Private cUSTOMER_CODEField As String

    Private pURCHASE_IDField As String

    Private pC_TAX_FLAGField As String

    ''' <summary>
    ''' Each decimal amount from here to TOTAL_AMOUNT has its own flag. TOTAL_AMOUNT is never
    ''' computed from the TAX, FREIGHT, DUTY or DISCOUNT values inside this record.
    ''' </summary>
    Private tAX_AMOUNTField As Decimal

    Private tAX_AMOUNTFieldSpecified As Boolean

    Private aLT_TAX_AMOUNTField As Decimal

    Private aLT_TAX_AMOUNTFieldSpecified As Boolean

    Private aLT_TAX_IDField As String

    Private fREIGHT_AMOUNTField As Decimal

    Private fREIGHT_AMOUNTFieldSpecified As Boolean

    Private dUTY_AMOUNTField As Decimal

    Private dUTY_AMOUNTFieldSpecified As Boolean

    Private dISCOUNT_AMOUNTField As Decimal

    Private dISCOUNT_AMOUNTFieldSpecified As Boolean

    Private tOTAL_AMOUNTField As Decimal

    Private tOTAL_AMOUNTFieldSpecified As Boolean

    Private dEST_ZIP_CODEField As String

    Private dEST_COUNTRY_CODEField As String

    Private sHIP_FROM_ZIP_CODEField As String

    Private oRDER_DATEField As String

    Private vAT_AMOUNTField As Decimal

    Private vAT_AMOUNTFieldSpecified As Boolean

    Private vAT_RATEField As Decimal

    Private vAT_RATEFieldSpecified As Boolean

    Private tAX_INDField As String

    Private nATIONAL_TAXField As Decimal

    Private nATIONAL_TAXFieldSpecified As Boolean

    Private nATIONAL_TAX_INDField As String

    Private cUST_VAT_REG_NUMField As String

    Private sUMM_COMM_CODEField As String

    Private oTHER_TAXField As Decimal

    Private oTHER_TAXFieldSpecified As Boolean

    Private vAT_INVOICE_REFField As String

    Private aLT_TAX_INDField As String

    Private mODIFIERField As String

    Private tIP_AMOUNTField As Decimal

    Private tIP_AMOUNTFieldSpecified As Boolean

    Private tIP2_AMOUNTField As Decimal

    Private tIP2_AMOUNTFieldSpecified As Boolean

    Private fOOD_AMOUNTField As Decimal

    Private fOOD_AMOUNTFieldSpecified As Boolean

    Private bEVERAGE_AMOUNTField As Decimal

    Private bEVERAGE_AMOUNTFieldSpecified As Boolean

    Private sERVER_IDField As String

    Private dURATIONField As String

    Private nO_SHOW_INDField As String

    Private aRRIVAL_DATEField As String

    Private dEPARTURE_DATEField As String

    Private eXTRA_CHARGESField As Decimal

    Private eXTRA_CHARGESFieldSpecified As Boolean

    Private eXTRAS_AMOUNTField As Decimal

    Private eXTRAS_AMOUNTFieldSpecified As Boolean

    Private rOOM_RATEField As Decimal

    Private rOOM_RATEFieldSpecified As Boolean

    Private rOOM_TAXField As Decimal

    Private rOOM_TAXFieldSpecified As Boolean

    Private fIRE_SAFETY_INDField As String

    Private kEY_SERIAL_NUMBERField As String

    Private pIN_BLOCKField As String

    ''' <summary>
    ''' Decimal with its own flag, unlike SURCHARGE_AMOUNT further down, which is a String with no
    ''' flag and is written exactly as typed.
    ''' </summary>
    Private cASHBACK_AMNTField As Decimal

    Private cASHBACK_AMNTFieldSpecified As Boolean

    Private dEBIT_TYPEField As String

    Private eBT_TYPEField As String

    Private eBT_VOUCHER_NUMField As String

    Private cHECK_TYPEField As String

    Private cHECK_NUMField As String

    Private aBA_NUMField As String

    Private aCH_TYPEField As String

    Private pT_TRN_TYPEField As String

    Private mICRField As String

    Private sTATEField As String

    Private lICENSEField As String

    Private mANAGER_NUMField As String

    Private cASHIER_NUMField As String

    Private pAY_INFOField As String

    Private tRANS_IDField As String

    Private gIFT_SEQ_NUMField As Integer

    Private gIFT_SEQ_NUMFieldSpecified As Boolean

    Private tOT_NUM_CARDSField As Integer

    Private tOT_NUM_CARDSFieldSpecified As Boolean

    Private pARTIAL_REDEMPTION_FLAGField As String

    Private pROMO_CODEField As String

    Private eMP_NUMField As String

    ''' <summary>
    ''' SafeClone masks none of the CUSTOMER_ name, contact and address values that follow. Among
    ''' the CUSTOMER_ members, only CUSTOMER_ID_NUM and CUSTOMER_SSN are in its list.
    ''' </summary>
    Private cUSTOMER_FIRSTNAMEField As String

    Private cUSTOMER_MIDNAMEField As String

    Private cUSTOMER_LASTNAMEField As String

    Private cUSTOMER_FULLNAMEField As String

    Private cUSTOMER_EMAILField As String

    Private cUSTOMER_PHONEField As String

    Private cUSTOMER_SECONDARY_PHONEField As String

    Private cUSTOMER_STREETField As String

    Private cUSTOMER_STREET2Field As String

    Private cUSTOMER_CITYField As String

    Private cUSTOMER_STATEField As String

    Private cUSTOMER_ZIPField As String

    Private cUSTOMER_COUNTRYField As String

    Private cUSTOMER_BANKField As String

    Private cUSTOMER_IP_ADDRESSField As String

    Private cUSTOMER_ID_TYPEField As String

    Private cUSTOMER_ID_NUMField As String

    Private cUSTOMER_ACCT_TYPEField As String

    Private cUSTOMER_ID_MMField As String

    Private cUSTOMER_ID_DDField As String

    Private cUSTOMER_ID_YYField As String

    Private cUSTOMER_SSNField As String

    Private cUSTOMER_SSN_LAST4Field As String

    Private cUSTOMER_DOBField As String

    Private sHIPTO_FIRSTNAMEField As String

    Private sHIPTO_MIDNAMEField As String

    Private sHIPTO_LASTNAMEField As String

    Private sHIPTO_FULLNAMEField As String

    Private sHIPTO_EMAILField As String

    Private sHIPTO_PHONEField As String

    Private sHIPTO_SECONDARY_PHONEField As String

    Private sHIPTO_STREETField As String

    Private sHIPTO_STREET2Field As String

    Private sHIPTO_CITYField As String

    Private sHIPTO_STATEField As String

    Private sHIPTO_COUNTRYField As String

    Private sHIPTO_ZIPField As String

    ''' <summary>
    ''' The billing address group is outside SafeClone's list, so every billing value assigned
    ''' appears in full in ToString output.
    ''' </summary>
    Private bILLING_ADDRESSField As String

    Private bILLING_ADDRESS2Field As String

    Private bILLING_CITYField As String

    Private bILLING_STATEField As String

    Private bILLING_COUNTRYField As String

    Private bILLING_ZIPField As String

    Private bILLING_PHONEField As String

    Private pHONE_ORD_TIMEField As String

    Private pAYEEField As String

    Private cOL_1Field As String

    Private cOL_2Field As String

    Private cOL_3Field As String

    Private sTMT_NAMEField As String

    Private sTMT_DESCField As String

    Private sTMT_INFOField As String

    Private tRACKING_IDField As String

    Private cUSTOMER_REG_DATEField As String

    Private iTEM_CATGRY_CODEField As String

    Private eXISTING_CUSTOMER_INDField As String

    Private mEDIUM_CODEField As String

    Private pERIOD_CODEField As String

    Private dELIVERY_TYPEField As String

    Private sHIPPING_HANDLING_COSTField As String

    Private tERMS_CONDITION_VERSIONField As String

    Private mANAGE_TYPEField As String

    ''' <summary>
    ''' The Strings from SOURCE to ISSUENUMBER carry no flags. Each element is written only while
    ''' its value is not Nothing.
    ''' </summary>
    Private sOURCEField As String
    Private pOS_CAPABILITYField As String
    Private pOS_ENTRY_MODEField As String
    Private pOS_AUTH_SRCField As String
    Private pOS_CARD_IDField As String
    Private bANKNET_DATEField As String
    Private mCCField As String
    Private rETURN_ACIField As String
    Private rEFERENCEField As String
    Private vALID_CODEField As String
    Private rETRYField As String
    Private iSSUENUMBERField As String

    Private dEVICE_IDField As Integer

    Private dEVICE_IDFieldSpecified As Boolean

    Private pIPELINE_STATUSField As TransactionPipelineStatus

    Private pIPELINE_STATUSFieldSpecified As Boolean

    Private sIG_DATAField As String

    Private cUST_LOCALEField As String

    ''' <summary>
    ''' Integer count with a flag, so an explicit 0 still writes a NUM_RECEIPTS element holding 0,
    ''' while a count never assigned writes nothing.
    ''' </summary>
    Private nUM_RECEIPTSField As Integer

    Private nUM_RECEIPTSFieldSpecified As Boolean

    Private bATCH_TRACE_IDField As String

    Private rESPONSEField As PaymentResponse

    ''' <summary>
    ''' REQUEST_SEQ_NUM, BATCH_SEQ_NUM and INTRN_SEQ_NUM are independent Integers with their own
    ''' flags. Nothing in this record increments or assigns them.
    ''' </summary>
    Private rEQUEST_SEQ_NUMField As Integer

    Private rEQUEST_SEQ_NUMFieldSpecified As Boolean

    Private bATCH_SEQ_NUMField As Integer

    Private bATCH_SEQ_NUMFieldSpecified As Boolean

    Private iNTRN_SEQ_NUMField As Integer

    Private iNTRN_SEQ_NUMFieldSpecified As Boolean

    Private mIMETYPEField As String

    Private pAYMENT_MEDIAField As String

    Private pROCESSOR_IDField As String

    Private sTATUS_CODEField As String

    Private tRANS_DATEField As String

    Private tRANS_TIMEField As String

    ''' <summary>
    ''' TRANS_SEQ_NUM is an Integer with a flag, while ORIG_SEQ_NUM further down is a String without
    ''' one. Moving a value between them needs an explicit conversion.
    ''' </summary>
    Private tRANS_SEQ_NUMField As Integer

    Private tRANS_SEQ_NUMFieldSpecified As Boolean

    Private rESERVED1Field As String

    Private rESERVED2Field As String

    Private rESERVED3Field As String

    Private rESERVED4Field As String

    Private rESERVED5Field As String

    Private rESERVED6Field As String

    Private rESERVED7Field As String

    Private rESERVED8Field As String

    Private rESERVED9Field As String

    Private sAF_AUTH_CODEField As String

    ''' <summary>
    ''' Typed by the StoreAndForward enum. Its flag starts False, so SAF_STATUS is left out of the
    ''' XML until it is assigned.
    ''' </summary>
    Private sAF_STATUSField As Ixdara.PAYwarePC.StoreAndForward.SafStatus

    Private sAF_STATUSFieldSpecified As Boolean

    Private sAF_COMM_FAILURE_FLOORField As Decimal

    Private sAF_COMM_FAILURE_FLOORFieldSpecified As Boolean

    Private sAF_MGR_USER_IDField As String

    Private sAF_MGR_USER_PWField As String

    Private rETURN_RECEIPT_XMLField As Boolean

    Private rECEIPT_XMLField As String

    Private sOURCE_TYPEField As String

    ''' <summary>
    ''' ITEM_SEQ_NUM is a String and is written exactly as assigned. The ITEM_ amount, quantity,
    ''' rate and unit cost members below are Decimals with flags.
    ''' </summary>
    Private ITEM_SEQ_NUMField As String

    Private iTEM_AMOUNTField As Decimal

    Private ITEM_AMOUNTFieldSpecified As Boolean

    Private iTEM_COMM_CODEField As String

    Private iTEM_DESCField As String

    Private iTEM_DISCOUNT_AMOUNTField As Decimal

    Private iTEM_DISCOUNT_AMOUNTFieldSpecified As Boolean

    Private iTEM_DISCOUNT_INDField As String

    Private iTEM_PROD_CODEField As String

    Private ITEM_QUANTITYFieldSpecified As Boolean
    Private iTEM_QUANTITYField As Decimal

    Private ITEM_TAX_AMOUNTFieldSpecified As Boolean
    Private iTEM_TAX_AMOUNTField As Decimal

    Private iTEM_TAX_INDField As String

    Private ITEM_TAX_RATEFieldSpecified As Boolean
    Private iTEM_TAX_RATEField As Decimal

    Private iTEM_TAX_TYPEField As String

    Private ITEM_UNIT_COSTFieldSpecified As Boolean
    Private iTEM_UNIT_COSTField As Decimal

    Private iTEM_UOMField As String

    Private oRIG_PURCH_DATAField As String

    Private gIFT_TRAN_IDField As String

    Private oRIG_SEQ_NUMField As String

    Private lANE_NUMBERField As String

    Private tRANSACTION_IDField As String

    Private dM_TYPE_INDField As String

    Private uCAF_INDICATORField As String

    Private bANK_ACCOUNT_TYPEField As String

    Private sURCHARGE_AMOUNTField As String

    Private bILLPAYField As String

    Private cASH_ADVANCE_FLAGField As String

    Private aMOUNT_HEALTHCAREField As String

    Private aMOUNT_PRESCRIPTIONField As String

    Private aMOUNT_VISIONField As String

    Private aMOUNT_DENTALField As String

    Private aMOUNT_CLINICField As String

    Private tICKET_NUMField As String

    Private cARD_COSTField As String

    Private eSCHEATABLEField As String

    Private uSER_1Field As String

    Private uSER_2Field As String

    Private eCHO_BACKField As String

    Private tARGET_EMB_NUMField As String

    Private dL_NUMBERField As String

    Private cUSTOMER_ID_STATEField As String

    Private tENDER_TYPEField As String

    Private dL_STATEField As String

    Private cHECK_IN_DATEField As String

    Private bILLING_CONTROL_NUMField As String

    Private aAVField As String

    ''' <summary>
    ''' Visual Basic ignores case in identifiers, so the mixed case at the end of this name changes
    ''' nothing. The TRANSACTION_CODE property reads and writes this same field.
    ''' </summary>
    Private tRANSACTION_CODEFIeld As String

    Private oTHERNAMEField As String
    Private sALE_TYPEField As String
    Private cUSTOMER_ADDRESSField As String
    Private iD_STATEField As String
    Private rEF_TROUTDField As String
    Private bALANCE_ENQField As String
    ''' <summary>
    ''' The RETAIL_ITEM fields form six numbered triples of description, quantity and amount,
    ''' eighteen optional Strings in all. Nothing here keeps a triple complete, so any one of the
    ''' three may be sent alone.
    ''' </summary>
    Private rETAIL_DEPT_NAMEField As String
    Private rETAIL_ITEM_DESC_1Field As String
    Private rETAIL_ITEM_QTY_1Field As String
    Private rETAIL_ITEM_AMT_1Field As String
    Private rETAIL_ITEM_DESC_2Field As String
    Private rETAIL_ITEM_QTY_2Field As String
    Private rETAIL_ITEM_AMT_2Field As String
    Private rETAIL_ITEM_DESC_3Field As String
    Private rETAIL_ITEM_QTY_3Field As String
    Private rETAIL_ITEM_AMT_3Field As String
    Private rETAIL_ITEM_DESC_4Field As String
    Private rETAIL_ITEM_QTY_4Field As String
    Private rETAIL_ITEM_AMT_4Field As String
    Private rETAIL_ITEM_DESC_5Field As String
    Private rETAIL_ITEM_QTY_5Field As String
    Private rETAIL_ITEM_AMT_5Field As String
    Private rETAIL_ITEM_DESC_6Field As String
    Private rETAIL_ITEM_QTY_6Field As String
    Private rETAIL_ITEM_AMT_6Field As String
    ''' <summary>
    ''' The TAD_AMNT fields come in five numbered triples of type, amount and sign, fifteen separate
    ''' optional Strings. Any subset of them can be written.
    ''' </summary>
    Private tAD_AMNT_TYPE_1Field As String
    Private tAD_AMNT_1Field As String
    Private tAD_AMNT_SIGN_1Field As String
    Private tAD_AMNT_TYPE_2Field As String
    Private tAD_AMNT_2Field As String
    Private tAD_AMNT_SIGN_2Field As String
    Private tAD_AMNT_TYPE_3Field As String
    Private tAD_AMNT_3Field As String
    Private tAD_AMNT_SIGN_3Field As String
    Private tAD_AMNT_TYPE_4Field As String
    Private tAD_AMNT_4Field As String
    Private tAD_AMNT_SIGN_4Field As String
    Private tAD_AMNT_TYPE_5Field As String
    Private tAD_AMNT_5Field As String
    Private tAD_AMNT_SIGN_5Field As String
    ''' <summary>
    ''' The TAA fields come in four numbered triples of TAA, quantity and amount, twelve optional
    ''' Strings. No check runs across the members of a triple.
    ''' </summary>
    Private tAA_1Field As String
    Private tAA_QTY_1Field As String
    Private tAA_AMT_1Field As String
    Private tAA_2Field As String
    Private tAA_QTY_2Field As String
    Private tAA_AMT_2Field As String
    Private tAA_3Field As String
    Private tAA_QTY_3Field As String
    Private tAA_AMT_3Field As String
    Private tAA_4Field As String
    Private tAA_QTY_4Field As String
    Private tAA_AMT_4Field As String
    Private mAC_BLOCKField As String
    Private kEY_POINTERField As String

    Private mAC_DATAField As MACData

    Private iNTERAC_HOST_SEQ_NUMField As String

    Private cURRENT_TRANSACTION_STATUSField As CurrentTransactionStatus
    Private eCS_INDField As String
    Private pAYEE_FIRSTNAMEField As String
    Private pAYEE_LASTNAMEField As String
    Private pAYEE_MIDNAMEField As String
    Private pAYEE_STREETField As String
    Private pAYEE_STREET2Field As String
    Private pAYEE_CITYField As String
    Private pAYEE_STATEField As String
    Private pAYEE_ZIPField As String
    Private pAYEE_SSNField As String
    Private pAYEE_DL_NUMBERField As String
    Private pAYEE_DL_STATEField As String
    Private pAYEE_PHONEField As String
    Private tARGET_ACCT_NUMField As String
    Private sERVICE_LEVELField As String
    Private pARTIAL_AUTHField As String
    Private iS_SIM_RECEIPTField As Boolean

    ''' <summary>
    ''' Public field written as a PRODUCT_DATA wrapper element with one PRODUCT_CODE element per
    ''' array item. CopyTo and SafeClone walk properties only, so this array is never copied or
    ''' masked by them. ToString shows the clone's own empty array, not this one.
    ''' </summary>
    <System.Xml.Serialization.XmlArray("PRODUCT_DATA"), _
    System.Xml.Serialization.XmlArrayItem("PRODUCT_CODE")> _
    Public PRODUCT_DATA_1() As String

    ''' <summary>
    ''' New records start with FUNCTION_TYPE marked as set and a one-slot product array. Every other
    ''' Specified flag starts False, so no number or enum element is written until its property is
    ''' assigned.
    ''' </summary>
    Public Sub New()
        ' XmlSerializer needs this public parameterless constructor. If New were given required
        ' parameters without a parameterless one kept, building the serializer in ToString would
        ' fail, and ToString would return error text instead of XML.
        MyBase.New()
        ' Without this line FUNCTION_TYPE would be left out of the XML unless something assigned
        ' it.
        Me.fUNCTION_TYPEFieldSpecified = True

        ' Gives PRODUCT_DATA_1 a single slot holding Nothing. The array itself is never Nothing
        ' after construction, and index 0 can be assigned directly. A second code needs ReDim
        ' Preserve first.
        ReDim PRODUCT_DATA_1(0)

    End Sub

    Public Property FUNCTION_TYPE() As FunctionType
        Get
            ' Reads ignore the stored field and always give PAYMENT. XML output, CopyTo and
            ' SafeClone therefore all carry PAYMENT, whatever was last assigned through the
            ' setter.
            Return FunctionType.PAYMENT
        End Get
        Set(ByVal value As FunctionType)
            ' The assigned value is kept in the field, but the getter above never returns it. To
            ' change what FUNCTION_TYPE serializes, change the getter; assigning a different value
            ' from a caller has no visible effect.
            Me.fUNCTION_TYPEField = value
            Me.fUNCTION_TYPEFieldSpecified = True
        End Set
    End Property

    ''' <summary>
    ''' The constructor sets this True. Assigning False is the only way to leave FUNCTION_TYPE out
    ''' of the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FUNCTION_TYPESpecified() As Boolean
        Get
            ' Reads True on any record fresh from New, because the constructor sets the field
            ' before a caller can reach it.
            Return Me.fUNCTION_TYPEFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            ' Assigning False here is undone by any later FUNCTION_TYPE assignment, because that
            ' setter turns the flag back on.
            Me.fUNCTION_TYPEFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Enum values are written as the member name, not the number. Renaming a TransactionCommand
    ''' member therefore changes the XML. A record whose COMMAND was never assigned sends no COMMAND
    ''' element.
    ''' </summary>
    Public Property COMMAND() As TransactionCommand
        Get
            ' Before any assignment this returns the enum's default value while COMMANDSpecified
            ' is False. Code that branches on COMMAND should check the flag first.
            Return Me.cOMMANDField
        End Get
        Set(ByVal value As TransactionCommand)
            Me.cOMMANDField = value
            ' Because the setter sets the flag, callers never need to set COMMANDSpecified
            ' themselves for the element to appear.
            Me.cOMMANDFieldSpecified = True
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML. The serializer still reads it by its
    ''' XxxSpecified name to decide whether COMMAND is written. Setting it False after assigning
    ''' COMMAND suppresses the element but keeps the value in the record.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property COMMANDSpecified() As Boolean
        Get
            Return Me.cOMMANDFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cOMMANDFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as COMMAND. The element appears only after PAYMENT_TYPE is assigned, and it is
    ''' written as the PaymentType member name.
    ''' </summary>
    Public Property PAYMENT_TYPE() As PaymentType
        Get
            ' Comparing this to a PaymentType member without checking PAYMENT_TYPESpecified can
            ' match the default value on a record that never had a type assigned.
            Return Me.pAYMENT_TYPEField
        End Get
        Set(ByVal value As PaymentType)
            Me.pAYMENT_TYPEField = value
            ' Reassigning the current value still sets the flag. It is the act of assignment, not
            ' a change of value, that puts PAYMENT_TYPE in the XML.
            Me.pAYMENT_TYPEFieldSpecified = True
        End Set
    End Property

    ''' <summary>
    ''' Pairs with PAYMENT_TYPE exactly as COMMANDSpecified pairs with COMMAND.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PAYMENT_TYPESpecified() As Boolean
        Get
            Return Me.pAYMENT_TYPEFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.pAYMENT_TYPEFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Long with a Specified flag. A CLIENT_ID of 0 is sent only if it was assigned explicitly.
    ''' </summary>
    Public Property CLIENT_ID() As Long
        Get
            ' Returns 0 on a record whose CLIENT_ID was never assigned, the same as an explicit 0.
            ' Only CLIENT_IDSpecified tells the two apart.
            Return Me.cLIENT_IDField
        End Get
        Set(ByVal value As Long)
            Me.cLIENT_IDField = value
            Me.cLIENT_IDFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CLIENT_IDSpecified() As Boolean
        Get
            Return Me.cLIENT_IDFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cLIENT_IDFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' String properties carry no Specified flag. Nothing leaves the USER_ID element out, while an
    ''' empty string writes an empty USER_ID element.
    ''' </summary>
    Public Property USER_ID() As String
        Get
            Return Me.uSER_IDField
        End Get
        Set(ByVal value As String)
            Me.uSER_IDField = value
        End Set
    End Property

    ''' <summary>
    ''' Masked by SafeClone when non-empty, so ToString never prints it. The real value stays in
    ''' this record and is copied as it is by CopyTo.
    ''' </summary>
    Public Property USER_PW() As String
        Get
            Return Me.uSER_PWField
        End Get
        Set(ByVal value As String)
            Me.uSER_PWField = value
        End Set
    End Property

    ''' <summary>
    ''' Written as element text, so characters such as less-than and ampersand in a statement are
    ''' escaped by the serializer and read back unchanged.
    ''' </summary>
    Public Property SQL_STMNT() As String
        Get
            Return Me.sQL_STMNTField
        End Get
        Set(ByVal value As String)
            Me.sQL_STMNTField = value
        End Set
    End Property

    ''' <summary>
    ''' Masked by SafeClone under this exact name. CopyTo copies the real value.
    ''' </summary>
    Public Property PASSWORD() As String
        Get
            Return Me.pASSWORDField
        End Get
        Set(ByVal value As String)
            Me.pASSWORDField = value
        End Set
    End Property

    ''' <summary>
    ''' Held here in full. SafeClone replaces a non-empty value with the marker text, and CopyTo
    ''' copies it unchanged. SafeClone matches it by this exact property name.
    ''' </summary>
    Public Property ACCT_NUM() As String
        Get
            Return Me.aCCT_NUMField
        End Get
        Set(ByVal value As String)
            Me.aCCT_NUMField = value
        End Set
    End Property

    ''' <summary>
    ''' EXP_MONTH, EXP_DATE and EXP_YEAR are all masked by SafeClone under these exact names.
    ''' </summary>
    Public Property EXP_MONTH() As String
        Get
            ' A String, so a leading zero such as 05 survives. An Integer property would have
            ' written 5.
            Return Me.eXP_MONTHField
        End Get
        Set(ByVal value As String)
            Me.eXP_MONTHField = value
        End Set
    End Property

    ''' <summary>
    ''' No check ties EXP_DATE to EXP_MONTH and EXP_YEAR. A request may carry any combination of the
    ''' three, and each is written only when not Nothing.
    ''' </summary>
    Public Property EXP_DATE() As String
        Get
            Return Me.eXP_DATEField
        End Get
        Set(ByVal value As String)
            Me.eXP_DATEField = value
        End Set
    End Property

    ''' <summary>
    ''' Written as given, so a two-digit year stays two digits and a four-digit year stays four. No
    ''' date handling happens here.
    ''' </summary>
    Public Property EXP_YEAR() As String
        Get
            Return Me.eXP_YEARField
        End Get
        Set(ByVal value As String)
            Me.eXP_YEARField = value
        End Set
    End Property

    ''' <summary>
    ''' Masked by SafeClone when non-empty. An empty TRACK_DATA is left out of the logged XML
    ''' altogether.
    ''' </summary>
    Public Property TRACK_DATA() As String
        Get
            Return Me.tRACK_DATAField
        End Get
        Set(ByVal value As String)
            Me.tRACK_DATAField = value
        End Set
    End Property

    ''' <summary>
    ''' Decimals are written in invariant culture with the scale they carry. A value holding 12.5 is
    ''' written as 12.5, and one holding 12.50 as 12.50. No rounding to two places happens in this
    ''' record.
    ''' </summary>
    Public Property TRANS_AMOUNT() As Decimal
        Get
            Return Me.tRANS_AMOUNTField
        End Get
        Set(ByVal value As Decimal)
            ' Negative values and zero are stored as given. This record checks neither sign nor
            ' range.
            Me.tRANS_AMOUNTField = value
            Me.tRANS_AMOUNTFieldSpecified = True
        End Set
    End Property

    ''' <summary>
    ''' Assigning 0 to TRANS_AMOUNT still sets this flag, so an explicit zero is written as
    ''' &lt;TRANS_AMOUNT&gt;0&lt;/TRANS_AMOUNT&gt;. An amount never assigned is left out. Once an
    ''' amount is set, clearing this flag is the only way to omit it.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TRANS_AMOUNTSpecified() As Boolean
        Get
            Return Me.tRANS_AMOUNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.tRANS_AMOUNTFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Masked by SafeClone by name, like the card number and expiry fields.
    ''' </summary>
    Public Property CARDHOLDER() As String
        Get
            Return Me.cARDHOLDERField
        End Get
        Set(ByVal value As String)
            Me.cARDHOLDERField = value
        End Set
    End Property

    ''' <summary>
    ''' Plain String with no masking and no length check. An invoice text of any length is written
    ''' as assigned.
    ''' </summary>
    Public Property INVOICE() As String
        Get
            Return Me.iNVOICEField
        End Get
        Set(ByVal value As String)
            Me.iNVOICEField = value
        End Set
    End Property

    ''' <summary>
    ''' Integer here, while REF_TROUTD is a String. Moving a value between the two needs an explicit
    ''' conversion.
    ''' </summary>
    Public Property TROUTD() As Integer
        Get
            Return Me.tROUTDField
        End Get
        Set(ByVal value As Integer)
            Me.tROUTDField = value
            Me.tROUTDFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TROUTDSpecified() As Boolean
        Get
            ' Reports whether TROUTD will be written, not whether its value is non-zero, so a
            ' record given TROUTD = 0 reports True. If a record is read back from XML, an absent
            ' element leaves this False, so the flag also shows which elements the text carried.
            Return Me.tROUTDFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.tROUTDFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' SByte holds -128 to 127. A caller converting a wider number fails at that conversion, before
    ''' anything is sent.
    ''' </summary>
    Public Property PRESENT_FLAG() As SByte
        Get
            Return Me.pRESENT_FLAGField
        End Get
        Set(ByVal value As SByte)
            ' Any SByte is accepted. Assigning -1 stores -1 and writes a PRESENT_FLAG element
            ' holding -1.
            Me.pRESENT_FLAGField = value
            Me.pRESENT_FLAGFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PRESENT_FLAGSpecified() As Boolean
        Get
            Return Me.pRESENT_FLAGFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.pRESENT_FLAGFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' A free String, not a Boolean, so any text passes through unchanged. Nothing here normalizes
    ''' it to true or false.
    ''' </summary>
    Public Property FORCE_FLAG() As String
        Get
            Return Me.fORCE_FLAGField
        End Get
        Set(ByVal value As String)
            Me.fORCE_FLAGField = value
        End Set
    End Property

 
    ''' <summary>
    ''' Like FORCE_FLAG, a String with no flag. Nothing leaves QUASICASH out of the request.
    ''' </summary>
    Public Property QUASICASH() As String
        Get
            Return Me.qUASICASHField
        End Get
        Set(ByVal value As String)
            Me.qUASICASHField = value
        End Set
    End Property

    ''' <summary>
    ''' Not in SafeClone's list, so an assigned code is visible in ToString output.
    ''' </summary>
    Public Property AUTH_CODE() As String
        Get
            Return Me.aUTH_CODEField
        End Get
        Set(ByVal value As String)
            Me.aUTH_CODEField = value
        End Set
    End Property

    ''' <summary>
    ''' SHIFT_ID and CLERK_ID are independent Strings. This record never assigns either one itself.
    ''' </summary>
    Public Property SHIFT_ID() As String
        Get
            Return Me.sHIFT_IDField
        End Get
        Set(ByVal value As String)
            Me.sHIFT_IDField = value
        End Set
    End Property

    Public Property CLERK_ID() As String
        Get
            Return Me.cLERK_IDField
        End Get
        Set(ByVal value As String)
            Me.cLERK_IDField = value
        End Set
    End Property

 
    Public Property ECOMM_GOODS_IND() As String
        Get
            Return Me.eCOMM_GOODS_INDField
        End Get
        Set(ByVal value As String)
            Me.eCOMM_GOODS_INDField = value
        End Set
    End Property

    ''' <summary>
    ''' A String flag, separate from the Integer TRANS_SEQ_NUM further down. Assigning one does not
    ''' set the other.
    ''' </summary>
    Public Property TRANS_SEQ_FLAG() As String
        Get
            Return Me.tRANS_SEQ_FLAGField
        End Get
        Set(ByVal value As String)
            Me.tRANS_SEQ_FLAGField = value
        End Set
    End Property

    Public Property POST_TYPE() As String
        Get
            Return Me.pOST_TYPEField
        End Get
        Set(ByVal value As String)
            Me.pOST_TYPEField = value
        End Set
    End Property

    ''' <summary>
    ''' Not in SafeClone's list, so its content is copied unchanged into the logged XML.
    ''' </summary>
    Public Property CDD_DATA() As String
        Get
            Return Me.cDD_DATAField
        End Get
        Set(ByVal value As String)
            Me.cDD_DATAField = value
        End Set
    End Property

    ''' <summary>
    ''' Masked by SafeClone when non-empty.
    ''' </summary>
    Public Property CVV2() As String
        Get
            Return Me.cVV2Field
        End Get
        Set(ByVal value As String)
            Me.cVV2Field = value
        End Set
    End Property

    ''' <summary>
    ''' Same SByte range and Specified rule as PRESENT_FLAG.
    ''' </summary>
    Public Property CV_PRESENCE_IND() As SByte
        Get
            Return Me.cV_PRESENCE_INDField
        End Get
        Set(ByVal value As SByte)
            Me.cV_PRESENCE_INDField = value
            Me.cV_PRESENCE_INDFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CV_PRESENCE_INDSpecified() As Boolean
        Get
            Return Me.cV_PRESENCE_INDFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cV_PRESENCE_INDFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Another SByte with a flag. An assigned 0 is written as 0, while an unassigned one is left
    ''' out.
    ''' </summary>
    Public Property CARD_ID_CODE() As SByte
        Get
            Return Me.cARD_ID_CODEField
        End Get
        Set(ByVal value As SByte)
            Me.cARD_ID_CODEField = value
            Me.cARD_ID_CODEFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CARD_ID_CODESpecified() As Boolean
        Get
            Return Me.cARD_ID_CODEFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cARD_ID_CODEFieldSpecified = value
        End Set
    End Property

    Public Property CV_RSP_TYPE() As String
        Get
            Return Me.cV_RSP_TYPEField
        End Get
        Set(ByVal value As String)
            Me.cV_RSP_TYPEField = value
        End Set
    End Property

    ''' <summary>
    ''' CAVV, XID and ECI are plain Strings that SafeClone copies in full into its clone.
    ''' </summary>
    Public Property CAVV() As String
        Get
            Return Me.cAVVField
        End Get
        Set(ByVal value As String)
            Me.cAVVField = value
        End Set
    End Property

    Public Property XID() As String
        Get
            Return Me.xIDField
        End Get
        Set(ByVal value As String)
            Me.xIDField = value
        End Set
    End Property

    Public Property ECI() As String
        Get
            Return Me.eCIField
        End Get
        Set(ByVal value As String)
            Me.eCIField = value
        End Set
    End Property

    ''' <summary>
    ''' RECURRING and INSTALLMENT are Strings without flags, unlike the Integer INSTALLMENT_NUM and
    ''' INSTALLMENT_TOTAL that follow.
    ''' </summary>
    Public Property RECURRING() As String
        Get
            Return Me.rECURRINGField
        End Get
        Set(ByVal value As String)
            Me.rECURRINGField = value
        End Set
    End Property

    Public Property INSTALLMENT() As String
        Get
            Return Me.iNSTALLMENTField
        End Get
        Set(ByVal value As String)
            Me.iNSTALLMENTField = value
        End Set
    End Property

    ''' <summary>
    ''' The setters accept any Integer. Nothing in this record keeps INSTALLMENT_NUM within
    ''' INSTALLMENT_TOTAL.
    ''' </summary>
    Public Property INSTALLMENT_NUM() As Integer
        Get
            Return Me.iNSTALLMENT_NUMField
        End Get
        Set(ByVal value As Integer)
            Me.iNSTALLMENT_NUMField = value
            Me.iNSTALLMENT_NUMFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property INSTALLMENT_NUMSpecified() As Boolean
        Get
            Return Me.iNSTALLMENT_NUMFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.iNSTALLMENT_NUMFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning the total does not set INSTALLMENT_NUMSpecified. With only the total assigned, the
    ''' INSTALLMENT_NUM element is omitted.
    ''' </summary>
    Public Property INSTALLMENT_TOTAL() As Integer
        Get
            Return Me.iNSTALLMENT_TOTALField
        End Get
        Set(ByVal value As Integer)
            Me.iNSTALLMENT_TOTALField = value
            Me.iNSTALLMENT_TOTALFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property INSTALLMENT_TOTALSpecified() As Boolean
        Get
            Return Me.iNSTALLMENT_TOTALFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.iNSTALLMENT_TOTALFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' CMRCL_FLAG and COMMERCIAL_FLAG are separate fields written as separate elements. Assigning
    ''' one leaves the other as it was.
    ''' </summary>
    Public Property CMRCL_FLAG() As String
        Get
            Return Me.cMRCL_FLAGField
        End Get
        Set(ByVal value As String)
            Me.cMRCL_FLAGField = value
        End Set
    End Property

    Public Property COMMERCIAL_FLAG() As String
        Get
            Return Me.cOMMERCIAL_FLAGField
        End Get
        Set(ByVal value As String)
            Me.cOMMERCIAL_FLAGField = value
        End Set
    End Property

    Public Property CUSTOMER_CODE() As String
        Get
            Return Me.cUSTOMER_CODEField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_CODEField = value
        End Set
    End Property

    Public Property PURCHASE_ID() As String
        Get
            Return Me.pURCHASE_IDField
        End Get
        Set(ByVal value As String)
            Me.pURCHASE_IDField = value
        End Set
    End Property

    ''' <summary>
    ''' PC_TAX_FLAG is a String that is not tied to TAX_AMOUNT. Setting one does not set the other's
    ''' value or flag.
    ''' </summary>
    Public Property PC_TAX_FLAG() As String
        Get
            Return Me.pC_TAX_FLAGField
        End Get
        Set(ByVal value As String)
            Me.pC_TAX_FLAGField = value
        End Set
    End Property

    Public Property TAX_AMOUNT() As Decimal
        Get
            Return Me.tAX_AMOUNTField
        End Get
        Set(ByVal value As Decimal)
            Me.tAX_AMOUNTField = value
            Me.tAX_AMOUNTFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TAX_AMOUNTSpecified() As Boolean
        Get
            Return Me.tAX_AMOUNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.tAX_AMOUNTFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' ALT_TAX_AMOUNT, ALT_TAX_ID and ALT_TAX_IND are three separate members. Assigning the amount
    ''' neither requires nor sets the other two.
    ''' </summary>
    Public Property ALT_TAX_AMOUNT() As Decimal
        Get
            Return Me.aLT_TAX_AMOUNTField
        End Get
        Set(ByVal value As Decimal)
            Me.aLT_TAX_AMOUNTField = value
            Me.aLT_TAX_AMOUNTFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ALT_TAX_AMOUNTSpecified() As Boolean
        Get
            Return Me.aLT_TAX_AMOUNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.aLT_TAX_AMOUNTFieldSpecified = value
        End Set
    End Property

    Public Property ALT_TAX_ID() As String
        Get
            Return Me.aLT_TAX_IDField
        End Get
        Set(ByVal value As String)
            Me.aLT_TAX_IDField = value
        End Set
    End Property

    Public Property FREIGHT_AMOUNT() As Decimal
        Get
            Return Me.fREIGHT_AMOUNTField
        End Get
        Set(ByVal value As Decimal)
            Me.fREIGHT_AMOUNTField = value
            Me.fREIGHT_AMOUNTFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FREIGHT_AMOUNTSpecified() As Boolean
        Get
            Return Me.fREIGHT_AMOUNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.fREIGHT_AMOUNTFieldSpecified = value
        End Set
    End Property

    Public Property DUTY_AMOUNT() As Decimal
        Get
            Return Me.dUTY_AMOUNTField
        End Get
        Set(ByVal value As Decimal)
            Me.dUTY_AMOUNTField = value
            Me.dUTY_AMOUNTFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property DUTY_AMOUNTSpecified() As Boolean
        Get
            Return Me.dUTY_AMOUNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.dUTY_AMOUNTFieldSpecified = value
        End Set
    End Property

    Public Property DISCOUNT_AMOUNT() As Decimal
        Get
            Return Me.dISCOUNT_AMOUNTField
        End Get
        Set(ByVal value As Decimal)
            Me.dISCOUNT_AMOUNTField = value
            Me.dISCOUNT_AMOUNTFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property DISCOUNT_AMOUNTSpecified() As Boolean
        Get
            Return Me.dISCOUNT_AMOUNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.dISCOUNT_AMOUNTFieldSpecified = value
        End Set
    End Property

    Public Property TOTAL_AMOUNT() As Decimal
        Get
            Return Me.tOTAL_AMOUNTField
        End Get
        Set(ByVal value As Decimal)
            Me.tOTAL_AMOUNTField = value
            Me.tOTAL_AMOUNTFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TOTAL_AMOUNTSpecified() As Boolean
        Get
            Return Me.tOTAL_AMOUNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.tOTAL_AMOUNTFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Zip codes are Strings, so leading zeros and letters are kept exactly. The same holds for
    ''' SHIP_FROM_ZIP_CODE below.
    ''' </summary>
    Public Property DEST_ZIP_CODE() As String
        Get
            Return Me.dEST_ZIP_CODEField
        End Get
        Set(ByVal value As String)
            Me.dEST_ZIP_CODEField = value
        End Set
    End Property

    Public Property DEST_COUNTRY_CODE() As String
        Get
            Return Me.dEST_COUNTRY_CODEField
        End Get
        Set(ByVal value As String)
            Me.dEST_COUNTRY_CODEField = value
        End Set
    End Property

    Public Property SHIP_FROM_ZIP_CODE() As String
        Get
            Return Me.sHIP_FROM_ZIP_CODEField
        End Get
        Set(ByVal value As String)
            Me.sHIP_FROM_ZIP_CODEField = value
        End Set
    End Property

    ''' <summary>
    ''' A String, so the serializer applies no date format. The caller's text is written unchanged.
    ''' </summary>
    Public Property ORDER_DATE() As String
        Get
            Return Me.oRDER_DATEField
        End Get
        Set(ByVal value As String)
            Me.oRDER_DATEField = value
        End Set
    End Property

    ''' <summary>
    ''' VAT_AMOUNT and VAT_RATE have separate flags, and this record never computes one from the
    ''' other.
    ''' </summary>
    Public Property VAT_AMOUNT() As Decimal
        Get
            Return Me.vAT_AMOUNTField
        End Get
        Set(ByVal value As Decimal)
            Me.vAT_AMOUNTField = value
            Me.vAT_AMOUNTFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property VAT_AMOUNTSpecified() As Boolean
        Get
            Return Me.vAT_AMOUNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.vAT_AMOUNTFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Written exactly as stored. This record does no scaling between a fraction and a percentage.
    ''' </summary>
    Public Property VAT_RATE() As Decimal
        Get
            Return Me.vAT_RATEField
        End Get
        Set(ByVal value As Decimal)
            Me.vAT_RATEField = value
            Me.vAT_RATEFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property VAT_RATESpecified() As Boolean
        Get
            Return Me.vAT_RATEFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.vAT_RATEFieldSpecified = value
        End Set
    End Property

    Public Property TAX_IND() As String
        Get
            Return Me.tAX_INDField
        End Get
        Set(ByVal value As String)
            Me.tAX_INDField = value
        End Set
    End Property

    ''' <summary>
    ''' NATIONAL_TAX is a Decimal with a flag, while NATIONAL_TAX_IND is a String without one.
    ''' Either may be sent alone.
    ''' </summary>
    Public Property NATIONAL_TAX() As Decimal
        Get
            Return Me.nATIONAL_TAXField
        End Get
        Set(ByVal value As Decimal)
            Me.nATIONAL_TAXField = value
            Me.nATIONAL_TAXFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property NATIONAL_TAXSpecified() As Boolean
        Get
            Return Me.nATIONAL_TAXFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.nATIONAL_TAXFieldSpecified = value
        End Set
    End Property

    Public Property NATIONAL_TAX_IND() As String
        Get
            Return Me.nATIONAL_TAX_INDField
        End Get
        Set(ByVal value As String)
            Me.nATIONAL_TAX_INDField = value
        End Set
    End Property

    ''' <summary>
    ''' Not in SafeClone's list, so a registration number assigned here appears in ToString output.
    ''' </summary>
    Public Property CUST_VAT_REG_NUM() As String
        Get
            Return Me.cUST_VAT_REG_NUMField
        End Get
        Set(ByVal value As String)
            Me.cUST_VAT_REG_NUMField = value
        End Set
    End Property

    Public Property SUMM_COMM_CODE() As String
        Get
            Return Me.sUMM_COMM_CODEField
        End Get
        Set(ByVal value As String)
            Me.sUMM_COMM_CODEField = value
        End Set
    End Property

    ''' <summary>
    ''' OTHER_TAX is independent of TAX_AMOUNT and NATIONAL_TAX. No sum of the tax fields is formed
    ''' here.
    ''' </summary>
    Public Property OTHER_TAX() As Decimal
        Get
            Return Me.oTHER_TAXField
        End Get
        Set(ByVal value As Decimal)
            Me.oTHER_TAXField = value
            Me.oTHER_TAXFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property OTHER_TAXSpecified() As Boolean
        Get
            Return Me.oTHER_TAXFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.oTHER_TAXFieldSpecified = value
        End Set
    End Property

    Public Property VAT_INVOICE_REF() As String
        Get
            Return Me.vAT_INVOICE_REFField
        End Get
        Set(ByVal value As String)
            Me.vAT_INVOICE_REFField = value
        End Set
    End Property

    Public Property ALT_TAX_IND() As String
        Get
            Return Me.aLT_TAX_INDField
        End Get
        Set(ByVal value As String)
            Me.aLT_TAX_INDField = value
        End Set
    End Property

    Public Property MODIFIER() As String
        Get
            Return Me.mODIFIERField
        End Get
        Set(ByVal value As String)
            Me.mODIFIERField = value
        End Set
    End Property

    ''' <summary>
    ''' TIP_AMOUNT and TIP2_AMOUNT are independent, and neither is added to TRANS_AMOUNT by this
    ''' record.
    ''' </summary>
    Public Property TIP_AMOUNT() As Decimal
        Get
            Return Me.tIP_AMOUNTField
        End Get
        Set(ByVal value As Decimal)
            Me.tIP_AMOUNTField = value
            Me.tIP_AMOUNTFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TIP_AMOUNTSpecified() As Boolean
        Get
            Return Me.tIP_AMOUNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.tIP_AMOUNTFieldSpecified = value
        End Set
    End Property

    Public Property TIP2_AMOUNT() As Decimal
        Get
            Return Me.tIP2_AMOUNTField
        End Get
        Set(ByVal value As Decimal)
            Me.tIP2_AMOUNTField = value
            Me.tIP2_AMOUNTFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TIP2_AMOUNTSpecified() As Boolean
        Get
            Return Me.tIP2_AMOUNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.tIP2_AMOUNTFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' FOOD_AMOUNT and BEVERAGE_AMOUNT are stored separately. Nothing checks that they add up to
    ''' any other amount.
    ''' </summary>
    Public Property FOOD_AMOUNT() As Decimal
        Get
            Return Me.fOOD_AMOUNTField
        End Get
        Set(ByVal value As Decimal)
            Me.fOOD_AMOUNTField = value
            Me.fOOD_AMOUNTFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FOOD_AMOUNTSpecified() As Boolean
        Get
            Return Me.fOOD_AMOUNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.fOOD_AMOUNTFieldSpecified = value
        End Set
    End Property

    Public Property BEVERAGE_AMOUNT() As Decimal
        Get
            Return Me.bEVERAGE_AMOUNTField
        End Get
        Set(ByVal value As Decimal)
            Me.bEVERAGE_AMOUNTField = value
            Me.bEVERAGE_AMOUNTFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property BEVERAGE_AMOUNTSpecified() As Boolean
        Get
            Return Me.bEVERAGE_AMOUNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.bEVERAGE_AMOUNTFieldSpecified = value
        End Set
    End Property

    Public Property SERVER_ID() As String
        Get
            Return Me.sERVER_IDField
        End Get
        Set(ByVal value As String)
            Me.sERVER_IDField = value
        End Set
    End Property

    ''' <summary>
    ''' A String, so a value such as 03 keeps its leading zero.
    ''' </summary>
    Public Property DURATION() As String
        Get
            Return Me.dURATIONField
        End Get
        Set(ByVal value As String)
            Me.dURATIONField = value
        End Set
    End Property

    Public Property NO_SHOW_IND() As String
        Get
            Return Me.nO_SHOW_INDField
        End Get
        Set(ByVal value As String)
            Me.nO_SHOW_INDField = value
        End Set
    End Property

    ''' <summary>
    ''' ARRIVAL_DATE and DEPARTURE_DATE are unrelated Strings here. Nothing checks that departure
    ''' follows arrival.
    ''' </summary>
    Public Property ARRIVAL_DATE() As String
        Get
            Return Me.aRRIVAL_DATEField
        End Get
        Set(ByVal value As String)
            Me.aRRIVAL_DATEField = value
        End Set
    End Property

    Public Property DEPARTURE_DATE() As String
        Get
            Return Me.dEPARTURE_DATEField
        End Get
        Set(ByVal value As String)
            Me.dEPARTURE_DATEField = value
        End Set
    End Property

    ''' <summary>
    ''' EXTRA_CHARGES and EXTRAS_AMOUNT are two distinct Decimals with separate flags, and both can
    ''' be written in the same request.
    ''' </summary>
    Public Property EXTRA_CHARGES() As Decimal
        Get
            Return Me.eXTRA_CHARGESField
        End Get
        Set(ByVal value As Decimal)
            Me.eXTRA_CHARGESField = value
            Me.eXTRA_CHARGESFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EXTRA_CHARGESSpecified() As Boolean
        Get
            Return Me.eXTRA_CHARGESFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.eXTRA_CHARGESFieldSpecified = value
        End Set
    End Property

    Public Property EXTRAS_AMOUNT() As Decimal
        Get
            Return Me.eXTRAS_AMOUNTField
        End Get
        Set(ByVal value As Decimal)
            Me.eXTRAS_AMOUNTField = value
            Me.eXTRAS_AMOUNTFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EXTRAS_AMOUNTSpecified() As Boolean
        Get
            Return Me.eXTRAS_AMOUNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.eXTRAS_AMOUNTFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' ROOM_RATE and ROOM_TAX each have their own flag. The tax is not derived from the rate.
    ''' </summary>
    Public Property ROOM_RATE() As Decimal
        Get
            Return Me.rOOM_RATEField
        End Get
        Set(ByVal value As Decimal)
            Me.rOOM_RATEField = value
            Me.rOOM_RATEFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ROOM_RATESpecified() As Boolean
        Get
            Return Me.rOOM_RATEFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.rOOM_RATEFieldSpecified = value
        End Set
    End Property

    Public Property ROOM_TAX() As Decimal
        Get
            Return Me.rOOM_TAXField
        End Get
        Set(ByVal value As Decimal)
            Me.rOOM_TAXField = value
            Me.rOOM_TAXFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ROOM_TAXSpecified() As Boolean
        Get
            Return Me.rOOM_TAXFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.rOOM_TAXFieldSpecified = value
        End Set
    End Property

    Public Property FIRE_SAFETY_IND() As String
        Get
            Return Me.fIRE_SAFETY_INDField
        End Get
        Set(ByVal value As String)
            Me.fIRE_SAFETY_INDField = value
        End Set
    End Property

    ''' <summary>
    ''' Masked by SafeClone together with PIN_BLOCK below.
    ''' </summary>
    Public Property KEY_SERIAL_NUMBER() As String
        Get
            Return Me.kEY_SERIAL_NUMBERField
        End Get
        Set(ByVal value As String)
            Me.kEY_SERIAL_NUMBERField = value
        End Set
    End Property

    ''' <summary>
    ''' Masked by SafeClone when non-empty. CopyTo copies it unchanged.
    ''' </summary>
    Public Property PIN_BLOCK() As String
        Get
            Return Me.pIN_BLOCKField
        End Get
        Set(ByVal value As String)
            Me.pIN_BLOCKField = value
        End Set
    End Property

    Public Property CASHBACK_AMNT() As Decimal
        Get
            Return Me.cASHBACK_AMNTField
        End Get
        Set(ByVal value As Decimal)
            Me.cASHBACK_AMNTField = value
            Me.cASHBACK_AMNTFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CASHBACK_AMNTSpecified() As Boolean
        Get
            Return Me.cASHBACK_AMNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cASHBACK_AMNTFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' DEBIT_TYPE and EBT_TYPE are independent Strings. Nothing here checks that only one of them
    ''' is set.
    ''' </summary>
    Public Property DEBIT_TYPE() As String
        Get
            Return Me.dEBIT_TYPEField
        End Get
        Set(ByVal value As String)
            Me.dEBIT_TYPEField = value
        End Set
    End Property

    Public Property EBT_TYPE() As String
        Get
            Return Me.eBT_TYPEField
        End Get
        Set(ByVal value As String)
            Me.eBT_TYPEField = value
        End Set
    End Property

    Public Property EBT_VOUCHER_NUM() As String
        Get
            Return Me.eBT_VOUCHER_NUMField
        End Get
        Set(ByVal value As String)
            Me.eBT_VOUCHER_NUMField = value
        End Set
    End Property

    Public Property CHECK_TYPE() As String
        Get
            Return Me.cHECK_TYPEField
        End Get
        Set(ByVal value As String)
            Me.cHECK_TYPEField = value
        End Set
    End Property

    ''' <summary>
    ''' CHECK_NUM is not in SafeClone's list, while ABA_NUM and MICR, declared near it, are.
    ''' </summary>
    Public Property CHECK_NUM() As String
        Get
            Return Me.cHECK_NUMField
        End Get
        Set(ByVal value As String)
            Me.cHECK_NUMField = value
        End Set
    End Property

    ''' <summary>
    ''' ABA_NUM and MICR are both masked by SafeClone by name.
    ''' </summary>
    Public Property ABA_NUM() As String
        Get
            Return Me.aBA_NUMField
        End Get
        Set(ByVal value As String)
            Me.aBA_NUMField = value
        End Set
    End Property

    Public Property ACH_TYPE() As String
        Get
            Return Me.aCH_TYPEField
        End Get
        Set(ByVal value As String)
            Me.aCH_TYPEField = value
        End Set
    End Property

    Public Property PT_TRN_TYPE() As String
        Get
            Return Me.pT_TRN_TYPEField
        End Get
        Set(ByVal value As String)
            Me.pT_TRN_TYPEField = value
        End Set
    End Property

    Public Property MICR() As String
        Get
            Return Me.mICRField
        End Get
        Set(ByVal value As String)
            Me.mICRField = value
        End Set
    End Property

    ''' <summary>
    ''' The brackets are only Visual Basic escaping. The element is written as STATE.
    ''' </summary>
    Public Property [STATE]() As String
        Get
            Return Me.sTATEField
        End Get
        Set(ByVal value As String)
            Me.sTATEField = value
        End Set
    End Property

    ''' <summary>
    ''' Not in SafeClone's list, so a LICENSE value is printed in full by ToString.
    ''' </summary>
    Public Property LICENSE() As String
        Get
            Return Me.lICENSEField
        End Get
        Set(ByVal value As String)
            Me.lICENSEField = value
        End Set
    End Property

    Public Property MANAGER_NUM() As String
        Get
            Return Me.mANAGER_NUMField
        End Get
        Set(ByVal value As String)
            Me.mANAGER_NUMField = value
        End Set
    End Property

    Public Property CASHIER_NUM() As String
        Get
            Return Me.cASHIER_NUMField
        End Get
        Set(ByVal value As String)
            Me.cASHIER_NUMField = value
        End Set
    End Property

    Public Property PAY_INFO() As String
        Get
            Return Me.pAY_INFOField
        End Get
        Set(ByVal value As String)
            Me.pAY_INFOField = value
        End Set
    End Property

    ''' <summary>
    ''' TRANS_ID, TRANSACTION_ID and TROUTD are three separate members. Assigning one leaves the
    ''' others untouched.
    ''' </summary>
    Public Property TRANS_ID() As String
        Get
            Return Me.tRANS_IDField
        End Get
        Set(ByVal value As String)
            Me.tRANS_IDField = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing here keeps GIFT_SEQ_NUM at or below TOT_NUM_CARDS. Each takes any Integer and has
    ''' its own flag.
    ''' </summary>
    Public Property GIFT_SEQ_NUM() As Integer
        Get
            Return Me.gIFT_SEQ_NUMField
        End Get
        Set(ByVal value As Integer)
            Me.gIFT_SEQ_NUMField = value
            Me.gIFT_SEQ_NUMFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property GIFT_SEQ_NUMSpecified() As Boolean
        Get
            Return Me.gIFT_SEQ_NUMFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.gIFT_SEQ_NUMFieldSpecified = value
        End Set
    End Property

    Public Property TOT_NUM_CARDS() As Integer
        Get
            Return Me.tOT_NUM_CARDSField
        End Get
        Set(ByVal value As Integer)
            Me.tOT_NUM_CARDSField = value
            Me.tOT_NUM_CARDSFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TOT_NUM_CARDSSpecified() As Boolean
        Get
            Return Me.tOT_NUM_CARDSFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.tOT_NUM_CARDSFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' A String, separate from PARTIAL_AUTH further down. The two are written independently.
    ''' </summary>
    Public Property PARTIAL_REDEMPTION_FLAG() As String
        Get
            Return Me.pARTIAL_REDEMPTION_FLAGField
        End Get
        Set(ByVal value As String)
            Me.pARTIAL_REDEMPTION_FLAGField = value
        End Set
    End Property

    Public Property PROMO_CODE() As String
        Get
            Return Me.pROMO_CODEField
        End Get
        Set(ByVal value As String)
            Me.pROMO_CODEField = value
        End Set
    End Property

    Public Property EMP_NUM() As String
        Get
            Return Me.eMP_NUMField
        End Get
        Set(ByVal value As String)
            Me.eMP_NUMField = value
        End Set
    End Property

    Public Property CUSTOMER_FIRSTNAME() As String
        Get
            Return Me.cUSTOMER_FIRSTNAMEField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_FIRSTNAMEField = value
        End Set
    End Property

    Public Property CUSTOMER_MIDNAME() As String
        Get
            Return Me.cUSTOMER_MIDNAMEField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_MIDNAMEField = value
        End Set
    End Property

    Public Property CUSTOMER_LASTNAME() As String
        Get
            Return Me.cUSTOMER_LASTNAMEField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_LASTNAMEField = value
        End Set
    End Property

    ''' <summary>
    ''' CUSTOMER_FULLNAME is not built from the first, middle and last name properties. Each is
    ''' stored and written on its own.
    ''' </summary>
    Public Property CUSTOMER_FULLNAME() As String
        Get
            Return Me.cUSTOMER_FULLNAMEField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_FULLNAMEField = value
        End Set
    End Property

    Public Property CUSTOMER_EMAIL() As String
        Get
            Return Me.cUSTOMER_EMAILField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_EMAILField = value
        End Set
    End Property

    Public Property CUSTOMER_SECONDARY_PHONE() As String
        Get
            Return Me.cUSTOMER_SECONDARY_PHONEField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_SECONDARY_PHONEField = value
        End Set
    End Property

    Public Property CUSTOMER_STREET() As String
        Get
            Return Me.cUSTOMER_STREETField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_STREETField = value
        End Set
    End Property

    Public Property CUSTOMER_STREET2() As String
        Get
            Return Me.cUSTOMER_STREET2Field
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_STREET2Field = value
        End Set
    End Property

    Public Property CUSTOMER_CITY() As String
        Get
            Return Me.cUSTOMER_CITYField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_CITYField = value
        End Set
    End Property

    Public Property CUSTOMER_STATE() As String
        Get
            Return Me.cUSTOMER_STATEField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_STATEField = value
        End Set
    End Property

    Public Property CUSTOMER_ZIP() As String
        Get
            Return Me.cUSTOMER_ZIPField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_ZIPField = value
        End Set
    End Property

    Public Property CUSTOMER_COUNTRY() As String
        Get
            Return Me.cUSTOMER_COUNTRYField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_COUNTRYField = value
        End Set
    End Property

    Public Property CUSTOMER_BANK() As String
        Get
            Return Me.cUSTOMER_BANKField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_BANKField = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as text. No address parsing or validation happens here.
    ''' </summary>
    Public Property CUSTOMER_IP_ADDRESS() As String
        Get
            Return Me.cUSTOMER_IP_ADDRESSField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_IP_ADDRESSField = value
        End Set
    End Property

    Public Property CUSTOMER_ID_TYPE() As String
        Get
            Return Me.cUSTOMER_ID_TYPEField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_ID_TYPEField = value
        End Set
    End Property

    ''' <summary>
    ''' Masked by SafeClone. The ID type and date parts next to it are copied unchanged.
    ''' </summary>
    Public Property CUSTOMER_ID_NUM() As String
        Get
            Return Me.cUSTOMER_ID_NUMField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_ID_NUMField = value
        End Set
    End Property

    Public Property CUSTOMER_ACCT_TYPE() As String
        Get
            Return Me.cUSTOMER_ACCT_TYPEField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_ACCT_TYPEField = value
        End Set
    End Property

    ''' <summary>
    ''' Month, day and year are three separate Strings. Nothing checks that together they form a
    ''' real date.
    ''' </summary>
    Public Property CUSTOMER_ID_MM() As String
        Get
            Return Me.cUSTOMER_ID_MMField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_ID_MMField = value
        End Set
    End Property

    Public Property CUSTOMER_ID_DD() As String
        Get
            Return Me.cUSTOMER_ID_DDField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_ID_DDField = value
        End Set
    End Property

    Public Property CUSTOMER_ID_YY() As String
        Get
            Return Me.cUSTOMER_ID_YYField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_ID_YYField = value
        End Set
    End Property

    ''' <summary>
    ''' Masked by SafeClone by this exact name. CUSTOMER_SSN_LAST4 is a separate property and is not
    ''' in the list.
    ''' </summary>
    Public Property CUSTOMER_SSN() As String
        Get
            Return Me.cUSTOMER_SSNField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_SSNField = value
        End Set
    End Property

    Public Property CUSTOMER_SSN_LAST4() As String
        Get
            Return Me.cUSTOMER_SSN_LAST4Field
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_SSN_LAST4Field = value
        End Set
    End Property

    ''' <summary>
    ''' Not in SafeClone's list, so a date of birth assigned here appears in ToString output.
    ''' </summary>
    Public Property CUSTOMER_DOB() As String
        Get
            Return Me.cUSTOMER_DOBField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_DOBField = value
        End Set
    End Property

    ''' <summary>
    ''' The SHIPTO_ fields are separate from the CUSTOMER_ fields. Nothing copies customer values
    ''' into ship-to ones, and SafeClone masks none of them.
    ''' </summary>
    Public Property SHIPTO_FIRSTNAME() As String
        Get
            Return Me.sHIPTO_FIRSTNAMEField
        End Get
        Set(ByVal value As String)
            Me.sHIPTO_FIRSTNAMEField = value
        End Set
    End Property

    Public Property SHIPTO_MIDNAME() As String
        Get
            Return Me.sHIPTO_MIDNAMEField
        End Get
        Set(ByVal value As String)
            Me.sHIPTO_MIDNAMEField = value
        End Set
    End Property

    Public Property SHIPTO_LASTNAME() As String
        Get
            Return Me.sHIPTO_LASTNAMEField
        End Get
        Set(ByVal value As String)
            Me.sHIPTO_LASTNAMEField = value
        End Set
    End Property

    Public Property SHIPTO_FULLNAME() As String
        Get
            Return Me.sHIPTO_FULLNAMEField
        End Get
        Set(ByVal value As String)
            Me.sHIPTO_FULLNAMEField = value
        End Set
    End Property

    Public Property SHIPTO_EMAIL() As String
        Get
            Return Me.sHIPTO_EMAILField
        End Get
        Set(ByVal value As String)
            Me.sHIPTO_EMAILField = value
        End Set
    End Property

    Public Property SHIPTO_PHONE() As String
        Get
            Return Me.sHIPTO_PHONEField
        End Get
        Set(ByVal value As String)
            Me.sHIPTO_PHONEField = value
        End Set
    End Property

    Public Property SHIPTO_SECONDARY_PHONE() As String
        Get
            Return Me.sHIPTO_SECONDARY_PHONEField
        End Get
        Set(ByVal value As String)
            Me.sHIPTO_SECONDARY_PHONEField = value
        End Set
    End Property

    Public Property SHIPTO_STREET() As String
        Get
            Return Me.sHIPTO_STREETField
        End Get
        Set(ByVal value As String)
            Me.sHIPTO_STREETField = value
        End Set
    End Property

    Public Property SHIPTO_STREET2() As String
        Get
            Return Me.sHIPTO_STREET2Field
        End Get
        Set(ByVal value As String)
            Me.sHIPTO_STREET2Field = value
        End Set
    End Property

    Public Property SHIPTO_CITY() As String
        Get
            Return Me.sHIPTO_CITYField
        End Get
        Set(ByVal value As String)
            Me.sHIPTO_CITYField = value
        End Set
    End Property

    Public Property SHIPTO_STATE() As String
        Get
            Return Me.sHIPTO_STATEField
        End Get
        Set(ByVal value As String)
            Me.sHIPTO_STATEField = value
        End Set
    End Property

    Public Property SHIPTO_COUNTRY() As String
        Get
            Return Me.sHIPTO_COUNTRYField
        End Get
        Set(ByVal value As String)
            Me.sHIPTO_COUNTRYField = value
        End Set
    End Property

    Public Property SHIPTO_ZIP() As String
        Get
            Return Me.sHIPTO_ZIPField
        End Get
        Set(ByVal value As String)
            Me.sHIPTO_ZIPField = value
        End Set
    End Property

    Public Property BILLING_ADDRESS() As String
        Get
            Return Me.bILLING_ADDRESSField
        End Get
        Set(ByVal value As String)
            Me.bILLING_ADDRESSField = value
        End Set
    End Property

    Public Property BILLING_ADDRESS2() As String
        Get
            Return Me.bILLING_ADDRESS2Field
        End Get
        Set(ByVal value As String)
            Me.bILLING_ADDRESS2Field = value
        End Set
    End Property

    Public Property BILLING_CITY() As String
        Get
            Return Me.bILLING_CITYField
        End Get
        Set(ByVal value As String)
            Me.bILLING_CITYField = value
        End Set
    End Property

    Public Property BILLING_STATE() As String
        Get
            Return Me.bILLING_STATEField
        End Get
        Set(ByVal value As String)
            Me.bILLING_STATEField = value
        End Set
    End Property

    Public Property BILLING_COUNTRY() As String
        Get
            Return Me.bILLING_COUNTRYField
        End Get
        Set(ByVal value As String)
            Me.bILLING_COUNTRYField = value
        End Set
    End Property

    Public Property BILLING_ZIP() As String
        Get
            Return Me.bILLING_ZIPField
        End Get
        Set(ByVal value As String)
            Me.bILLING_ZIPField = value
        End Set
    End Property

    Public Property BILLING_PHONE() As String
        Get
            Return Me.bILLING_PHONEField
        End Get
        Set(ByVal value As String)
            Me.bILLING_PHONEField = value
        End Set
    End Property

    ''' <summary>
    ''' A String, so the time is written in whatever form the caller supplies.
    ''' </summary>
    Public Property PHONE_ORD_TIME() As String
        Get
            Return Me.pHONE_ORD_TIMEField
        End Get
        Set(ByVal value As String)
            Me.pHONE_ORD_TIMEField = value
        End Set
    End Property

    ''' <summary>
    ''' PAYEE is a single String, separate from PAYEE_FIRSTNAME, PAYEE_LASTNAME and the related
    ''' fields declared later.
    ''' </summary>
    Public Property PAYEE() As String
        Get
            Return Me.pAYEEField
        End Get
        Set(ByVal value As String)
            Me.pAYEEField = value
        End Set
    End Property

    ''' <summary>
    ''' COL_1 to COL_3 are three unrelated optional Strings, each written only when not Nothing.
    ''' </summary>
    Public Property COL_1() As String
        Get
            Return Me.cOL_1Field
        End Get
        Set(ByVal value As String)
            Me.cOL_1Field = value
        End Set
    End Property

    Public Property COL_2() As String
        Get
            Return Me.cOL_2Field
        End Get
        Set(ByVal value As String)
            Me.cOL_2Field = value
        End Set
    End Property

    Public Property COL_3() As String
        Get
            Return Me.cOL_3Field
        End Get
        Set(ByVal value As String)
            Me.cOL_3Field = value
        End Set
    End Property

    ''' <summary>
    ''' STMT_NAME, STMT_DESC and STMT_INFO are independent Strings. No length limit is applied to
    ''' them here.
    ''' </summary>
    Public Property STMT_NAME() As String
        Get
            Return Me.sTMT_NAMEField
        End Get
        Set(ByVal value As String)
            Me.sTMT_NAMEField = value
        End Set
    End Property

    Public Property STMT_DESC() As String
        Get
            Return Me.sTMT_DESCField
        End Get
        Set(ByVal value As String)
            Me.sTMT_DESCField = value
        End Set
    End Property

    Public Property STMT_INFO() As String
        Get
            Return Me.sTMT_INFOField
        End Get
        Set(ByVal value As String)
            Me.sTMT_INFOField = value
        End Set
    End Property

    Public Property TRACKING_ID() As String
        Get
            Return Me.tRACKING_IDField
        End Get
        Set(ByVal value As String)
            Me.tRACKING_IDField = value
        End Set
    End Property

    Public Property CUSTOMER_REG_DATE() As String
        Get
            Return Me.cUSTOMER_REG_DATEField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_REG_DATEField = value
        End Set
    End Property

    ''' <summary>
    ''' The element name is this exact spelling, ITEM_CATGRY_CODE, so changing the spelling changes
    ''' the element sent.
    ''' </summary>
    Public Property ITEM_CATGRY_CODE() As String
        Get
            Return Me.iTEM_CATGRY_CODEField
        End Get
        Set(ByVal value As String)
            Me.iTEM_CATGRY_CODEField = value
        End Set
    End Property

    Public Property EXISTING_CUSTOMER_IND() As String
        Get
            Return Me.eXISTING_CUSTOMER_INDField
        End Get
        Set(ByVal value As String)
            Me.eXISTING_CUSTOMER_INDField = value
        End Set
    End Property


    Public Property ORIG_PURCH_DATA() As String
        Get
            Return Me.oRIG_PURCH_DATAField
        End Get
        Set(ByVal value As String)
            Me.oRIG_PURCH_DATAField = value
        End Set
    End Property

    Public Property GIFT_TRAN_ID() As String
        Get
            Return Me.gIFT_TRAN_IDField
        End Get
        Set(ByVal value As String)
            Me.gIFT_TRAN_IDField = value
        End Set
    End Property

    ''' <summary>
    ''' A String, while TRANS_SEQ_NUM is an Integer. Copying between them needs an explicit
    ''' conversion.
    ''' </summary>
    Public Property ORIG_SEQ_NUM() As String
        Get
            Return Me.oRIG_SEQ_NUMField
        End Get
        Set(ByVal value As String)
            Me.oRIG_SEQ_NUMField = value
        End Set
    End Property

    Public Property LANE_NUMBER() As String
        Get
            Return Me.lANE_NUMBERField
        End Get
        Set(ByVal value As String)
            Me.lANE_NUMBERField = value
        End Set
    End Property

    Public Property TRANSACTION_ID() As String
        Get
            Return Me.tRANSACTION_IDField
        End Get
        Set(ByVal value As String)
            Me.tRANSACTION_IDField = value
        End Set
    End Property

    Public Property DM_TYPE_IND() As String
        Get
            Return Me.dM_TYPE_INDField
        End Get
        Set(ByVal value As String)
            Me.dM_TYPE_INDField = value
        End Set
    End Property

    Public Property UCAF_INDICATOR() As String
        Get
            Return Me.uCAF_INDICATORField
        End Get
        Set(ByVal value As String)
            Me.uCAF_INDICATORField = value
        End Set
    End Property

    ''' <summary>
    ''' Only a type String. It is not masked, and it is separate from CUSTOMER_ACCT_TYPE.
    ''' </summary>
    Public Property BANK_ACCOUNT_TYPE() As String
        Get
            Return Me.bANK_ACCOUNT_TYPEField
        End Get
        Set(ByVal value As String)
            Me.bANK_ACCOUNT_TYPEField = value
        End Set
    End Property

    ''' <summary>
    ''' String, not Decimal. It is written exactly as assigned, with no Specified flag and no number
    ''' formatting, so the caller decides its format.
    ''' </summary>
    Public Property SURCHARGE_AMOUNT() As String
        Get
            Return Me.sURCHARGE_AMOUNTField
        End Get
        Set(ByVal value As String)
            Me.sURCHARGE_AMOUNTField = value
        End Set
    End Property

    Public Property MEDIUM_CODE() As String
        Get
            Return Me.mEDIUM_CODEField
        End Get
        Set(ByVal value As String)
            Me.mEDIUM_CODEField = value
        End Set
    End Property

    Public Property PERIOD_CODE() As String
        Get
            Return Me.pERIOD_CODEField
        End Get
        Set(ByVal value As String)
            Me.pERIOD_CODEField = value
        End Set
    End Property

    Public Property DELIVERY_TYPE() As String
        Get
            Return Me.dELIVERY_TYPEField
        End Get
        Set(ByVal value As String)
            Me.dELIVERY_TYPEField = value
        End Set
    End Property

    ''' <summary>
    ''' Although it holds a cost, it is a String like SURCHARGE_AMOUNT, so its text is sent without
    ''' number formatting.
    ''' </summary>
    Public Property SHIPPING_HANDLING_COST() As String
        Get
            Return Me.sHIPPING_HANDLING_COSTField
        End Get
        Set(ByVal value As String)
            Me.sHIPPING_HANDLING_COSTField = value
        End Set
    End Property

    Public Property TERMS_CONDITION_VERSION() As String
        Get
            Return Me.tERMS_CONDITION_VERSIONField
        End Get
        Set(ByVal value As String)
            Me.tERMS_CONDITION_VERSIONField = value
        End Set
    End Property

    Public Property MANAGE_TYPE() As String
        Get
            Return Me.mANAGE_TYPEField
        End Get
        Set(ByVal value As String)
            Me.mANAGE_TYPEField = value
        End Set
    End Property

    ''' <summary>
    ''' SOURCE and SOURCE_TYPE are separate elements. Assigning one leaves the other as it was.
    ''' </summary>
    Public Property SOURCE() As String
        Get
            Return Me.sOURCEField
        End Get
        Set(ByVal value As String)
            Me.sOURCEField = value
        End Set
    End Property

    ''' <summary>
    ''' The POS_ Strings are independent, with no flags and no check across them.
    ''' </summary>
    Public Property POS_CAPABILITY() As String
        Get
            Return Me.pOS_CAPABILITYField
        End Get
        Set(ByVal value As String)
            Me.pOS_CAPABILITYField = value
        End Set
    End Property

    Public Property POS_ENTRY_MODE() As String
        Get
            Return Me.pOS_ENTRY_MODEField
        End Get
        Set(ByVal value As String)
            Me.pOS_ENTRY_MODEField = value
        End Set
    End Property

    Public Property POS_AUTH_SRC() As String
        Get
            Return Me.pOS_AUTH_SRCField
        End Get
        Set(ByVal value As String)
            Me.pOS_AUTH_SRCField = value
        End Set
    End Property

    Public Property POS_CARD_ID() As String
        Get
            Return Me.pOS_CARD_IDField
        End Get
        Set(ByVal value As String)
            Me.pOS_CARD_IDField = value
        End Set
    End Property

    Public Property BANKNET_DATE() As String
        Get
            Return Me.bANKNET_DATEField
        End Get
        Set(ByVal value As String)
            Me.bANKNET_DATEField = value
        End Set
    End Property

    Public Property MCC() As String
        Get
            Return Me.mCCField
        End Get
        Set(ByVal value As String)
            Me.mCCField = value
        End Set
    End Property

    Public Property RETURN_ACI() As String
        Get
            Return Me.rETURN_ACIField
        End Get
        Set(ByVal value As String)
            Me.rETURN_ACIField = value
        End Set
    End Property

    Public Property REFERENCE() As String
        Get
            Return Me.rEFERENCEField
        End Get
        Set(ByVal value As String)
            Me.rEFERENCEField = value
        End Set
    End Property

    Public Property VALID_CODE() As String
        Get
            Return Me.vALID_CODEField
        End Get
        Set(ByVal value As String)
            Me.vALID_CODEField = value
        End Set
    End Property

    ''' <summary>
    ''' A String, not a count. This record performs no retry and does not change the value.
    ''' </summary>
    Public Property RETRY() As String
        Get
            Return Me.rETRYField
        End Get
        Set(ByVal value As String)
            Me.rETRYField = value
        End Set
    End Property

    Public Property ISSUENUMBER() As String
        Get
            Return Me.iSSUENUMBERField
        End Get
        Set(ByVal value As String)
            Me.iSSUENUMBERField = value
        End Set
    End Property

    ''' <summary>
    ''' Integer with a Specified flag. Device 0 is sent only when assigned explicitly.
    ''' </summary>
    Public Property DEVICE_ID() As Integer
        Get
            Return Me.dEVICE_IDField
        End Get
        Set(ByVal value As Integer)
            Me.dEVICE_IDField = value
            Me.dEVICE_IDFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property DEVICE_IDSpecified() As Boolean
        Get
            Return Me.dEVICE_IDFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.dEVICE_IDFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Enum with a Specified flag, written as the member name once assigned.
    ''' </summary>
    Public Property PIPELINE_STATUS() As TransactionPipelineStatus
        Get
            Return Me.pIPELINE_STATUSField
        End Get
        Set(ByVal value As TransactionPipelineStatus)
            Me.pIPELINE_STATUSField = value
            Me.pIPELINE_STATUSFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PIPELINE_STATUSSpecified() As Boolean
        Get
            Return Me.pIPELINE_STATUSFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.pIPELINE_STATUSFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Only stored and sent. It does not change how this record formats its numbers, which the
    ''' serializer always writes in invariant form.
    ''' </summary>
    Public Property CUST_LOCALE() As String
        Get
            Return Me.cUST_LOCALEField
        End Get
        Set(ByVal value As String)
            Me.cUST_LOCALEField = value
        End Set
    End Property

    Public Property NUM_RECEIPTS() As Integer
        Get
            Return Me.nUM_RECEIPTSField
        End Get
        Set(ByVal value As Integer)
            Me.nUM_RECEIPTSField = value
            Me.nUM_RECEIPTSFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property NUM_RECEIPTSSpecified() As Boolean
        Get
            Return Me.nUM_RECEIPTSFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.nUM_RECEIPTSFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' The element name follows the property, so sIG_DATAField appears in the XML as SIGNATUREDATA.
    ''' </summary>
    Public Property SIGNATUREDATA() As String
        Get
            ' Not in SafeClone's list, so signature text is copied in full into the logged XML.
            Return Me.sIG_DATAField
        End Get
        Set(ByVal value As String)
            Me.sIG_DATAField = value
        End Set
    End Property

    Public Property BATCH_TRACE_ID() As String
        Get
            Return Me.bATCH_TRACE_IDField
        End Get
        Set(ByVal value As String)
            Me.bATCH_TRACE_IDField = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing omits the element. When set, its members are written nested here. CopyTo and
    ''' SafeClone both pass the same instance along rather than duplicating it.
    ''' </summary>
    Public Property RESPONSE() As PaymentResponse
        Get
            Return Me.rESPONSEField
        End Get
        Set(ByVal value As PaymentResponse)
            Me.rESPONSEField = value
        End Set
    End Property

    Public Property REQUEST_SEQ_NUM() As Integer
        Get
            Return Me.rEQUEST_SEQ_NUMField
        End Get
        Set(ByVal value As Integer)
            Me.rEQUEST_SEQ_NUMField = value
            Me.rEQUEST_SEQ_NUMFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property REQUEST_SEQ_NUMSpecified() As Boolean
        Get
            Return Me.rEQUEST_SEQ_NUMFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.rEQUEST_SEQ_NUMFieldSpecified = value
        End Set
    End Property

    Public Property BATCH_SEQ_NUM() As Integer
        Get
            Return Me.bATCH_SEQ_NUMField
        End Get
        Set(ByVal value As Integer)
            Me.bATCH_SEQ_NUMField = value
            Me.bATCH_SEQ_NUMFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property BATCH_SEQ_NUMSpecified() As Boolean
        Get
            Return Me.bATCH_SEQ_NUMFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.bATCH_SEQ_NUMFieldSpecified = value
        End Set
    End Property

    Public Property INTRN_SEQ_NUM() As Integer
        Get
            Return Me.iNTRN_SEQ_NUMField
        End Get
        Set(ByVal value As Integer)
            Me.iNTRN_SEQ_NUMField = value
            Me.iNTRN_SEQ_NUMFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property INTRN_SEQ_NUMSpecified() As Boolean
        Get
            Return Me.iNTRN_SEQ_NUMFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.iNTRN_SEQ_NUMFieldSpecified = value
        End Set
    End Property

    Public Property MIMETYPE() As String
        Get
            Return Me.mIMETYPEField
        End Get
        Set(ByVal value As String)
            Me.mIMETYPEField = value
        End Set
    End Property

    ''' <summary>
    ''' PAYMENT_MEDIA is a free String, separate from the PaymentType enum in PAYMENT_TYPE. Neither
    ''' is derived from the other.
    ''' </summary>
    Public Property PAYMENT_MEDIA() As String
        Get
            Return Me.pAYMENT_MEDIAField
        End Get
        Set(ByVal value As String)
            Me.pAYMENT_MEDIAField = value
        End Set
    End Property

    Public Property PROCESSOR_ID() As String
        Get
            Return Me.pROCESSOR_IDField
        End Get
        Set(ByVal value As String)
            Me.pROCESSOR_IDField = value
        End Set
    End Property

    Public Property STATUS_CODE() As String
        Get
            Return Me.sTATUS_CODEField
        End Get
        Set(ByVal value As String)
            Me.sTATUS_CODEField = value
        End Set
    End Property

    ''' <summary>
    ''' TRANS_DATE and TRANS_TIME are Strings, so the serializer imposes no date or time format.
    ''' </summary>
    Public Property TRANS_DATE() As String
        Get
            Return Me.tRANS_DATEField
        End Get
        Set(ByVal value As String)
            Me.tRANS_DATEField = value
        End Set
    End Property

    Public Property TRANS_TIME() As String
        Get
            Return Me.tRANS_TIMEField
        End Get
        Set(ByVal value As String)
            Me.tRANS_TIMEField = value
        End Set
    End Property

    Public Property TRANS_SEQ_NUM() As Integer
        Get
            Return Me.tRANS_SEQ_NUMField
        End Get
        Set(ByVal value As Integer)
            Me.tRANS_SEQ_NUMField = value
            Me.tRANS_SEQ_NUMFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TRANS_SEQ_NUMSpecified() As Boolean
        Get
            Return Me.tRANS_SEQ_NUMFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.tRANS_SEQ_NUMFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' The element is named after the property, RESERVED_1, not after the field rESERVED1Field.
    ''' </summary>
    Public Property RESERVED_1() As String
        Get
            Return Me.rESERVED1Field
        End Get
        Set(ByVal value As String)
            Me.rESERVED1Field = value
        End Set
    End Property

    ''' <summary>
    ''' RESERVED_2 to RESERVED_9 follow the same pattern as RESERVED_1: the element name carries the
    ''' underscore, and the field name does not.
    ''' </summary>
    Public Property RESERVED_2() As String
        Get
            Return Me.rESERVED2Field
        End Get
        Set(ByVal value As String)
            Me.rESERVED2Field = value
        End Set
    End Property

    Public Property RESERVED_3() As String
        Get
            Return Me.rESERVED3Field
        End Get
        Set(ByVal value As String)
            Me.rESERVED3Field = value
        End Set
    End Property

    Public Property RESERVED_4() As String
        Get
            Return Me.rESERVED4Field
        End Get
        Set(ByVal value As String)
            Me.rESERVED4Field = value
        End Set
    End Property

    Public Property RESERVED_5() As String
        Get
            Return Me.rESERVED5Field
        End Get
        Set(ByVal value As String)
            Me.rESERVED5Field = value
        End Set
    End Property

    Public Property RESERVED_6() As String
        Get
            Return Me.rESERVED6Field
        End Get
        Set(ByVal value As String)
            Me.rESERVED6Field = value
        End Set
    End Property

    Public Property RESERVED_7() As String
        Get
            Return Me.rESERVED7Field
        End Get
        Set(ByVal value As String)
            Me.rESERVED7Field = value
        End Set
    End Property

    Public Property RESERVED_8() As String
        Get
            Return Me.rESERVED8Field
        End Get
        Set(ByVal value As String)
            Me.rESERVED8Field = value
        End Set
    End Property

    Public Property RESERVED_9() As String
        Get
            Return Me.rESERVED9Field
        End Get
        Set(ByVal value As String)
            Me.rESERVED9Field = value
        End Set
    End Property

    ''' <summary>
    ''' SAF_AUTH_CODE is separate from AUTH_CODE. Assigning one does not set the other.
    ''' </summary>
    Public Property SAF_AUTH_CODE() As String
        Get
            Return Me.sAF_AUTH_CODEField
        End Get
        Set(ByVal value As String)
            Me.sAF_AUTH_CODEField = value
        End Set
    End Property

    ''' <summary>
    ''' Enum from the StoreAndForward namespace. It is written as its member name only after being
    ''' assigned.
    ''' </summary>
    Public Property SAF_STATUS() As Ixdara.PAYwarePC.StoreAndForward.SafStatus
        Get
            Return Me.sAF_STATUSField
        End Get
        Set(ByVal value As Ixdara.PAYwarePC.StoreAndForward.SafStatus)
            Me.sAF_STATUSField = value
            Me.sAF_STATUSFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SAF_STATUSSpecified() As Boolean
        Get
            Return Me.sAF_STATUSFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.sAF_STATUSFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal with a Specified flag. A floor of 0 is sent only when assigned explicitly.
    ''' </summary>
    Public Property SAF_COMM_FAILURE_FLOOR() As Decimal
        Get
            Return Me.sAF_COMM_FAILURE_FLOORField
        End Get
        Set(ByVal value As Decimal)
            Me.sAF_COMM_FAILURE_FLOORField = value
            Me.sAF_COMM_FAILURE_FLOORFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SAF_COMM_FAILURE_FLOORSpecified() As Boolean
        Get
            Return Me.sAF_COMM_FAILURE_FLOORFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.sAF_COMM_FAILURE_FLOORFieldSpecified = value
        End Set
    End Property

    Public Property SAF_MGR_USER_ID() As String
        Get
            Return Me.sAF_MGR_USER_IDField
        End Get
        Set(ByVal value As String)
            Me.sAF_MGR_USER_IDField = value
        End Set
    End Property

    ''' <summary>
    ''' Masked by SafeClone when non-empty. SAF_MGR_USER_ID is not in the list.
    ''' </summary>
    Public Property SAF_MGR_USER_PW() As String
        Get
            Return Me.sAF_MGR_USER_PWField
        End Get
        Set(ByVal value As String)
            Me.sAF_MGR_USER_PWField = value
        End Set
    End Property

    
    ''' <summary>
    ''' Serialized as text, so any markup in it is escaped. A value &lt;R/&gt; is written as
    ''' &amp;lt;R/&amp;gt; and reads back unchanged.
    ''' </summary>
    Public Property RECEIPT_XML() As String
        Get
            Return Me.rECEIPT_XMLField
        End Get
        Set(ByVal value As String)
            Me.rECEIPT_XMLField = value
        End Set
    End Property

    ''' <summary>
    ''' Boolean without a Specified flag, so it is always written, as false when never assigned.
    ''' </summary>
    Public Property RETURN_RECEIPT_XML() As Boolean
        Get
            Return Me.rETURN_RECEIPT_XMLField
        End Get
        Set(ByVal value As Boolean)
            Me.rETURN_RECEIPT_XMLField = value
        End Set
    End Property

    Public Property SOURCE_TYPE() As String
        Get
            Return Me.sOURCE_TYPEField
        End Get
        Set(ByVal value As String)
            Me.sOURCE_TYPEField = value
        End Set
    End Property

    Public Property ITEM_SEQ_NUM() As String
        Get
            Return Me.ITEM_SEQ_NUMField
        End Get
        Set(ByVal value As String)
            Me.ITEM_SEQ_NUMField = value
        End Set
    End Property

    ''' <summary>
    ''' ITEM_AMOUNT is not checked against ITEM_QUANTITY and ITEM_UNIT_COST. For example, 3 units at
    ''' 2.50 with an ITEM_AMOUNT of 10 are all written as given.
    ''' </summary>
    Public Property ITEM_AMOUNT() As Decimal
        Get
            Return Me.iTEM_AMOUNTField
        End Get
        Set(ByVal value As Decimal)
            Me.iTEM_AMOUNTField = value
            Me.ITEM_AMOUNTFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ITEM_AMOUNTSpecified() As Boolean
        Get
            Return Me.ITEM_AMOUNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.ITEM_AMOUNTFieldSpecified = value
        End Set
    End Property

    Public Property ITEM_COMM_CODE() As String
        Get
            Return Me.iTEM_COMM_CODEField
        End Get
        Set(ByVal value As String)
            Me.iTEM_COMM_CODEField = value
        End Set
    End Property

    Public Property ITEM_DESC() As String
        Get
            Return Me.iTEM_DESCField
        End Get
        Set(ByVal value As String)
            Me.iTEM_DESCField = value
        End Set
    End Property

    ''' <summary>
    ''' ITEM_DISCOUNT_AMOUNT has a flag, while ITEM_DISCOUNT_IND below is a String without one.
    ''' Either may be written alone.
    ''' </summary>
    Public Property ITEM_DISCOUNT_AMOUNT() As Decimal
        Get
            Return Me.iTEM_DISCOUNT_AMOUNTField
        End Get
        Set(ByVal value As Decimal)
            Me.iTEM_DISCOUNT_AMOUNTField = value
            Me.iTEM_DISCOUNT_AMOUNTFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ITEM_DISCOUNT_AMOUNTSpecified() As Boolean
        Get
            Return Me.iTEM_DISCOUNT_AMOUNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.iTEM_DISCOUNT_AMOUNTFieldSpecified = value
        End Set
    End Property

    Public Property ITEM_DISCOUNT_IND() As String
        Get
            Return Me.iTEM_DISCOUNT_INDField
        End Get
        Set(ByVal value As String)
            Me.iTEM_DISCOUNT_INDField = value
        End Set
    End Property

    ''' <summary>
    ''' ITEM_PROD_CODE is a single String, separate from the PRODUCT_DATA_1 array of product codes.
    ''' Neither fills the other.
    ''' </summary>
    Public Property ITEM_PROD_CODE() As String
        Get
            Return Me.iTEM_PROD_CODEField
        End Get
        Set(ByVal value As String)
            Me.iTEM_PROD_CODEField = value
        End Set
    End Property

    ''' <summary>
    ''' The ITEM_QUANTITY setter below forces this flag to True. When both are assigned, whichever
    ''' assignment runs last decides the flag. ITEM_TAX_AMOUNT, ITEM_TAX_RATE and ITEM_UNIT_COST
    ''' follow the same rule with their flags.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ITEM_QUANTITYSpecified() As Boolean
        Get
            Return Me.ITEM_QUANTITYFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.ITEM_QUANTITYFieldSpecified = value
        End Set
    End Property

    Public Property ITEM_QUANTITY() As Decimal
        Get
            Return Me.iTEM_QUANTITYField
        End Get
        Set(ByVal value As Decimal)
            Me.iTEM_QUANTITYField = value
            ' Example: setting ITEM_QUANTITYSpecified to False and then assigning 2 here leaves
            ' the flag True, so ITEM_QUANTITY 2 is written.
            Me.ITEM_QUANTITYFieldSpecified = True
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ITEM_TAX_AMOUNTSpecified() As Boolean
        Get
            Return Me.ITEM_TAX_AMOUNTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.ITEM_TAX_AMOUNTFieldSpecified = value
        End Set
    End Property

    Public Property ITEM_TAX_AMOUNT() As Decimal
        Get
            Return Me.iTEM_TAX_AMOUNTField
        End Get
        Set(ByVal value As Decimal)
            Me.iTEM_TAX_AMOUNTField = value
            Me.ITEM_TAX_AMOUNTFieldSpecified = True
        End Set
    End Property

    Public Property ITEM_TAX_IND() As String
        Get
            Return Me.iTEM_TAX_INDField
        End Get
        Set(ByVal value As String)
            Me.iTEM_TAX_INDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ITEM_TAX_RATESpecified() As Boolean
        Get
            Return Me.ITEM_TAX_RATEFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.ITEM_TAX_RATEFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Written as stored, with no scaling between a fraction and a percentage. Both 8.25 and 0.0825
    ''' are sent exactly as given.
    ''' </summary>
    Public Property ITEM_TAX_RATE() As Decimal
        Get
            Return Me.iTEM_TAX_RATEField
        End Get
        Set(ByVal value As Decimal)
            Me.iTEM_TAX_RATEField = value
            Me.ITEM_TAX_RATEFieldSpecified = True
        End Set
    End Property

    Public Property ITEM_TAX_TYPE() As String
        Get
            Return Me.iTEM_TAX_TYPEField
        End Get
        Set(ByVal value As String)
            Me.iTEM_TAX_TYPEField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ITEM_UNIT_COSTSpecified() As Boolean
        Get
            Return Me.ITEM_UNIT_COSTFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.ITEM_UNIT_COSTFieldSpecified = value
        End Set
    End Property

    Public Property ITEM_UNIT_COST() As Decimal
        Get
            Return Me.iTEM_UNIT_COSTField
        End Get
        Set(ByVal value As Decimal)
            Me.iTEM_UNIT_COSTField = value
            Me.ITEM_UNIT_COSTFieldSpecified = True
        End Set
    End Property

    Public Property ITEM_UOM() As String
        Get
            Return Me.iTEM_UOMField
        End Get
        Set(ByVal value As String)
            Me.iTEM_UOMField = value
        End Set
    End Property

    ''' <summary>
    ''' BILLPAY and CASH_ADVANCE_FLAG are free Strings. This record requires no value for either.
    ''' </summary>
    Public Property BILLPAY() As String
        Get
            Return Me.bILLPAYField
        End Get
        Set(ByVal value As String)
            Me.bILLPAYField = value
        End Set
    End Property

    Public Property CASH_ADVANCE_FLAG() As String
        Get
            Return Me.cASH_ADVANCE_FLAGField
        End Get
        Set(ByVal value As String)
            Me.cASH_ADVANCE_FLAGField = value
        End Set
    End Property

    ''' <summary>
    ''' The AMOUNT_ properties are Strings like SURCHARGE_AMOUNT. Each is written verbatim when not
    ''' Nothing.
    ''' </summary>
    Public Property AMOUNT_HEALTHCARE() As String
        Get
            Return Me.aMOUNT_HEALTHCAREField
        End Get
        Set(ByVal value As String)
            Me.aMOUNT_HEALTHCAREField = value
        End Set
    End Property

    Public Property AMOUNT_PRESCRIPTION() As String
        Get
            Return Me.aMOUNT_PRESCRIPTIONField
        End Get
        Set(ByVal value As String)
            Me.aMOUNT_PRESCRIPTIONField = value
        End Set
    End Property

    Public Property AMOUNT_VISION() As String
        Get
            Return Me.aMOUNT_VISIONField
        End Get
        Set(ByVal value As String)
            Me.aMOUNT_VISIONField = value
        End Set
    End Property

    Public Property AMOUNT_DENTAL() As String
        Get
            Return Me.aMOUNT_DENTALField
        End Get
        Set(ByVal value As String)
            Me.aMOUNT_DENTALField = value
        End Set
    End Property

    Public Property AMOUNT_CLINIC() As String
        Get
            Return Me.aMOUNT_CLINICField
        End Get
        Set(ByVal value As String)
            Me.aMOUNT_CLINICField = value
        End Set
    End Property

    Public Property TICKET_NUM() As String
        Get
            Return Me.tICKET_NUMField
        End Get
        Set(ByVal value As String)
            Me.tICKET_NUMField = value
        End Set
    End Property

    ''' <summary>
    ''' A String, like the other cost and amount text fields, and written verbatim.
    ''' </summary>
    Public Property CARD_COST() As String
        Get
            Return Me.cARD_COSTField
        End Get
        Set(ByVal value As String)
            Me.cARD_COSTField = value
        End Set
    End Property

    Public Property ESCHEATABLE() As String
        Get
            Return Me.eSCHEATABLEField
        End Get
        Set(ByVal value As String)
            Me.eSCHEATABLEField = value
        End Set
    End Property

    ''' <summary>
    ''' USER_1 and USER_2 are separate from USER_ID and USER_PW, and SafeClone masks neither of
    ''' them.
    ''' </summary>
    Public Property USER_1() As String
        Get
            Return Me.uSER_1Field
        End Get
        Set(ByVal value As String)
            Me.uSER_1Field = value
        End Set
    End Property

    Public Property USER_2() As String
        Get
            Return Me.uSER_2Field
        End Get
        Set(ByVal value As String)
            Me.uSER_2Field = value
        End Set
    End Property

    Public Property ECHO_BACK() As String
        Get
            Return Me.eCHO_BACKField
        End Get
        Set(ByVal value As String)
            Me.eCHO_BACKField = value
        End Set
    End Property

    Public Property TARGET_EMB_NUM() As String
        Get
            Return Me.tARGET_EMB_NUMField
        End Get
        Set(ByVal value As String)
            Me.tARGET_EMB_NUMField = value
        End Set
    End Property

    ''' <summary>
    ''' DL_NUMBER, DL_STATE, ID_STATE and CUSTOMER_ID_STATE are four separate Strings, and none is
    ''' in SafeClone's list.
    ''' </summary>
    Public Property DL_NUMBER() As String
        Get
            Return Me.dL_NUMBERField
        End Get
        Set(ByVal value As String)
            Me.dL_NUMBERField = value
        End Set
    End Property

    ''' <summary>
    ''' Declared far from the other CUSTOMER_ contact properties, but it is an ordinary String and,
    ''' like them, is not masked by SafeClone.
    ''' </summary>
    Public Property CUSTOMER_PHONE() As String
        Get
            Return Me.cUSTOMER_PHONEField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_PHONEField = value
        End Set
    End Property

    Public Property CUSTOMER_ID_STATE() As String
        Get
            Return Me.cUSTOMER_ID_STATEField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_ID_STATEField = value
        End Set
    End Property

    Public Property TENDER_TYPE() As String
        Get
            Return Me.tENDER_TYPEField
        End Get
        Set(ByVal value As String)
            Me.tENDER_TYPEField = value
        End Set
    End Property

    Public Property DL_STATE() As String
        Get
            Return Me.dL_STATEField
        End Get
        Set(ByVal value As String)
            Me.dL_STATEField = value
        End Set
    End Property

    ''' <summary>
    ''' CHECK_IN_DATE is a separate element from ARRIVAL_DATE. Nothing copies one into the other.
    ''' </summary>
    Public Property CHECK_IN_DATE() As String
        Get
            Return Me.cHECK_IN_DATEField
        End Get
        Set(ByVal value As String)
            Me.cHECK_IN_DATEField = value
        End Set
    End Property

    Public Property BILLING_CONTROL_NUM() As String
        Get
            Return Me.bILLING_CONTROL_NUMField
        End Get
        Set(ByVal value As String)
            Me.bILLING_CONTROL_NUMField = value
        End Set
    End Property

    ''' <summary>
    ''' Not in SafeClone's list. Like CAVV, it is copied unmasked.
    ''' </summary>
    Public Property AAV() As String
        Get
            Return Me.aAVField
        End Get
        Set(ByVal value As String)
            Me.aAVField = value
        End Set
    End Property

    Public Property TRANSACTION_CODE() As String
        Get
            Return Me.tRANSACTION_CODEFIeld
        End Get
        Set(ByVal value As String)
            Me.tRANSACTION_CODEFIeld = value
        End Set
    End Property

    Public Property OTHERNAME() As String
        Get
            Return Me.oTHERNAMEField
        End Get
        Set(ByVal value As String)
            Me.oTHERNAMEField = value
        End Set
    End Property

    Public Property SALE_TYPE() As String
        Get
            Return Me.sALE_TYPEField
        End Get
        Set(ByVal value As String)
            Me.sALE_TYPEField = value
        End Set
    End Property

    ''' <summary>
    ''' CUSTOMER_ADDRESS is a single String apart from CUSTOMER_STREET and CUSTOMER_STREET2. It is
    ''' not composed from them.
    ''' </summary>
    Public Property CUSTOMER_ADDRESS() As String
        Get
            Return Me.cUSTOMER_ADDRESSField
        End Get
        Set(ByVal value As String)
            Me.cUSTOMER_ADDRESSField = value
        End Set
    End Property

    Public Property ID_STATE() As String
        Get
            Return Me.iD_STATEField
        End Get
        Set(ByVal value As String)
            Me.iD_STATEField = value
        End Set
    End Property

    Public Property REF_TROUTD() As String
        Get
            Return Me.rEF_TROUTDField
        End Get
        Set(ByVal value As String)
            Me.rEF_TROUTDField = value
        End Set
    End Property

    Public Property BALANCE_ENQ() As String
        Get
            Return Me.bALANCE_ENQField
        End Get
        Set(ByVal value As String)
            Me.bALANCE_ENQField = value
        End Set
    End Property

    Public Property RETAIL_DEPT_NAME() As String
        Get
            Return Me.rETAIL_DEPT_NAMEField
        End Get
        Set(ByVal value As String)
            Me.rETAIL_DEPT_NAMEField = value
        End Set
    End Property

    Public Property RETAIL_ITEM_DESC_1() As String
        Get
            Return Me.rETAIL_ITEM_DESC_1Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_DESC_1Field = value
        End Set
    End Property

    ''' <summary>
    ''' Quantity and amount are Strings, written verbatim. An empty string still produces an empty
    ''' element.
    ''' </summary>
    Public Property RETAIL_ITEM_QTY_1() As String
        Get
            Return Me.rETAIL_ITEM_QTY_1Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_QTY_1Field = value
        End Set
    End Property

    Public Property RETAIL_ITEM_AMT_1() As String
        Get
            Return Me.rETAIL_ITEM_AMT_1Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_AMT_1Field = value
        End Set
    End Property

    Public Property RETAIL_ITEM_DESC_2() As String
        Get
            Return Me.rETAIL_ITEM_DESC_2Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_DESC_2Field = value
        End Set
    End Property

    Public Property RETAIL_ITEM_QTY_2() As String
        Get
            Return Me.rETAIL_ITEM_QTY_2Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_QTY_2Field = value
        End Set
    End Property

    Public Property RETAIL_ITEM_AMT_2() As String
        Get
            Return Me.rETAIL_ITEM_AMT_2Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_AMT_2Field = value
        End Set
    End Property

    Public Property RETAIL_ITEM_DESC_3() As String
        Get
            Return Me.rETAIL_ITEM_DESC_3Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_DESC_3Field = value
        End Set
    End Property

    Public Property RETAIL_ITEM_QTY_3() As String
        Get
            Return Me.rETAIL_ITEM_QTY_3Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_QTY_3Field = value
        End Set
    End Property

    Public Property RETAIL_ITEM_AMT_3() As String
        Get
            Return Me.rETAIL_ITEM_AMT_3Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_AMT_3Field = value
        End Set
    End Property

    Public Property RETAIL_ITEM_DESC_4() As String
        Get
            Return Me.rETAIL_ITEM_DESC_4Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_DESC_4Field = value
        End Set
    End Property

    Public Property RETAIL_ITEM_QTY_4() As String
        Get
            Return Me.rETAIL_ITEM_QTY_4Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_QTY_4Field = value
        End Set
    End Property

    Public Property RETAIL_ITEM_AMT_4() As String
        Get
            Return Me.rETAIL_ITEM_AMT_4Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_AMT_4Field = value
        End Set
    End Property

    Public Property RETAIL_ITEM_DESC_5() As String
        Get
            Return Me.rETAIL_ITEM_DESC_5Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_DESC_5Field = value
        End Set
    End Property

    Public Property RETAIL_ITEM_QTY_5() As String
        Get
            Return Me.rETAIL_ITEM_QTY_5Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_QTY_5Field = value
        End Set
    End Property

    Public Property RETAIL_ITEM_AMT_5() As String
        Get
            Return Me.rETAIL_ITEM_AMT_5Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_AMT_5Field = value
        End Set
    End Property

    Public Property RETAIL_ITEM_DESC_6() As String
        Get
            Return Me.rETAIL_ITEM_DESC_6Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_DESC_6Field = value
        End Set
    End Property

    Public Property RETAIL_ITEM_QTY_6() As String
        Get
            Return Me.rETAIL_ITEM_QTY_6Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_QTY_6Field = value
        End Set
    End Property

    Public Property RETAIL_ITEM_AMT_6() As String
        Get
            Return Me.rETAIL_ITEM_AMT_6Field
        End Get
        Set(ByVal value As String)
            Me.rETAIL_ITEM_AMT_6Field = value
        End Set
    End Property

    Public Property TAD_AMNT_TYPE_1() As String
        Get
            Return Me.tAD_AMNT_TYPE_1Field
        End Get
        Set(ByVal value As String)
            Me.tAD_AMNT_TYPE_1Field = value
        End Set
    End Property

    ''' <summary>
    ''' TAD amount and sign are separate Strings. No check ties one to the other.
    ''' </summary>
    Public Property TAD_AMNT_1() As String
        Get
            Return Me.tAD_AMNT_1Field
        End Get
        Set(ByVal value As String)
            Me.tAD_AMNT_1Field = value
        End Set
    End Property

    Public Property TAD_AMNT_SIGN_1() As String
        Get
            Return Me.tAD_AMNT_SIGN_1Field
        End Get
        Set(ByVal value As String)
            Me.tAD_AMNT_SIGN_1Field = value
        End Set
    End Property

    Public Property TAD_AMNT_TYPE_2() As String
        Get
            Return Me.tAD_AMNT_TYPE_2Field
        End Get
        Set(ByVal value As String)
            Me.tAD_AMNT_TYPE_2Field = value
        End Set
    End Property

    Public Property TAD_AMNT_2() As String
        Get
            Return Me.tAD_AMNT_2Field
        End Get
        Set(ByVal value As String)
            Me.tAD_AMNT_2Field = value
        End Set
    End Property

    Public Property TAD_AMNT_SIGN_2() As String
        Get
            Return Me.tAD_AMNT_SIGN_2Field
        End Get
        Set(ByVal value As String)
            Me.tAD_AMNT_SIGN_2Field = value
        End Set
    End Property

    Public Property TAD_AMNT_TYPE_3() As String
        Get
            Return Me.tAD_AMNT_TYPE_3Field
        End Get
        Set(ByVal value As String)
            Me.tAD_AMNT_TYPE_3Field = value
        End Set
    End Property

    Public Property TAD_AMNT_3() As String
        Get
            Return Me.tAD_AMNT_3Field
        End Get
        Set(ByVal value As String)
            Me.tAD_AMNT_3Field = value
        End Set
    End Property

    Public Property TAD_AMNT_SIGN_3() As String
        Get
            Return Me.tAD_AMNT_SIGN_3Field
        End Get
        Set(ByVal value As String)
            Me.tAD_AMNT_SIGN_3Field = value
        End Set
    End Property

    Public Property TAD_AMNT_TYPE_4() As String
        Get
            Return Me.tAD_AMNT_TYPE_4Field
        End Get
        Set(ByVal value As String)
            Me.tAD_AMNT_TYPE_4Field = value
        End Set
    End Property

    Public Property TAD_AMNT_4() As String
        Get
            Return Me.tAD_AMNT_4Field
        End Get
        Set(ByVal value As String)
            Me.tAD_AMNT_4Field = value
        End Set
    End Property

    Public Property TAD_AMNT_SIGN_4() As String
        Get
            Return Me.tAD_AMNT_SIGN_4Field
        End Get
        Set(ByVal value As String)
            Me.tAD_AMNT_SIGN_4Field = value
        End Set
    End Property

    Public Property TAD_AMNT_TYPE_5() As String
        Get
            Return Me.tAD_AMNT_TYPE_5Field
        End Get
        Set(ByVal value As String)
            Me.tAD_AMNT_TYPE_5Field = value
        End Set
    End Property

    Public Property TAD_AMNT_5() As String
        Get
            Return Me.tAD_AMNT_5Field
        End Get
        Set(ByVal value As String)
            Me.tAD_AMNT_5Field = value
        End Set
    End Property

    Public Property TAD_AMNT_SIGN_5() As String
        Get
            Return Me.tAD_AMNT_SIGN_5Field
        End Get
        Set(ByVal value As String)
            Me.tAD_AMNT_SIGN_5Field = value
        End Set
    End Property

    Public Property TAA_1() As String
        Get
            Return Me.tAA_1Field
        End Get
        Set(ByVal value As String)
            Me.tAA_1Field = value
        End Set
    End Property

    Public Property TAA_QTY_1() As String
        Get
            Return Me.tAA_QTY_1Field
        End Get
        Set(ByVal value As String)
            Me.tAA_QTY_1Field = value
        End Set
    End Property

    Public Property TAA_AMT_1() As String
        Get
            Return Me.tAA_AMT_1Field
        End Get
        Set(ByVal value As String)
            Me.tAA_AMT_1Field = value
        End Set
    End Property

    Public Property TAA_2() As String
        Get
            Return Me.tAA_2Field
        End Get
        Set(ByVal value As String)
            Me.tAA_2Field = value
        End Set
    End Property

    Public Property TAA_QTY_2() As String
        Get
            Return Me.tAA_QTY_2Field
        End Get
        Set(ByVal value As String)
            Me.tAA_QTY_2Field = value
        End Set
    End Property

    Public Property TAA_AMT_2() As String
        Get
            Return Me.tAA_AMT_2Field
        End Get
        Set(ByVal value As String)
            Me.tAA_AMT_2Field = value
        End Set
    End Property

    Public Property TAA_3() As String
        Get
            Return Me.tAA_3Field
        End Get
        Set(ByVal value As String)
            Me.tAA_3Field = value
        End Set
    End Property

    Public Property TAA_QTY_3() As String
        Get
            Return Me.tAA_QTY_3Field
        End Get
        Set(ByVal value As String)
            Me.tAA_QTY_3Field = value
        End Set
    End Property

    Public Property TAA_AMT_3() As String
        Get
            Return Me.tAA_AMT_3Field
        End Get
        Set(ByVal value As String)
            Me.tAA_AMT_3Field = value
        End Set
    End Property

    Public Property TAA_4() As String
        Get
            Return Me.tAA_4Field
        End Get
        Set(ByVal value As String)
            Me.tAA_4Field = value
        End Set
    End Property

    Public Property TAA_QTY_4() As String
        Get
            Return Me.tAA_QTY_4Field
        End Get
        Set(ByVal value As String)
            Me.tAA_QTY_4Field = value
        End Set
    End Property

    Public Property TAA_AMT_4() As String
        Get
            Return Me.tAA_AMT_4Field
        End Get
        Set(ByVal value As String)
            Me.tAA_AMT_4Field = value
        End Set
    End Property

    ''' <summary>
    ''' MAC_BLOCK is written to the XML as text, while MAC_Data below never is. Setting one does not
    ''' fill the other.
    ''' </summary>
    Public Property MAC_BLOCK() As String
        Get
            Return Me.mAC_BLOCKField
        End Get
        Set(ByVal value As String)
            Me.mAC_BLOCKField = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike KEY_SERIAL_NUMBER, KEY_POINTER is not in SafeClone's list and is copied as assigned.
    ''' </summary>
    Public Property KEY_POINTER() As String
        Get
            Return Me.kEY_POINTERField
        End Get
        Set(ByVal value As String)
            Me.kEY_POINTERField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps it out of the XML, so it never reaches the server through this record's
    ''' serialization or ToString. CopyTo and SafeClone still pass the same object along.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MAC_Data() As MACData
        Get
            Return Me.mAC_DATAField
        End Get
        Set(ByVal value As MACData)
            Me.mAC_DATAField = value
        End Set
    End Property

    ''' <summary>
    ''' INTERAC_HOST_SEQ_NUM is a String, unlike the Integer sequence numbers with flags elsewhere
    ''' in this record.
    ''' </summary>
    Public Property INTERAC_HOST_SEQ_NUM() As String
        Get
            Return Me.iNTERAC_HOST_SEQ_NUMField
        End Get
        Set(ByVal value As String)
            Me.iNTERAC_HOST_SEQ_NUMField = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the XML and has no Specified flag. CopyTo and SafeClone still copy its value.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CURRENT_TRANSACTION_STATUS() As CurrentTransactionStatus
        Get
            Return Me.cURRENT_TRANSACTION_STATUSField
        End Get
        Set(ByVal value As CurrentTransactionStatus)
            Me.cURRENT_TRANSACTION_STATUSField = value
        End Set
    End Property

    Public Property ECS_IND() As String
        Get
            Return Me.eCS_INDField
        End Get
        Set(ByVal value As String)
            Me.eCS_INDField = value
        End Set
    End Property

    ''' <summary>
    ''' The payee name, address and phone values that follow are copied in full by SafeClone.
    ''' </summary>
    Public Property PAYEE_FIRSTNAME() As String
        Get
            Return Me.pAYEE_FIRSTNAMEField
        End Get
        Set(ByVal value As String)
            Me.pAYEE_FIRSTNAMEField = value
        End Set
    End Property

    Public Property PAYEE_LASTNAME() As String
        Get
            Return Me.pAYEE_LASTNAMEField
        End Get
        Set(ByVal value As String)
            Me.pAYEE_LASTNAMEField = value
        End Set
    End Property

    Public Property PAYEE_MIDNAME() As String
        Get
            Return Me.pAYEE_MIDNAMEField
        End Get
        Set(ByVal value As String)
            Me.pAYEE_MIDNAMEField = value
        End Set
    End Property

    Public Property PAYEE_STREET() As String
        Get
            Return Me.pAYEE_STREETField
        End Get
        Set(ByVal value As String)
            Me.pAYEE_STREETField = value
        End Set
    End Property

    Public Property PAYEE_STREET2() As String
        Get
            Return Me.pAYEE_STREET2Field
        End Get
        Set(ByVal value As String)
            Me.pAYEE_STREET2Field = value
        End Set
    End Property

    Public Property PAYEE_CITY() As String
        Get
            Return Me.pAYEE_CITYField
        End Get
        Set(ByVal value As String)
            Me.pAYEE_CITYField = value
        End Set
    End Property

    Public Property PAYEE_STATE() As String
        Get
            Return Me.pAYEE_STATEField
        End Get
        Set(ByVal value As String)
            Me.pAYEE_STATEField = value
        End Set
    End Property

    Public Property PAYEE_ZIP() As String
        Get
            Return Me.pAYEE_ZIPField
        End Get
        Set(ByVal value As String)
            Me.pAYEE_ZIPField = value
        End Set
    End Property

    ''' <summary>
    ''' Masked by SafeClone. The payee driver license fields are not in the list.
    ''' </summary>
    Public Property PAYEE_SSN() As String
        Get
            Return Me.pAYEE_SSNField
        End Get
        Set(ByVal value As String)
            Me.pAYEE_SSNField = value
        End Set
    End Property

    Public Property PAYEE_DL_NUMBER() As String
        Get
            Return Me.pAYEE_DL_NUMBERField
        End Get
        Set(ByVal value As String)
            Me.pAYEE_DL_NUMBERField = value
        End Set
    End Property

    Public Property PAYEE_DL_STATE() As String
        Get
            Return Me.pAYEE_DL_STATEField
        End Get
        Set(ByVal value As String)
            Me.pAYEE_DL_STATEField = value
        End Set
    End Property

    Public Property PAYEE_PHONE() As String
        Get
            Return Me.pAYEE_PHONEField
        End Get
        Set(ByVal value As String)
            Me.pAYEE_PHONEField = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike ACCT_NUM, TARGET_ACCT_NUM is not in SafeClone's list, so ToString shows its value as
    ''' assigned.
    ''' </summary>
    Public Property TARGET_ACCT_NUM() As String
        Get
            Return Me.tARGET_ACCT_NUMField
        End Get
        Set(ByVal value As String)
            Me.tARGET_ACCT_NUMField = value
        End Set
    End Property

    Public Property SERVICE_LEVEL() As String
        Get
            Return Me.sERVICE_LEVELField
        End Get
        Set(ByVal value As String)
            Me.sERVICE_LEVELField = value
        End Set
    End Property

    Public Property PARTIAL_AUTH() As String
        Get
            Return Me.pARTIAL_AUTHField
        End Get
        Set(ByVal value As String)
            Me.pARTIAL_AUTHField = value
        End Set
    End Property

    ''' <summary>
    ''' Always written, like RETURN_RECEIPT_XML, with false as its default.
    ''' </summary>
    Public Property IS_SIM_RECEIPT() As Boolean
        Get
            Return Me.iS_SIM_RECEIPTField
        End Get
        Set(ByVal value As Boolean)
            Me.iS_SIM_RECEIPTField = value
        End Set
    End Property


    ''' <summary>
    ''' Copies every public property of this record onto tx through reflection. This includes
    ''' properties hidden from XML, such as MAC_Data and CURRENT_TRANSACTION_STATUS. Values are
    ''' copied as they are, without masking. PRODUCT_DATA_1 is a public field, so it is not copied.
    ''' tx must not be Nothing, because SetValue on a Nothing target throws a TargetException. The
    ''' variable passed as tx is never reassigned here.
    ''' </summary>
    Public Sub CopyTo(ByRef tx As PaymentTransaction)
        ' Example: if this record's FUNCTION_TYPE field holds another member, the getter still
        ' reads PAYMENT. tx therefore receives PAYMENT through its setter, and its FUNCTION_TYPE
        ' flag turns on before FUNCTION_TYPESpecified is copied. Using GetType(PaymentTransaction)
        ' rather than Me.GetType means a derived instance is copied only through the properties
        ' declared in this class.
        Dim ttype As Type = GetType(PaymentTransaction)
        ' Every property of tx is overwritten, Nothing values included. A source ACCT_NUM of
        ' Nothing clears an ACCT_NUM already held by tx, so the result replaces tx's property
        ' values rather than merging with them. tx's own PRODUCT_DATA_1 array keeps whatever it
        ' held.
        Dim p As Reflection.PropertyInfo
        ' Both each value property and its Specified flag are visited. Each value setter sets its
        ' flag to True, so the flag copied last decides the target's flag. The source flag wins
        ' only when it is visited after its value.
        For Each p In ttype.GetProperties
            ' Reference-type values are assigned, not duplicated. Afterwards both records point at
            ' the same PaymentResponse and MACData objects, so a change made through either record
            ' is seen through the other.
            p.SetValue(tx, p.GetValue(Me, Nothing), Nothing)
        Next
    End Sub


    ''' <summary>
    ''' Returns the XML form of SafeClone, never of this record, so masked fields show the marker
    ''' text. A serialization failure is not thrown. The message and stack trace are returned in its
    ''' place, so callers that parse the result must expect text that is not XML.
    ''' </summary>
    Public Overrides Function ToString() As String
        MyBase.ToString()
        ' StringWriter reports UTF-16 as its encoding. The XML declaration in the result therefore
        ' names utf-16, even if the text is later written to a file or stream in another encoding.
        Dim sw As New IO.StringWriter

        ' Building the serializer, running SafeClone and writing the XML all sit inside this Try.
        ' A reflection exception raised inside SafeClone also comes back as text rather than being
        ' thrown.
        Try

            ' The XmlSerializer(Type) constructor reuses its generated serialization assembly
            ' across calls. Creating one on every call does not load a new assembly each time.
            Dim xmls As New Xml.Serialization.XmlSerializer(GetType(PaymentTransaction))
            ' Serializing the masked clone instead of Me is what keeps card and password values
            ' out of this text. Passing Me here would print them in full.
            xmls.Serialize(sw, Me.SafeClone)

        Catch exp As Exception
            ' Only the outer message and stack trace are kept. XmlSerializer wraps the real cause
            ' in an InvalidOperationException, and the inner exception that names the failing
            ' member is not written.
            sw.WriteLine("Serialization Error:" & exp.Message)
            ' The stack trace follows the message line, and each line ends with a line break. A
            ' failed call therefore returns multi-line plain text that begins with Serialization
            ' Error:.
            sw.WriteLine(exp.StackTrace)

        End Try
        ' Holds the XML on success or the error lines on failure. Both come back through the same
        ' String return, and nothing else tells them apart.
        Return sw.ToString

    End Function

    ''' <summary>
    ''' Builds a separate record for logging. Each public property is copied, except the listed
    ''' card, PIN, password and identity values, which become a fixed marker text. This record
    ''' itself is never changed. PRODUCT_DATA_1 is a field, not a property, so it is not walked
    ''' here. The clone keeps the constructor's single empty slot, and the source's product codes
    ''' never appear in its XML.
    ''' </summary>
    Public Function SafeClone() As PaymentTransaction
        ' Matching is exact and covers the whole name. The seventeen listed names are compared for
        ' CompareTo equal to 0, so CUSTOMER_SSN_LAST4 and TARGET_ACCT_NUM, which only contain a
        ' listed name, fall to the copying branch.
        Dim p As Reflection.PropertyInfo
        ' Reused across iterations, but each listed branch reads it fresh before testing. A value
        ' from an earlier listed property never carries into a later one.
        Dim obj As Object
        ' Creating through New runs the constructor first. The clone therefore starts with the
        ' FUNCTION_TYPE flag already True and its own one-slot PRODUCT_DATA_1 array before any
        ' property is copied.
        Dim tx As New PaymentTransaction
        ' Reflection runs over the declared type, so properties added in this class are picked up
        ' here automatically.
        Dim itemType As Type = GetType(PaymentTransaction)


        ' GetProperties returns each value property and its XxxSpecified flag as separate entries.
        ' Each value setter forces its flag to True, so a target flag equals the source flag only
        ' if the flag is assigned after its value. The same holds in CopyTo.
        For Each p In itemType.GetProperties
            ' Only properties named in this list are masked. Every other property, including any
            ' added later, is copied to the clone unchanged. A new property that holds card, PIN,
            ' password or identity data must be named here to stay out of ToString output.
            ' Renaming a listed property drops it from this check just the same. Names are
            ' upper-cased before comparing, so the case of a declaration does not matter. Every
            ' listed property is a String. Listing a non-string property would make the SetValue
            ' with the marker text throw an ArgumentException.
            If p.Name.ToUpper.CompareTo("TRACK_DATA") = 0 OrElse _
            p.Name.ToUpper.CompareTo("ACCT_NUM") = 0 OrElse _
            p.Name.ToUpper.CompareTo("EXP_MONTH") = 0 OrElse _
            p.Name.ToUpper.CompareTo("EXP_YEAR") = 0 OrElse _
            p.Name.ToUpper.CompareTo("EXP_DATE") = 0 OrElse _
            p.Name.ToUpper.CompareTo("CARDHOLDER") = 0 OrElse _
            p.Name.ToUpper.CompareTo("PIN_BLOCK") = 0 OrElse _
            p.Name.ToUpper.CompareTo("KEY_SERIAL_NUMBER") = 0 OrElse _
            p.Name.ToUpper.CompareTo("SAF_MGR_USER_PW") = 0 OrElse _
            p.Name.ToUpper.CompareTo("USER_PW") = 0 OrElse _
            p.Name.ToUpper.CompareTo("PASSWORD") = 0 OrElse _
            p.Name.ToUpper.CompareTo("ABA_NUM") = 0 OrElse _
            p.Name.ToUpper.CompareTo("MICR") = 0 OrElse _
            p.Name.ToUpper.CompareTo("CUSTOMER_ID_NUM") = 0 OrElse _
            p.Name.ToUpper.CompareTo("CUSTOMER_SSN") = 0 OrElse _
            p.Name.ToUpper.CompareTo("PAYEE_SSN") = 0 OrElse _
            p.Name.ToUpper.CompareTo("CVV2") = 0 Then

                ' Read once so that both the Nothing check and the length check use the same
                ' value.
                obj = p.GetValue(Me, Nothing)
                ' A Nothing or empty sensitive value is not copied at all, so the clone keeps its
                ' default Nothing. In the XML an empty sensitive field vanishes instead of
                ' appearing as an empty element, while a non-empty one shows the marker. Example:
                ' ACCT_NUM "" gives no ACCT_NUM element, and ACCT_NUM "1234" gives
                ' <ACCT_NUM>*SENSITIVE DATA REMOVED*</ACCT_NUM>.
                If Not obj Is Nothing AndAlso obj.ToString.Length > 0 Then
                    ' The marker is written whatever the original length. A 4-character CVV2 and a
                    ' 16-character ACCT_NUM both become the same 24-character marker, so the
                    ' logged XML shows that a value was present but not its length or content.
                    p.SetValue(tx, "*SENSITIVE DATA REMOVED*", Nothing)
                End If
            Else
                ' Properties outside the list go through the same public setters. Reference-type
                ' values such as RESPONSE and MAC_Data are assigned, not duplicated. The clone and
                ' this record then share those objects, and nothing inside them is masked.
                p.SetValue(tx, p.GetValue(Me, Nothing), Nothing)
            End If
        Next


        ' Every SetValue in the loop targets tx and every GetValue reads Me, so this record's own
        ' values are never written. Calling SafeClone before or after sending leaves the outgoing
        ' values unchanged.
        Return tx
    End Function
End Class
End Namespace
