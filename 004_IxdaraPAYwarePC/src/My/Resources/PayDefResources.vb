Option Strict Off
Option Explicit On

Namespace My.Resources
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class PayDefResources

        ''' <summary>
        ''' Every string property in this class reads through this one manager, so it is built once
        ''' and then shared by all of them.
        ''' </summary>
        Private Shared resourceMan As Global.System.Resources.ResourceManager

        ''' <summary>
        ''' Stays Nothing until Culture is set. While it is Nothing, each lookup follows the calling
        ''' thread's CurrentUICulture.
        ''' </summary>
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        ''' <summary>
        ''' Every member is Shared, so callers never need an instance. The Friend constructor keeps
        ''' the type usable only inside this assembly.
        ''' </summary>
        Friend Sub New()
            ' Runs only Object's constructor. The class has no instance fields, so an instance
            ' holds no state, and every string is reached through the type's Shared members.
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                ' The manager is built on first use rather than in a shared constructor, so merely
                ' touching the type does no resource work.
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    ' The base name has to match the name of the embedded .resources stream in
                    ' this assembly. If the namespace or file is renamed without matching it,
                    ' nothing fails here: the first GetString call throws
                    ' MissingManifestResourceException. Creating the manager loads no resources;
                    ' each culture's resource set is read on first demand and then cached by the
                    ' manager. Culture-specific strings come from satellite assemblies found next
                    ' to this assembly.
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Ixdara.PAYwarePC.PayDefResources", GetType(PayDefResources).Assembly)
                    ' The manager is fully built in a local before it is stored, so a reader only
                    ' ever sees Nothing or a complete manager. Two threads arriving together may
                    ' each build one. Both read the same embedded resources, so whichever is kept
                    ' returns the same strings.
                    resourceMan = temp
                End If
                ' Always returns the stored manager. After the first call this never creates a new
                ' one.
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                ' Nothing here means no override is in force, not that culture is unknown.
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                ' The value is held in a Shared field, not per thread, so setting it changes
                ' lookups on every thread. No check is made on the value. InvariantCulture makes
                ' every lookup read only the neutral resources, and assigning Nothing restores
                ' per-thread CurrentUICulture. Properties read the field on every call, so a
                ' change applies to the next read; strings a caller has already fetched keep their
                ' old language.
                resourceCulture = value
            End Set
        End Property

        ''' <summary>
        ''' From here to the end of the class, each property returns ResourceManager.GetString with
        ''' a key equal to the property name. It also passes the current Culture override. Lookup
        ''' falls back through parent cultures to the neutral resources. For example, with Culture
        ''' set to fr-CA it tries fr-CA, then fr, then the neutral set. A key absent from every set
        ''' gives Nothing rather than an exception, so a resource renamed without its property
        ''' yields Nothing at run time. A resource of a non-string type under one of these keys
        ''' makes GetString throw InvalidOperationException. Keys are matched case-sensitively,
        ''' because ResourceManager.IgnoreCase is left at its default of False. This group holds the
        ''' keys that begin with Fmt.
        ''' </summary>
        Friend Shared ReadOnly Property FmtAAV() As String
            Get
                ' Apart from this one, PptAAV is the only AAV key in the class. No Req, Uid, Uit,
                ' Uip or Uir property reads an AAV entry.
                Return ResourceManager.GetString("FmtAAV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtABANum() As String
            Get
                ' ABANum keys also exist under Ppt, Req, Uid and Uit. Each is looked up on its
                ' own, so a translation added for one is never seen by the others.
                Return ResourceManager.GetString("FmtABANum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtAcctNum() As String
            Get
                ' The resource value comes back as stored. This getter neither trims nor checks
                ' it, so any shaping of the text is left to the caller.
                Return ResourceManager.GetString("FmtAcctNum", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' A separate key from FmtAcctNum. Each has its own resource entry, and changing one does
        ''' not change the other.
        ''' </summary>
        Friend Shared ReadOnly Property FmtAcctNum22() As String
            Get
                ' The digits are literal key text. There is no PptAcctNum22 or UitAcctNum22, so
                ' nothing else in the class reads this entry.
                Return ResourceManager.GetString("FmtAcctNum22", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtACHType() As String
            Get
                ' Ppt, Uid and Uit read their own ACHType keys. Uip splits this stem into three
                ' suffixed keys, CCD, TEL and WEB, and each of those is read separately.
                Return ResourceManager.GetString("FmtACHType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtAltTaxAmount() As String
            Get
                ' AltTaxAmount appears under Fmt, Ppt, Req, Uid and Uit. If one of those entries
                ' is absent, only that property returns Nothing.
                Return ResourceManager.GetString("FmtAltTaxAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtAltTaxId() As String
            Get
                ' Id is mixed case here. Because matching is exact, an entry stored as FmtAltTaxID
                ' would not be found by this call.
                Return ResourceManager.GetString("FmtAltTaxId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtAuthCode() As String
            Get
                ' AuthCode is one of the stems that every prefix group except Uip carries, Uir
                ' included.
                Return ResourceManager.GetString("FmtAuthCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtBalanceEnq() As String
            Get
                ' Uip pairs this stem with a True suffix in UipBalanceEnqTrue. That key is read on
                ' its own and does not feed this one.
                Return ResourceManager.GetString("FmtBalanceEnq", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtBankAccountType() As String
            Get
                ' The Uip group splits this stem into UipBankAccountTypeC and UipBankAccountTypeS,
                ' each its own lookup.
                Return ResourceManager.GetString("FmtBankAccountType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtBeverageAmount() As String
            Get
                ' Each call goes through the ResourceManager property. If this is the first string
                ' read in the process, this is the call that builds the manager.
                Return ResourceManager.GetString("FmtBeverageAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtBillingControlNum() As String
            Get
                ' Fmt, Ppt, Uid and Uit each carry a BillingControlNum key. No Req or Uir property
                ' reads one.
                Return ResourceManager.GetString("FmtBillingControlNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtBillpay() As String
            Get
                ' The lowercase p in Billpay is part of the key. It matches UipBillpayTrue and the
                ' Ppt, Uid and Uit keys with the same stem.
                Return ResourceManager.GetString("FmtBillpay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCardCost() As String
            Get
                ' The getter reads the resourceCulture field directly rather than the Culture
                ' property. Both hold the same reference, so the result is identical.
                Return ResourceManager.GetString("FmtCardCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCashAdvance() As String
            Get
                ' For this stem Uip has only UipCashAdvanceTrue. The class defines no False
                ' counterpart.
                Return ResourceManager.GetString("FmtCashAdvance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCashBackAmount() As String
            Get
                ' This class caches nothing. Two reads in a row both call GetString, and the
                ' manager serves the second from the resource set it has already loaded.
                Return ResourceManager.GetString("FmtCashBackAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCavv() As String
            Get
                ' Cavv is mixed case in every group that uses it (Fmt, Ppt, Uid and Uit). An
                ' all-capitals entry would not match.
                Return ResourceManager.GetString("FmtCavv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCddData() As String
            Get
                ' When no override is set and the thread's UI culture is the invariant culture,
                ' only the neutral resources are searched for this key.
                Return ResourceManager.GetString("FmtCddData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCheckAcctNum() As String
            Get
                ' CheckAcctNum, CkAcctNum and PYMTCheckAcctNum share an ending but are three
                ' independent lookups.
                Return ResourceManager.GetString("FmtCheckAcctNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCheckHolder() As String
            Get
                ' This key is present under Fmt, Ppt, Uid and Uit. A Req or Uir entry of this name
                ' could not be read until a matching property is added.
                Return ResourceManager.GetString("FmtCheckHolder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCheckInDate() As String
            Get
                Return ResourceManager.GetString("FmtCheckInDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCheckNum() As String
            Get
                ' The key is a plain string literal, so if the property name and the literal drift
                ' apart after an edit, the compiler cannot notice.
                Return ResourceManager.GetString("FmtCheckNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCheckSaleType() As String
            Get
                ' Uip offers two suffixed variants of this stem, Guarantee and Verify. Each is its
                ' own resource entry.
                Return ResourceManager.GetString("FmtCheckSaleType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCheckType() As String
            Get
                ' Uip holds five numbered CheckType keys, 0 through 4. The number is plain key
                ' text, not an index into this entry.
                Return ResourceManager.GetString("FmtCheckType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCkAcctNum() As String
            Get
                ' Ck and Check give different key names, so FmtCkAcctNum and FmtCheckAcctNum point
                ' at two separate entries.
                Return ResourceManager.GetString("FmtCkAcctNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtClerkID() As String
            Get
                ' ID is uppercase here, while FmtClientId just below uses Id. Each must keep its
                ' own casing in the resource file.
                Return ResourceManager.GetString("FmtClerkID", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' A separate key from FmtClerkID, looked up and localized independently.
        ''' </summary>
        Friend Shared ReadOnly Property FmtClerkID8() As String
            Get
                ' Only Fmt and Uit have a ClerkID8 key. Ppt, Req and Uid read only the plain
                ' ClerkID.
                Return ResourceManager.GetString("FmtClerkID8", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtClientId() As String
            Get
                ' ClientId appears under Fmt, Ppt and Req only. The Uid, Uit, Uip and Uir groups
                ' have no such property.
                Return ResourceManager.GetString("FmtClientId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCMRCLFlag() As String
            Get
                ' The capitalised stem must match exactly. Uip splits it into B, C and P suffixed
                ' keys that are read independently.
                Return ResourceManager.GetString("FmtCMRCLFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCommandBalance() As String
            Get
                ' Fmt and Ppt each have the same eleven Command keys. Req has the single
                ' ReqCommand instead, with no per-command variants.
                Return ResourceManager.GetString("FmtCommandBalance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCommandCheck() As String
            Get
                ' This key is unrelated to FmtCheckType and the other Check keys. Sharing a word
                ' in the name does not mean sharing a resource entry.
                Return ResourceManager.GetString("FmtCommandCheck", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCommandCommercial() As String
            Get
                ' Like every getter here, this one takes no lock. Concurrent reads rely on the
                ' ResourceManager's own thread safety.
                Return ResourceManager.GetString("FmtCommandCommercial", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCommandCompletion() As String
            Get
                ' Completion is spelled out in full in both the Fmt and Ppt keys. The resource
                ' names must match letter for letter.
                Return ResourceManager.GetString("FmtCommandCompletion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCommandGiftClose() As String
            Get
                ' GiftClose is one key name. This getter reads no separate Gift or Close entry.
                Return ResourceManager.GetString("FmtCommandGiftClose", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCommandPostAuth() As String
            Get
                ' PostAuth and PreAuth, the next key, differ by a few letters. Mixing them up in
                ' the resource file would swap the two strings without any error.
                Return ResourceManager.GetString("FmtCommandPostAuth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCommandPreAuth() As String
            Get
                ' Each read takes the culture at the moment of the call. If Culture changes
                ' between two reads, neighbouring keys can come back in different languages.
                Return ResourceManager.GetString("FmtCommandPreAuth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCommandReturn() As String
            Get
                ' Return here is part of the key name and has nothing to do with the Return
                ' statement on this line.
                Return ResourceManager.GetString("FmtCommandReturn", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCommandReversal() As String
            Get
                ' With Culture set to es-MX, this key is sought in es-MX, then es, then the
                ' neutral set.
                Return ResourceManager.GetString("FmtCommandReversal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCommandSale() As String
            Get
                ' This is not the same entry as FmtSaleType or UipSaleTypeACHONLY. Each Sale-named
                ' key is looked up by its full name.
                Return ResourceManager.GetString("FmtCommandSale", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCommandVoid() As String
            Get
                ' FmtModifierVoid further down is a separate key, so the two Void strings may
                ' differ in any culture.
                Return ResourceManager.GetString("FmtCommandVoid", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustCheckState() As String
            Get
                ' CustCheckState exists under Fmt, Ppt, Req, Uid and Uit. Uir has none.
                Return ResourceManager.GetString("FmtCustCheckState", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustIDDD() As String
            Get
                ' The DD, MM and YY endings of these CustID keys are literal key text. The getter
                ' passes no date or format argument to GetString.
                Return ResourceManager.GetString("FmtCustIDDD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustIDMM() As String
            Get
                ' This key follows the same pattern as FmtCustIDDD but has its own entry and its
                ' own path through parent cultures.
                Return ResourceManager.GetString("FmtCustIDMM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustIDNum() As String
            Get
                ' CustIDNum is read under Fmt, Ppt, Req, Uid and Uit, as five separate entries.
                Return ResourceManager.GetString("FmtCustIDNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustIDState() As String
            Get
                ' Req has no CustIDState key and reads ReqCustState instead, so keep the two names
                ' straight when editing resources.
                Return ResourceManager.GetString("FmtCustIDState", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustIDType() As String
            Get
                ' Uip carries six CustIDType variants with letter suffixes. None of them is
                ' consulted when this key is absent.
                Return ResourceManager.GetString("FmtCustIDType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustIDYY() As String
            Get
                ' The returned string is whatever the resource holds. No padding or length check
                ' is done here.
                Return ResourceManager.GetString("FmtCustIDYY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustomerAddress() As String
            Get
                ' CustomerAddress and CustomerStreet are separate keys, and neither falls back to
                ' the other.
                Return ResourceManager.GetString("FmtCustomerAddress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustomerCode() As String
            Get
                ' CustomerCode reaches every group except Uip, Uir included.
                Return ResourceManager.GetString("FmtCustomerCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustomerCodeNumeric() As String
            Get
                ' Only Fmt has the Numeric variant. No other prefix defines a CustomerCodeNumeric
                ' property.
                Return ResourceManager.GetString("FmtCustomerCodeNumeric", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustomerDL() As String
            Get
                ' Uip also has UipCustomerDL. It is one of only two Customer keys in that group,
                ' the other being UipCustomerPhone.
                Return ResourceManager.GetString("FmtCustomerDL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustomerDob() As String
            Get
                ' Dob is mixed case. CustomerDob exists under Fmt, Uid and Uit, but not under Ppt
                ' or Req.
                Return ResourceManager.GetString("FmtCustomerDob", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustomerIpAddress() As String
            Get
                ' Ip is mixed case in all five groups that use this stem: Fmt, Ppt, Req, Uid and
                ' Uit.
                Return ResourceManager.GetString("FmtCustomerIpAddress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustomerLastName() As String
            Get
                ' Ppt, Uid and Uit each carry a CustomerLastName key. Req does not.
                Return ResourceManager.GetString("FmtCustomerLastName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustomerPhone() As String
            Get
                ' This stem appears under Fmt, Ppt, Uid, Uit and Uip, but not under Req.
                Return ResourceManager.GetString("FmtCustomerPhone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustomerStreet() As String
            Get
                ' ReqCustomerZipIfStreetProvided is a separate key. This getter reads neither it
                ' nor any Zip key.
                Return ResourceManager.GetString("FmtCustomerStreet", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustomerZip() As String
            Get
                ' This is distinct from FmtDestZip, FmtPayeeZip and FmtShipFromZip. Each Zip-named
                ' property reads its own entry.
                Return ResourceManager.GetString("FmtCustomerZip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCustVatRegNum() As String
            Get
                ' Cust is abbreviated here, while the Customer keys above are spelled out. The
                ' resource names must follow each spelling exactly.
                Return ResourceManager.GetString("FmtCustVatRegNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCVPresence() As String
            Get
                ' Uip carries four numbered CVPresence keys, 0, 1, 2 and 9, with no keys for the
                ' numbers in between.
                Return ResourceManager.GetString("FmtCVPresence", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCVRspType() As String
            Get
                ' CVRspType is defined only under Fmt and Ppt.
                Return ResourceManager.GetString("FmtCVRspType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCVV2() As String
            Get
                ' The 2 is part of the key. CVV2 and CVV2Amex are looked up separately, and
                ' neither falls back to the other.
                Return ResourceManager.GetString("FmtCVV2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtCVV2Amex() As String
            Get
                ' Amex is mixed case. Fmt, Ppt, Uid and Uit each have this key.
                Return ResourceManager.GetString("FmtCVV2Amex", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtDebitType() As String
            Get
                ' Uip splits this stem into Checking and Saving variants. No Uip key ends in plain
                ' DebitType.
                Return ResourceManager.GetString("FmtDebitType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtDestCountryCode() As String
            Get
                ' Fmt, Ppt, Req, Uid and Uit each read their own DestCountryCode entry.
                Return ResourceManager.GetString("FmtDestCountryCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtDestZip() As String
            Get
                ' DestZip and DestZipCode both exist in Fmt, Ppt, Req, Uid and Uit. Uir carries
                ' only the DestZip form.
                Return ResourceManager.GetString("FmtDestZip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtDestZipCode() As String
            Get
                ' Nothing here ties this key to FmtDestZip. Editing one entry leaves the other's
                ' text unchanged.
                Return ResourceManager.GetString("FmtDestZipCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtDiscountAmount() As String
            Get
                ' While the override is Nothing, two threads with different UI cultures can read
                ' this property at the same time and each get its own language.
                Return ResourceManager.GetString("FmtDiscountAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtDLDay() As String
            Get
                ' The four DL keys, Day, Month, Number and Year, appear together in Fmt, Ppt, Req,
                ' Uid and Uit.
                Return ResourceManager.GetString("FmtDLDay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtDLMonth() As String
            Get
                ' This is not the same key as FmtExpMonth. The two Month strings come from
                ' separate entries.
                Return ResourceManager.GetString("FmtDLMonth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtDLNumber() As String
            Get
                ' FmtPayeeDLNumber is another DLNumber key with its own entry, and this getter
                ' does not read it.
                Return ResourceManager.GetString("FmtDLNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtDLYear() As String
            Get
                ' This key is independent of FmtExpYear and FmtExpFullYear.
                Return ResourceManager.GetString("FmtDLYear", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtDMType() As String
            Get
                ' DMType exists only under Fmt, Ppt and Req.
                Return ResourceManager.GetString("FmtDMType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtDutyAmount() As String
            Get
                ' DutyAmount is present in Fmt, Ppt, Req, Uid, Uit and Uir, so only Uip lacks it.
                Return ResourceManager.GetString("FmtDutyAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtEbtType() As String
            Get
                ' The key uses Ebt, while the Uip keys use EBT. Since IgnoreCase is False these
                ' are different spellings, so neither entry can serve the other.
                Return ResourceManager.GetString("FmtEbtType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtEbtVoucherNum() As String
            Get
                ' EbtVoucherNum is read under Fmt, Ppt, Req, Uid and Uit. Only Fmt adds the 15
                ' variant.
                Return ResourceManager.GetString("FmtEbtVoucherNum", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' A separate key from FmtEbtVoucherNum, with its own resource entry.
        ''' </summary>
        Friend Shared ReadOnly Property FmtEbtVoucherNum15() As String
            Get
                ' If this entry is absent the result is Nothing. The lookup does not strip the 15
                ' and retry with FmtEbtVoucherNum.
                Return ResourceManager.GetString("FmtEbtVoucherNum15", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtEchoBack() As String
            Get
                ' EchoBack is present in Fmt, Ppt, Uid and Uit. Req has no EchoBack property.
                Return ResourceManager.GetString("FmtEchoBack", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtECI() As String
            Get
                ' The key is all capitals. Ppt, Uid and Uit have the same ECI stem.
                Return ResourceManager.GetString("FmtECI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtEcommGoodsInd() As String
            Get
                ' Uip has GoodsIndicatorD and GoodsIndicatorP rather than an EcommGoodsInd
                ' variant. The names differ, so nothing links them to this key.
                Return ResourceManager.GetString("FmtEcommGoodsInd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtECSInd() As String
            Get
                ' Uip splits this stem into N and Y suffixed keys, which are read separately from
                ' this one.
                Return ResourceManager.GetString("FmtECSInd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtEmpNum() As String
            Get
                ' EmpNum occurs only in Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("FmtEmpNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtEscheatable() As String
            Get
                ' Uip offers EscheatableFalse and EscheatableTrue. This plain key is read without
                ' either.
                Return ResourceManager.GetString("FmtEscheatable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtExpDate() As String
            Get
                ' This is one of five Exp keys in Fmt. Ppt, Req, Uid and Uit have only ExpDate,
                ' ExpMonth and ExpYear.
                Return ResourceManager.GetString("FmtExpDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtExpFullDate() As String
            Get
                ' ExpFullDate and ExpFullYear exist only in the Fmt group.
                Return ResourceManager.GetString("FmtExpFullDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtExpFullYear() As String
            Get
                ' This key is separate from FmtExpYear, so a string added for one is invisible to
                ' the other.
                Return ResourceManager.GetString("FmtExpFullYear", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtExpMonth() As String
            Get
                ' With Culture set to en-GB, the search for this key goes en-GB, then en, then
                ' neutral.
                Return ResourceManager.GetString("FmtExpMonth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtExpYear() As String
            Get
                ' Key matching is exact, so a stray space around the name in the resource file
                ' would stop this lookup from finding it.
                Return ResourceManager.GetString("FmtExpYear", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtFoodAmount() As String
            Get
                ' FoodAmount exists under Fmt, Ppt, Uid and Uit, but not under Req or Uir.
                Return ResourceManager.GetString("FmtFoodAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtForceFlag() As String
            Get
                ' Uip has only ForceFlagTrue, while Uit carries both ForceFlagF and ForceFlagT.
                ' All three are independent of this key.
                Return ResourceManager.GetString("FmtForceFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtFreightAmount() As String
            Get
                ' FreightAmount appears in all of Fmt, Ppt, Req, Uid, Uit and Uir.
                Return ResourceManager.GetString("FmtFreightAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtFunctionType() As String
            Get
                ' FunctionType is present only in Fmt, Ppt and Req.
                Return ResourceManager.GetString("FmtFunctionType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtGiftPin() As String
            Get
                ' Pin is mixed case here and in the Ppt, Uid and Uit keys. FmtPinBlock further
                ' down is a separate stem.
                Return ResourceManager.GetString("FmtGiftPin", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtGiftSeqNum() As String
            Get
                ' This is different from FmtOrigSeqNum. Both end in SeqNum, but they are separate
                ' entries.
                Return ResourceManager.GetString("FmtGiftSeqNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtGiftTransID() As String
            Get
                ' ID is uppercase at the end of this key, unlike Id in FmtClientId or
                ' FmtPurchaseId.
                Return ResourceManager.GetString("FmtGiftTransID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtInstallment() As String
            Get
                ' Installment, InstallmentNum and InstallmentTotal are three separate lookups, and
                ' this one combines none of them.
                Return ResourceManager.GetString("FmtInstallment", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtInstallmentNum() As String
            Get
                ' InstallmentNum is present under Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("FmtInstallmentNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtInstallmentTotal() As String
            Get
                ' This key is read in the override culture, or in the thread's UI culture when no
                ' override is set.
                Return ResourceManager.GetString("FmtInstallmentTotal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtInvoice20() As String
            Get
                ' Fmt has no plain Invoice key, only Invoice20 and four named Invoice variants.
                ' Ppt, Req, Uid, Uit and Uir each read a plain Invoice key.
                Return ResourceManager.GetString("FmtInvoice20", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtInvoiceDirect() As String
            Get
                ' Each Fmt Invoice variant names a distinct entry, and none falls back to
                ' FmtInvoice20.
                Return ResourceManager.GetString("FmtInvoiceDirect", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtInvoiceECommerce() As String
            Get
                ' ECommerce here has a capital C, while FmtEcommGoodsInd uses Ecomm. Each key must
                ' be stored with its own casing.
                Return ResourceManager.GetString("FmtInvoiceECommerce", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtInvoiceFDMSOmaha() As String
            Get
                ' This is another separate Invoice variant. Nothing here chooses between the
                ' variants, so the caller decides which property to read.
                Return ResourceManager.GetString("FmtInvoiceFDMSOmaha", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtInvoiceRetail() As String
            Get
                ' This is the last Fmt Invoice key. The other groups use a plain Invoice key
                ' rather than a Retail variant.
                Return ResourceManager.GetString("FmtInvoiceRetail", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtKSN() As String
            Get
                ' KSN exists under Fmt, Ppt and Req only.
                Return ResourceManager.GetString("FmtKSN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtLaneNumber() As String
            Get
                ' LaneNumber is read in Fmt, Ppt, Req, Uid and Uit.
                Return ResourceManager.GetString("FmtLaneNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtMemberName() As String
            Get
                ' MemberName is present in Fmt, Ppt, Uid and Uit. Req lacks it.
                Return ResourceManager.GetString("FmtMemberName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtMerchantType() As String
            Get
                ' Fmt, Ppt, Uid and Uit each have a MerchantType key.
                Return ResourceManager.GetString("FmtMerchantType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtMICR() As String
            Get
                ' MICR occurs in Fmt, Ppt, Req, Uid and Uit, in capitals each time.
                Return ResourceManager.GetString("FmtMICR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtModifierLoyalty() As String
            Get
                ' Fmt splits Modifier into four named keys and has no plain FmtModifier. Ppt, Req,
                ' Uid and Uit each have a plain Modifier key instead.
                Return ResourceManager.GetString("FmtModifierLoyalty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtModifierRef() As String
            Get
                ' Ref here and Refund in UipModifierRefund are different keys. The shorter name is
                ' not matched as a prefix of the longer one.
                Return ResourceManager.GetString("FmtModifierRef", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtModifierUnlockNonsf() As String
            Get
                ' UipModifierUnlock and UipModifierNonsf are two separate keys. This getter does
                ' not join them; it reads its own combined name.
                Return ResourceManager.GetString("FmtModifierUnlockNonsf", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtModifierVoid() As String
            Get
                ' Void ends several keys, such as FmtCommandVoid and UidTotalNumCardsVoid, and
                ' each is independent.
                Return ResourceManager.GetString("FmtModifierVoid", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtOrderDate() As String
            Get
                ' OrderDate is read under Fmt, Ppt, Req, Uid and Uit.
                Return ResourceManager.GetString("FmtOrderDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtOrderNumber() As String
            Get
                ' Req has ReqOrderDate but no OrderNumber key.
                Return ResourceManager.GetString("FmtOrderNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtOrigPurchData() As String
            Get
                ' OrigPurchData reaches all of Fmt, Ppt, Req, Uid, Uit and Uir.
                Return ResourceManager.GetString("FmtOrigPurchData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtOrigPurchDataTroutD() As String
            Get
                ' The longer key is read on its own. Fmt, Ppt and Uit have it, while Req, Uid and
                ' Uir have only OrigPurchData.
                Return ResourceManager.GetString("FmtOrigPurchDataTroutD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtOrigSeqNum() As String
            Get
                ' OrigSeqNum is in Fmt, Ppt, Req, Uid, Uit and Uir.
                Return ResourceManager.GetString("FmtOrigSeqNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPartialFlag() As String
            Get
                ' Uip splits this stem into PartialFlagFalse and PartialFlagTrue.
                Return ResourceManager.GetString("FmtPartialFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPartialFlagYN() As String
            Get
                ' Only Fmt has a YN variant. YN is literal key text, not two values the getter
                ' chooses between.
                Return ResourceManager.GetString("FmtPartialFlagYN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPayeeCity() As String
            Get
                ' FmtPayeeCity has no Ppt counterpart, unlike the other Payee keys, which Fmt and
                ' Ppt share.
                Return ResourceManager.GetString("FmtPayeeCity", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPayeeDLNumber() As String
            Get
                ' Payee keys exist only under Fmt and Ppt. Req, Uid and Uit have no Payee
                ' properties.
                Return ResourceManager.GetString("FmtPayeeDLNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPayeeDLState() As String
            Get
                ' DLState and plain State are separate Payee keys.
                Return ResourceManager.GetString("FmtPayeeDLState", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPayeeFirstName() As String
            Get
                ' FirstName, MidName and LastName are three lookups, and nothing here joins them.
                Return ResourceManager.GetString("FmtPayeeFirstName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPayeeLastName() As String
            Get
                ' This is not the same entry as FmtCustomerLastName. The two LastName strings are
                ' stored separately.
                Return ResourceManager.GetString("FmtPayeeLastName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPayeeMidName() As String
            Get
                ' The key spells this part as MidName, and the resource name must match it
                ' exactly.
                Return ResourceManager.GetString("FmtPayeeMidName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPayeePhone() As String
            Get
                ' This key is separate from FmtCustomerPhone and from UipCustomerPhone.
                Return ResourceManager.GetString("FmtPayeePhone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPayeeSSN() As String
            Get
                ' SSN is in capitals. Fmt and Ppt each have this key.
                Return ResourceManager.GetString("FmtPayeeSSN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPayeeState() As String
            Get
                ' This is distinct from FmtCustIDState and FmtCustCheckState.
                Return ResourceManager.GetString("FmtPayeeState", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPayeeStreet() As String
            Get
                ' This is distinct from FmtCustomerStreet, though both end in Street.
                Return ResourceManager.GetString("FmtPayeeStreet", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPayeeZip() As String
            Get
                ' This is one of several Zip keys in Fmt, and it is read only through this
                ' property.
                Return ResourceManager.GetString("FmtPayeeZip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPaymentTypeCheck() As String
            Get
                ' Fmt and Ppt each have four PaymentType keys: Check, Credit, Debit and Ebt. Req
                ' has the single ReqPaymentType.
                Return ResourceManager.GetString("FmtPaymentTypeCheck", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPaymentTypeCredit() As String
            Get
                ' This key is separate from UipTenderTypeCredit, though both end in Credit.
                Return ResourceManager.GetString("FmtPaymentTypeCredit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPaymentTypeDebit() As String
            Get
                ' Nothing links this key to FmtDebitType or UipTenderTypeDebit.
                Return ResourceManager.GetString("FmtPaymentTypeDebit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPaymentTypeEbt() As String
            Get
                ' Ebt is mixed case here, matching FmtEbtType.
                Return ResourceManager.GetString("FmtPaymentTypeEbt", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPinBlock() As String
            Get
                ' PinBlock is read under Fmt, Ppt and Req only.
                Return ResourceManager.GetString("FmtPinBlock", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPresentFlag() As String
            Get
                ' Uip has numbered PresentFlag keys 1, 2 and 3. This getter reads none of them.
                Return ResourceManager.GetString("FmtPresentFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtProductDataProductCode() As String
            Get
                ' The stem repeats ProductCode after ProductData, and the key must be stored
                ' exactly that way.
                Return ResourceManager.GetString("FmtProductDataProductCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPurchaseId() As String
            Get
                ' This is one of three PurchaseId keys in Fmt, together with the Alpha and Numeric
                ' variants.
                Return ResourceManager.GetString("FmtPurchaseId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPurchaseIdAlpha() As String
            Get
                ' Only Fmt has Alpha and Numeric variants of PurchaseId.
                Return ResourceManager.GetString("FmtPurchaseIdAlpha", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPurchaseIdNumeric() As String
            Get
                ' This key is separate from FmtPurchaseIdAlpha, and the caller picks which of the
                ' two to read.
                Return ResourceManager.GetString("FmtPurchaseIdNumeric", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtPYMTCheckAcctNum() As String
            Get
                ' PYMT is in capitals and occurs only in this key. No other prefix group has a
                ' matching property.
                Return ResourceManager.GetString("FmtPYMTCheckAcctNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtQuasiCash() As String
            Get
                ' Uip splits this stem into QuasiCashF and QuasiCashT.
                Return ResourceManager.GetString("FmtQuasiCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtRecurring() As String
            Get
                ' Recurring appears under Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("FmtRecurring", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtSafMgrUserId() As String
            Get
                ' SafMgrUserId appears in every group except Uip, Req and Uir included.
                Return ResourceManager.GetString("FmtSafMgrUserId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtSafMgrUserPw() As String
            Get
                ' Pw is mixed case here, as in FmtUserPw.
                Return ResourceManager.GetString("FmtSafMgrUserPw", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtSaleType() As String
            Get
                ' Uip has a single SaleTypeACHONLY key, which is read separately from this one.
                Return ResourceManager.GetString("FmtSaleType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtServerId() As String
            Get
                ' ServerId, spelled with Id, is present in all of Fmt, Ppt, Req, Uid, Uit and Uir.
                Return ResourceManager.GetString("FmtServerId", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' FmtServerID3, FmtServerID4 and FmtServerID6 use an uppercase ID while FmtServerId uses
        ''' Id. Each key must keep its exact casing in the resource file, or the lookup returns
        ''' Nothing.
        ''' </summary>
        Friend Shared ReadOnly Property FmtServerID3() As String
            Get
                ' The digit is key text. No ServerID3 key exists outside Fmt.
                Return ResourceManager.GetString("FmtServerID3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtServerID4() As String
            Get
                ' Only Fmt defines this key, and its digit is part of the name.
                Return ResourceManager.GetString("FmtServerID4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtServerID6() As String
            Get
                ' The getter does no case folding before lookup, so this entry must be named with
                ' uppercase ID and the digit as shown.
                Return ResourceManager.GetString("FmtServerID6", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtServiceLevel() As String
            Get
                ' Uip holds five numbered ServiceLevel keys, 1 through 5, and none is read here.
                Return ResourceManager.GetString("FmtServiceLevel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtShiftID() As String
            Get
                ' ShiftID is read under Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("FmtShiftID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtShipFromZip() As String
            Get
                ' ShipFromZip exists under Fmt, Ppt, Req, Uid and Uit.
                Return ResourceManager.GetString("FmtShipFromZip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtSixAlphaNumAuthCode() As String
            Get
                ' Only Fmt has the two Six AuthCode variants. They are read independently of
                ' FmtAuthCode.
                Return ResourceManager.GetString("FmtSixAlphaNumAuthCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtSixCharAuthCode() As String
            Get
                ' This key is separate from FmtSixAlphaNumAuthCode, and the caller decides which
                ' one applies.
                Return ResourceManager.GetString("FmtSixCharAuthCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtStartDate() As String
            Get
                ' StartDate is read under Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("FmtStartDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtSurchargeAmount() As String
            Get
                ' SurchargeAmount is present under Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("FmtSurchargeAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtSurchargeAmountELVN() As String
            Get
                ' Only Fmt has the ELVN variant. ELVN is literal key text.
                Return ResourceManager.GetString("FmtSurchargeAmountELVN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtTargetEMBNum() As String
            Get
                ' EMB is in capitals. TargetEMBNum occurs under Fmt, Ppt, Req, Uid and Uit.
                Return ResourceManager.GetString("FmtTargetEMBNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtTaxAmount() As String
            Get
                ' TaxAmount appears in every group except Uip.
                Return ResourceManager.GetString("FmtTaxAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtTaxFlag() As String
            Get
                ' TaxFlag also appears in Fmt, Ppt, Req, Uid, Uit and Uir.
                Return ResourceManager.GetString("FmtTaxFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtTaxInd() As String
            Get
                ' Uip has five TaxInd variants, 0, 1, 2, N and Y, and Uid adds TaxIndExempt. None
                ' of them is read here.
                Return ResourceManager.GetString("FmtTaxInd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtTenderType() As String
            Get
                ' Uip splits this stem into Cash, Check, Credit and Debit keys.
                Return ResourceManager.GetString("FmtTenderType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtTipAmount() As String
            Get
                ' TipAmount is read under Fmt, Ppt, Req, Uid and Uit.
                Return ResourceManager.GetString("FmtTipAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtTotalNumCards() As String
            Get
                ' Uid and Uit also have a TotalNumCardsVoid key. Fmt has only this plain form.
                Return ResourceManager.GetString("FmtTotalNumCards", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtTrackData() As String
            Get
                ' TrackData exists only under Fmt, Ppt and Req.
                Return ResourceManager.GetString("FmtTrackData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtTransactionCode() As String
            Get
                ' The Code and ID endings give separate keys, so FmtTransactionID below is its own
                ' entry.
                Return ResourceManager.GetString("FmtTransactionCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtTransactionID() As String
            Get
                ' TransactionID appears in every group except Uip. Only Uit adds a Credit variant.
                Return ResourceManager.GetString("FmtTransactionID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtTransAmount() As String
            Get
                ' Trans is abbreviated here but spelled out in FmtTransactionID. Both spellings
                ' must match their entries exactly.
                Return ResourceManager.GetString("FmtTransAmount", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' A separate key from FmtTransAmount. The trailing 0 is part of the key name, not an
        ''' argument.
        ''' </summary>
        Friend Shared ReadOnly Property FmtTransAmount0() As String
            Get
                ' Only Fmt has a TransAmount0 key.
                Return ResourceManager.GetString("FmtTransAmount0", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtTransSeqFlag() As String
            Get
                ' Uip holds TransSeqFlag1 and TransSeqFlag2 as separate keys.
                Return ResourceManager.GetString("FmtTransSeqFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtTroutD() As String
            Get
                ' TroutD is mixed case and appears under every group except Uip. The resource
                ' entry must keep this exact casing.
                Return ResourceManager.GetString("FmtTroutD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtUCAFIndicator() As String
            Get
                ' UCAFIndicator exists only under Fmt and Ppt.
                Return ResourceManager.GetString("FmtUCAFIndicator", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtUser() As String
            Get
                ' FmtUser, FmtUserId and FmtUserPw are three separate entries. FmtUser does not
                ' act as a prefix lookup for the other two.
                Return ResourceManager.GetString("FmtUser", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtUserId() As String
            Get
                ' UserId is defined under Fmt, Ppt and Req. Uid has no UserId property.
                Return ResourceManager.GetString("FmtUserId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtUserPw() As String
            Get
                ' UserPw is defined in the same groups as UserId: Fmt, Ppt and Req.
                Return ResourceManager.GetString("FmtUserPw", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtVatAmount() As String
            Get
                ' Vat is mixed case. VatAmount appears under Fmt, Ppt, Req, Uid and Uit.
                Return ResourceManager.GetString("FmtVatAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtVatInvoiceRef() As String
            Get
                ' This stem is its own key and is not linked to the Invoice keys.
                Return ResourceManager.GetString("FmtVatInvoiceRef", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtVatRate() As String
            Get
                ' The text is returned as stored. No number formatting is applied in this class.
                Return ResourceManager.GetString("FmtVatRate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FmtXID() As String
            Get
                ' This is the last Fmt key. XID is in capitals under Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("FmtXID", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This group holds the keys that begin with Ppt. The same lookup rules apply: the key
        ''' equals the property name, matching is case-sensitive, and a missing key gives Nothing.
        ''' </summary>
        Friend Shared ReadOnly Property PptAAV() As String
            Get
                ' Only FmtAAV shares this stem, and the two entries are separate.
                Return ResourceManager.GetString("PptAAV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptABANum() As String
            Get
                ' This reads the Ppt entry even when FmtABANum is present, because the prefix is
                ' part of the key.
                Return ResourceManager.GetString("PptABANum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptAcctNum() As String
            Get
                ' Ppt has no AcctNum22 or AcctNumManual variant. Those exist only in Fmt and Req.
                Return ResourceManager.GetString("PptAcctNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptACHType() As String
            Get
                ' With Culture set to fr-BE, the search runs fr-BE, fr, then neutral,
                ' independently of what the Fmt key finds.
                Return ResourceManager.GetString("PptACHType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptAltTaxAmount() As String
            Get
                ' No value is shared with FmtAltTaxAmount, even if both entries hold the same
                ' text.
                Return ResourceManager.GetString("PptAltTaxAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptAltTaxId() As String
            Get
                ' Id is mixed case, as in FmtAltTaxId.
                Return ResourceManager.GetString("PptAltTaxId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptAuthCode() As String
            Get
                ' Ppt has only this plain AuthCode. The Six and Force variants live in Fmt, Uid
                ' and Uit.
                Return ResourceManager.GetString("PptAuthCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptBalanceEnq() As String
            Get
                ' Each call asks the manager again, and the class keeps no copy of the returned
                ' string.
                Return ResourceManager.GetString("PptBalanceEnq", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptBankAccountType() As String
            Get
                ' This key is separate from the two Uip BankAccountType suffixed keys.
                Return ResourceManager.GetString("PptBankAccountType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptBeverageAmount() As String
            Get
                ' BeverageAmount is read in Fmt, Ppt, Uid and Uit, but not in Req.
                Return ResourceManager.GetString("PptBeverageAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptBillingControlNum() As String
            Get
                ' This is its own entry. A missing Ppt value does not borrow the Fmt one.
                Return ResourceManager.GetString("PptBillingControlNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptBillpay() As String
            Get
                ' The lowercase p matches FmtBillpay.
                Return ResourceManager.GetString("PptBillpay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCardCost() As String
            Get
                ' CardCost appears in Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("PptCardCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCashAdvance() As String
            Get
                ' The CashAdvance stem is in Fmt, Ppt, Uid and Uit, plus UipCashAdvanceTrue.
                Return ResourceManager.GetString("PptCashAdvance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCashBackAmount() As String
            Get
                ' CashBackAmount is read under Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("PptCashBackAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCavv() As String
            Get
                ' Cavv is mixed case, as in the other groups.
                Return ResourceManager.GetString("PptCavv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCddData() As String
            Get
                ' CddData is in Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("PptCddData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCheckAcctNum() As String
            Get
                ' Ppt has CheckAcctNum and CkAcctNum but no PYMT variant.
                Return ResourceManager.GetString("PptCheckAcctNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCheckHolder() As String
            Get
                ' This key is independent of FmtCheckHolder.
                Return ResourceManager.GetString("PptCheckHolder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCheckInDate() As String
            Get
                Return ResourceManager.GetString("PptCheckInDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCheckNum() As String
            Get
                ' CheckNum is read in Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("PptCheckNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCheckSaleType() As String
            Get
                ' CheckSaleType appears in Fmt, Ppt, Req, Uid and Uit.
                Return ResourceManager.GetString("PptCheckSaleType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCheckType() As String
            Get
                ' CheckType is also read under Req, Uid and Uit. The numbered Uip keys are
                ' separate.
                Return ResourceManager.GetString("PptCheckType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCkAcctNum() As String
            Get
                ' CkAcctNum is in Fmt, Ppt, Uid and Uit. Req uses only CheckAcctNum.
                Return ResourceManager.GetString("PptCkAcctNum", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' There is one PptClerkID key. The ClerkID8 variants under the other prefixes are separate
        ''' keys and do not fall back to this one.
        ''' </summary>
        Friend Shared ReadOnly Property PptClerkID() As String
            Get
                ' ClerkID is read under Fmt, Ppt, Req, Uid and Uit.
                Return ResourceManager.GetString("PptClerkID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptClientId() As String
            Get
                ' This key keeps the mixed-case Id of FmtClientId.
                Return ResourceManager.GetString("PptClientId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCMRCLFlag() As String
            Get
                ' This is its own entry. The Uip B, C and P keys are not consulted.
                Return ResourceManager.GetString("PptCMRCLFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCommandBalance() As String
            Get
                ' This is the first of Ppt's eleven Command keys, which mirror the Fmt set name
                ' for name.
                Return ResourceManager.GetString("PptCommandBalance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCommandCheck() As String
            Get
                ' This key is separate from the Ppt Check keys above.
                Return ResourceManager.GetString("PptCommandCheck", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCommandCommercial() As String
            Get
                ' Each prefix keeps its own Command entries, so this one can differ from
                ' FmtCommandCommercial.
                Return ResourceManager.GetString("PptCommandCommercial", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCommandCompletion() As String
            Get
                ' Only the Ppt entry is read. FmtCommandCompletion has no effect here.
                Return ResourceManager.GetString("PptCommandCompletion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCommandGiftClose() As String
            Get
                ' This key has no link to the Gift keys further down.
                Return ResourceManager.GetString("PptCommandGiftClose", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCommandPostAuth() As String
            Get
                ' This is its own entry, distinct from PptCommandPreAuth.
                Return ResourceManager.GetString("PptCommandPostAuth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCommandPreAuth() As String
            Get
                ' A typo in this literal would still compile and would show at run time only as a
                ' Nothing result.
                Return ResourceManager.GetString("PptCommandPreAuth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCommandReturn() As String
            Get
                ' This Ppt entry is independent of FmtCommandReturn.
                Return ResourceManager.GetString("PptCommandReturn", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCommandReversal() As String
            Get
                ' With Culture set to it-CH, the search runs it-CH, it, then neutral.
                Return ResourceManager.GetString("PptCommandReversal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCommandSale() As String
            Get
                ' This key is separate from PptSaleType.
                Return ResourceManager.GetString("PptCommandSale", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCommandVoid() As String
            Get
                ' This is the last Ppt Command key. Ppt has no Void modifier key.
                Return ResourceManager.GetString("PptCommandVoid", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCustCheckState() As String
            Get
                ' This key is independent of PptCustIDState and PptPayeeState.
                Return ResourceManager.GetString("PptCustCheckState", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCustIDDD() As String
            Get
                ' CustIDDD is read under Fmt, Ppt, Req, Uid and Uit.
                Return ResourceManager.GetString("PptCustIDDD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCustIDMM() As String
            Get
                ' CustIDMM is in the same five groups as CustIDDD, and each entry stands alone.
                Return ResourceManager.GetString("PptCustIDMM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCustIDNum() As String
            Get
                ' This value does not depend on PptCustIDType, because the two are separate
                ' lookups.
                Return ResourceManager.GetString("PptCustIDNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCustIDState() As String
            Get
                ' The 51 Uip CustIDState keys carry their own suffixes and are never consulted
                ' here.
                Return ResourceManager.GetString("PptCustIDState", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCustIDType() As String
            Get
                ' The six Uip CustIDType variants are separate from this key.
                Return ResourceManager.GetString("PptCustIDType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCustIDYY() As String
            Get
                ' The YY ending is key text and is read as is.
                Return ResourceManager.GetString("PptCustIDYY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCustomerAddress() As String
            Get
                ' CustomerAddress is present in Fmt, Ppt, Uid and Uit, but not in Req.
                Return ResourceManager.GetString("PptCustomerAddress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCustomerCode() As String
            Get
                ' Ppt has no CustomerCodeNumeric key. Only Fmt does.
                Return ResourceManager.GetString("PptCustomerCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCustomerDL() As String
            Get
                ' CustomerDL is read in Fmt, Ppt, Req, Uid, Uit and Uip.
                Return ResourceManager.GetString("PptCustomerDL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCustomerIpAddress() As String
            Get
                ' This is its own entry, and Ip is mixed case as elsewhere.
                Return ResourceManager.GetString("PptCustomerIpAddress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCustomerLastName() As String
            Get
                ' Ppt has CustomerLastName but no CustomerDob, unlike Fmt, Uid and Uit.
                Return ResourceManager.GetString("PptCustomerLastName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCustomerPhone() As String
            Get
                ' This key is separate from PptPayeePhone.
                Return ResourceManager.GetString("PptCustomerPhone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCustomerStreet() As String
            Get
                ' CustomerStreet appears under Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("PptCustomerStreet", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCustomerZip() As String
            Get
                ' Req has no CustomerZip key, only ReqCustomerZipIfStreetProvided.
                Return ResourceManager.GetString("PptCustomerZip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCustVatRegNum() As String
            Get
                ' CustVatRegNum is read in Fmt, Ppt, Req, Uid and Uit.
                Return ResourceManager.GetString("PptCustVatRegNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCVPresence() As String
            Get
                ' This key is independent of the numbered Uip CVPresence keys.
                Return ResourceManager.GetString("PptCVPresence", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCVRspType() As String
            Get
                ' This is one of the two CVRspType keys, the other being FmtCVRspType.
                Return ResourceManager.GetString("PptCVRspType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCVV2() As String
            Get
                ' CVV2 appears in Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("PptCVV2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptCVV2Amex() As String
            Get
                ' This is its own entry and is not a fallback for PptCVV2.
                Return ResourceManager.GetString("PptCVV2Amex", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptDebitType() As String
            Get
                ' DebitType is in Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("PptDebitType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptDestCountryCode() As String
            Get
                ' Like every key, this entry is found through the culture chain, with no special
                ' handling.
                Return ResourceManager.GetString("PptDestCountryCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptDestZip() As String
            Get
                ' Ppt has both DestZip and DestZipCode, as Fmt does.
                Return ResourceManager.GetString("PptDestZip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptDestZipCode() As String
            Get
                ' This key is separate from PptDestZip.
                Return ResourceManager.GetString("PptDestZipCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptDiscountAmount() As String
            Get
                ' DiscountAmount is read in Fmt, Ppt, Req, Uid and Uit.
                Return ResourceManager.GetString("PptDiscountAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptDLDay() As String
            Get
                ' All four DL keys, Day, Month, Number and Year, exist under Ppt.
                Return ResourceManager.GetString("PptDLDay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptDLMonth() As String
            Get
                ' This key is separate from PptExpMonth.
                Return ResourceManager.GetString("PptDLMonth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptDLNumber() As String
            Get
                ' This key is separate from PptPayeeDLNumber.
                Return ResourceManager.GetString("PptDLNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptDLYear() As String
            Get
                ' This key is separate from PptExpYear.
                Return ResourceManager.GetString("PptDLYear", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptDMType() As String
            Get
                ' This is one of three DMType keys, with Fmt and Req.
                Return ResourceManager.GetString("PptDMType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptDutyAmount() As String
            Get
                ' This is the Ppt entry for a stem that every group except Uip carries.
                Return ResourceManager.GetString("PptDutyAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptEbtType() As String
            Get
                ' Ebt is mixed case, as in the Fmt, Req, Uid and Uit keys.
                Return ResourceManager.GetString("PptEbtType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptEbtVoucherNum() As String
            Get
                ' Ppt has no 15 variant of this key.
                Return ResourceManager.GetString("PptEbtVoucherNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptEchoBack() As String
            Get
                ' EchoBack is read under Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("PptEchoBack", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptECI() As String
            Get
                ' This ECI entry is independent of the Fmt, Uid and Uit ones.
                Return ResourceManager.GetString("PptECI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptEcommGoodsInd() As String
            Get
                ' EcommGoodsInd appears in every group except Uip.
                Return ResourceManager.GetString("PptEcommGoodsInd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptECSInd() As String
            Get
                ' ECSInd is also present in every group except Uip, where it splits into N and Y.
                Return ResourceManager.GetString("PptECSInd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptEmpNum() As String
            Get
                ' No Req or Uir EmpNum key exists.
                Return ResourceManager.GetString("PptEmpNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptEscheatable() As String
            Get
                ' This key is separate from the Uip Escheatable False and True keys.
                Return ResourceManager.GetString("PptEscheatable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptExpDate() As String
            Get
                ' Ppt has no ExpFullDate or ExpFullYear. Those are Fmt only.
                Return ResourceManager.GetString("PptExpDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptExpMonth() As String
            Get
                ' This key is read in the same culture as PptExpYear as long as Culture is not
                ' changed between the two calls.
                Return ResourceManager.GetString("PptExpMonth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptExpYear() As String
            Get
                ' This key is independent of the Fmt Exp keys.
                Return ResourceManager.GetString("PptExpYear", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptFoodAmount() As String
            Get
                ' FoodAmount has no Req or Uir counterpart.
                Return ResourceManager.GetString("PptFoodAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptForceFlag() As String
            Get
                ' Ppt has only the plain ForceFlag. The F, T and True variants live in Uit and
                ' Uip.
                Return ResourceManager.GetString("PptForceFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptFreightAmount() As String
            Get
                ' FreightAmount is present in every group except Uip.
                Return ResourceManager.GetString("PptFreightAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptFunctionType() As String
            Get
                ' This is one of three FunctionType keys, with Fmt and Req.
                Return ResourceManager.GetString("PptFunctionType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptGiftPin() As String
            Get
                ' This key is separate from PptPinBlock.
                Return ResourceManager.GetString("PptGiftPin", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptGiftSeqNum() As String
            Get
                ' This key is separate from PptOrigSeqNum.
                Return ResourceManager.GetString("PptGiftSeqNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptGiftTransID() As String
            Get
                ' ID is uppercase, matching FmtGiftTransID.
                Return ResourceManager.GetString("PptGiftTransID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptInstallment() As String
            Get
                ' Ppt has three Installment keys, each read one at a time.
                Return ResourceManager.GetString("PptInstallment", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptInstallmentNum() As String
            Get
                ' This is its own entry, with no link to PptInstallmentTotal.
                Return ResourceManager.GetString("PptInstallmentNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptInstallmentTotal() As String
            Get
                ' InstallmentTotal is read in Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("PptInstallmentTotal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptInvoice() As String
            Get
                ' This is a plain Invoice key. Fmt has no key of exactly this name.
                Return ResourceManager.GetString("PptInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptKSN() As String
            Get
                ' This is one of three KSN keys, with Fmt and Req.
                Return ResourceManager.GetString("PptKSN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptLaneNumber() As String
            Get
                ' LaneNumber has a counterpart in Fmt, Req, Uid and Uit.
                Return ResourceManager.GetString("PptLaneNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptMemberName() As String
            Get
                ' MemberName has no Req counterpart.
                Return ResourceManager.GetString("PptMemberName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptMerchantType() As String
            Get
                ' MerchantType has no Req counterpart.
                Return ResourceManager.GetString("PptMerchantType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptMICR() As String
            Get
                ' MICR is in capitals, matching the other groups.
                Return ResourceManager.GetString("PptMICR", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' A single PptModifier key. The several FmtModifier keys are looked up separately and are
        ''' not combined with this one.
        ''' </summary>
        Friend Shared ReadOnly Property PptModifier() As String
            Get
                ' Modifier is read as a plain key under Ppt, Req, Uid and Uit.
                Return ResourceManager.GetString("PptModifier", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptOrderDate() As String
            Get
                ' This key is independent of FmtOrderDate.
                Return ResourceManager.GetString("PptOrderDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptOrderNumber() As String
            Get
                ' OrderNumber is read in Fmt, Ppt, Uid and Uit.
                Return ResourceManager.GetString("PptOrderNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptOrigPurchData() As String
            Get
                ' OrigPurchData and OrigPurchDataTroutD are separate Ppt entries.
                Return ResourceManager.GetString("PptOrigPurchData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptOrigPurchDataTroutD() As String
            Get
                ' This is one of three OrigPurchDataTroutD keys, with Fmt and Uit.
                Return ResourceManager.GetString("PptOrigPurchDataTroutD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptOrigSeqNum() As String
            Get
                ' This key is independent of PptGiftSeqNum.
                Return ResourceManager.GetString("PptOrigSeqNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptPartialFlag() As String
            Get
                ' Ppt has no YN variant. Only Fmt does.
                Return ResourceManager.GetString("PptPartialFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptPayeeDLNumber() As String
            Get
                ' Ppt has ten Payee keys. It lacks the City key that Fmt has.
                Return ResourceManager.GetString("PptPayeeDLNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptPayeeDLState() As String
            Get
                ' This key is separate from PptPayeeState.
                Return ResourceManager.GetString("PptPayeeDLState", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptPayeeFirstName() As String
            Get
                ' This is one of three Payee name keys, each read alone.
                Return ResourceManager.GetString("PptPayeeFirstName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptPayeeLastName() As String
            Get
                ' This key is separate from PptCustomerLastName.
                Return ResourceManager.GetString("PptPayeeLastName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptPayeeMidName() As String
            Get
                ' MidName must be matched exactly in the resource file.
                Return ResourceManager.GetString("PptPayeeMidName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptPayeePhone() As String
            Get
                ' This key is separate from PptCustomerPhone.
                Return ResourceManager.GetString("PptPayeePhone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptPayeeSSN() As String
            Get
                ' SSN is in capitals, as in FmtPayeeSSN.
                Return ResourceManager.GetString("PptPayeeSSN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptPayeeState() As String
            Get
                ' This key is separate from PptPayeeDLState.
                Return ResourceManager.GetString("PptPayeeState", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptPayeeStreet() As String
            Get
                ' This key is separate from PptCustomerStreet.
                Return ResourceManager.GetString("PptPayeeStreet", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PptPayeeZip() As String
            Get
                ' This key is separate from PptCustomerZip and PptDestZip.
                Return ResourceManager.GetString("PptPayeeZip", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is the first of Ppt's four PaymentType keys.
        ''' </summary>
        Friend Shared ReadOnly Property PptPaymentTypeCheck() As String
            Get
                Return ResourceManager.GetString("PptPaymentTypeCheck", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is independent of UipTenderTypeCredit.
        ''' </summary>
        Friend Shared ReadOnly Property PptPaymentTypeCredit() As String
            Get
                Return ResourceManager.GetString("PptPaymentTypeCredit", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is independent of PptDebitType.
        ''' </summary>
        Friend Shared ReadOnly Property PptPaymentTypeDebit() As String
            Get
                Return ResourceManager.GetString("PptPaymentTypeDebit", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Ebt is mixed case, as in PptEbtType.
        ''' </summary>
        Friend Shared ReadOnly Property PptPaymentTypeEbt() As String
            Get
                Return ResourceManager.GetString("PptPaymentTypeEbt", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is one of three PinBlock keys, with Fmt and Req.
        ''' </summary>
        Friend Shared ReadOnly Property PptPinBlock() As String
            Get
                Return ResourceManager.GetString("PptPinBlock", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is independent of the numbered Uip PresentFlag keys.
        ''' </summary>
        Friend Shared ReadOnly Property PptPresentFlag() As String
            Get
                Return ResourceManager.GetString("PptPresentFlag", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Ppt has only the unnumbered key. The 1 to 5 variants exist only under Uid.
        ''' </summary>
        Friend Shared ReadOnly Property PptProductDataProductCode() As String
            Get
                Return ResourceManager.GetString("PptProductDataProductCode", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Ppt lacks the Alpha and Numeric PurchaseId variants.
        ''' </summary>
        Friend Shared ReadOnly Property PptPurchaseId() As String
            Get
                Return ResourceManager.GetString("PptPurchaseId", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is separate from UipQuasiCashF and UipQuasiCashT.
        ''' </summary>
        Friend Shared ReadOnly Property PptQuasiCash() As String
            Get
                Return ResourceManager.GetString("PptQuasiCash", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is its own Ppt entry for Recurring.
        ''' </summary>
        Friend Shared ReadOnly Property PptRecurring() As String
            Get
                Return ResourceManager.GetString("PptRecurring", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' SafMgrUserId is the Ppt counterpart of the key found in every group except Uip.
        ''' </summary>
        Friend Shared ReadOnly Property PptSafMgrUserId() As String
            Get
                Return ResourceManager.GetString("PptSafMgrUserId", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Pw is mixed case, as in PptUserPw.
        ''' </summary>
        Friend Shared ReadOnly Property PptSafMgrUserPw() As String
            Get
                Return ResourceManager.GetString("PptSafMgrUserPw", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is separate from UipSaleTypeACHONLY.
        ''' </summary>
        Friend Shared ReadOnly Property PptSaleType() As String
            Get
                Return ResourceManager.GetString("PptSaleType", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Ppt has no numbered ServerId variants.
        ''' </summary>
        Friend Shared ReadOnly Property PptServerId() As String
            Get
                Return ResourceManager.GetString("PptServerId", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is separate from the Uip ServiceLevel 1 to 5 keys.
        ''' </summary>
        Friend Shared ReadOnly Property PptServiceLevel() As String
            Get
                Return ResourceManager.GetString("PptServiceLevel", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' ShiftID has uppercase ID, as in Fmt, Uid and Uit.
        ''' </summary>
        Friend Shared ReadOnly Property PptShiftID() As String
            Get
                Return ResourceManager.GetString("PptShiftID", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is independent of FmtShipFromZip.
        ''' </summary>
        Friend Shared ReadOnly Property PptShipFromZip() As String
            Get
                Return ResourceManager.GetString("PptShipFromZip", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is independent of FmtStartDate.
        ''' </summary>
        Friend Shared ReadOnly Property PptStartDate() As String
            Get
                Return ResourceManager.GetString("PptStartDate", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Ppt has no ELVN variant.
        ''' </summary>
        Friend Shared ReadOnly Property PptSurchargeAmount() As String
            Get
                Return ResourceManager.GetString("PptSurchargeAmount", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' EMB is in capitals, as in the Fmt key.
        ''' </summary>
        Friend Shared ReadOnly Property PptTargetEMBNum() As String
            Get
                Return ResourceManager.GetString("PptTargetEMBNum", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is the Ppt entry for TaxAmount.
        ''' </summary>
        Friend Shared ReadOnly Property PptTaxAmount() As String
            Get
                Return ResourceManager.GetString("PptTaxAmount", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is the Ppt entry for TaxFlag.
        ''' </summary>
        Friend Shared ReadOnly Property PptTaxFlag() As String
            Get
                Return ResourceManager.GetString("PptTaxFlag", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is independent of the five Uip TaxInd variants.
        ''' </summary>
        Friend Shared ReadOnly Property PptTaxInd() As String
            Get
                Return ResourceManager.GetString("PptTaxInd", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is independent of the four Uip TenderType keys.
        ''' </summary>
        Friend Shared ReadOnly Property PptTenderType() As String
            Get
                Return ResourceManager.GetString("PptTenderType", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Ticket exists in Ppt, Uid and Uit, but not in Fmt or Req.
        ''' </summary>
        Friend Shared ReadOnly Property PptTicket() As String
            Get
                Return ResourceManager.GetString("PptTicket", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' TipAmount is read in Fmt, Ppt, Req, Uid and Uit.
        ''' </summary>
        Friend Shared ReadOnly Property PptTipAmount() As String
            Get
                Return ResourceManager.GetString("PptTipAmount", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Ppt has no TotalNumCardsVoid variant.
        ''' </summary>
        Friend Shared ReadOnly Property PptTotalNumCards() As String
            Get
                Return ResourceManager.GetString("PptTotalNumCards", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is one of three TrackData keys, with Fmt and Req.
        ''' </summary>
        Friend Shared ReadOnly Property PptTrackData() As String
            Get
                Return ResourceManager.GetString("PptTrackData", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' TransactionCode is read in Fmt, Ppt, Uid and Uit.
        ''' </summary>
        Friend Shared ReadOnly Property PptTransactionCode() As String
            Get
                Return ResourceManager.GetString("PptTransactionCode", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' TransactionID has uppercase ID, matching the other groups.
        ''' </summary>
        Friend Shared ReadOnly Property PptTransactionID() As String
            Get
                Return ResourceManager.GetString("PptTransactionID", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Ppt has no TransAmount0 key.
        ''' </summary>
        Friend Shared ReadOnly Property PptTransAmount() As String
            Get
                Return ResourceManager.GetString("PptTransAmount", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is separate from the Uip TransSeqFlag1 and TransSeqFlag2 keys.
        ''' </summary>
        Friend Shared ReadOnly Property PptTransSeqFlag() As String
            Get
                Return ResourceManager.GetString("PptTransSeqFlag", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' TroutD keeps its mixed casing here too.
        ''' </summary>
        Friend Shared ReadOnly Property PptTroutD() As String
            Get
                Return ResourceManager.GetString("PptTroutD", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is one of two UCAFIndicator keys, with Fmt.
        ''' </summary>
        Friend Shared ReadOnly Property PptUCAFIndicator() As String
            Get
                Return ResourceManager.GetString("PptUCAFIndicator", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Fmt, Ppt and Uit each have a plain User key, while Uid has User1 and User2 instead.
        ''' </summary>
        Friend Shared ReadOnly Property PptUser() As String
            Get
                Return ResourceManager.GetString("PptUser", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is separate from PptUser and PptSafMgrUserId.
        ''' </summary>
        Friend Shared ReadOnly Property PptUserId() As String
            Get
                Return ResourceManager.GetString("PptUserId", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is separate from PptSafMgrUserPw.
        ''' </summary>
        Friend Shared ReadOnly Property PptUserPw() As String
            Get
                Return ResourceManager.GetString("PptUserPw", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is the Ppt entry for VatAmount.
        ''' </summary>
        Friend Shared ReadOnly Property PptVatAmount() As String
            Get
                Return ResourceManager.GetString("PptVatAmount", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is the Ppt entry for VatInvoiceRef, with no link to PptInvoice.
        ''' </summary>
        Friend Shared ReadOnly Property PptVatInvoiceRef() As String
            Get
                Return ResourceManager.GetString("PptVatInvoiceRef", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is the Ppt entry for VatRate.
        ''' </summary>
        Friend Shared ReadOnly Property PptVatRate() As String
            Get
                Return ResourceManager.GetString("PptVatRate", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is the last Ppt key. XID is in capitals.
        ''' </summary>
        Friend Shared ReadOnly Property PptXID() As String
            Get
                Return ResourceManager.GetString("PptXID", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This group holds the keys that begin with Req. The same lookup rules apply: the key
        ''' equals the property name, matching is case-sensitive, and a missing key gives Nothing.
        ''' </summary>
        Friend Shared ReadOnly Property ReqABANum() As String
            Get
                ' This is the Req entry for ABANum, independent of the other four groups' entries.
                Return ResourceManager.GetString("ReqABANum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqAcctNum() As String
            Get
                ' Req has AcctNum and AcctNumManual but no AcctNum22.
                Return ResourceManager.GetString("ReqAcctNum", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' A separate key from ReqAcctNum, localized on its own.
        ''' </summary>
        Friend Shared ReadOnly Property ReqAcctNumManual() As String
            Get
                ' The Manual variant exists only in Req.
                Return ResourceManager.GetString("ReqAcctNumManual", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqAltTaxAmount() As String
            Get
                ' This is the Req entry for AltTaxAmount.
                Return ResourceManager.GetString("ReqAltTaxAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqAltTaxId() As String
            Get
                ' Id is mixed case, as in the other AltTaxId keys.
                Return ResourceManager.GetString("ReqAltTaxId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqAuthCode() As String
            Get
                ' Req has only this plain AuthCode.
                Return ResourceManager.GetString("ReqAuthCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqCheckAcctNum() As String
            Get
                ' Req has CheckAcctNum but no CkAcctNum.
                Return ResourceManager.GetString("ReqCheckAcctNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqCheckSaleType() As String
            Get
                ' This is the Req entry for CheckSaleType.
                Return ResourceManager.GetString("ReqCheckSaleType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqCheckType() As String
            Get
                ' This key is independent of the five numbered Uip CheckType keys.
                Return ResourceManager.GetString("ReqCheckType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqClerkID() As String
            Get
                ' Req has no ClerkID8 variant.
                Return ResourceManager.GetString("ReqClerkID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqClientId() As String
            Get
                ' This is one of three ClientId keys, with Fmt and Ppt.
                Return ResourceManager.GetString("ReqClientId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqCommand() As String
            Get
                ' Req has this one Command key in place of the eleven Command variants in Fmt and
                ' Ppt.
                Return ResourceManager.GetString("ReqCommand", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqCustCheckState() As String
            Get
                ' This is the Req entry for CustCheckState.
                Return ResourceManager.GetString("ReqCustCheckState", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqCustIDDD() As String
            Get
                ' This is the Req entry for CustIDDD.
                Return ResourceManager.GetString("ReqCustIDDD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqCustIDMM() As String
            Get
                ' This is the Req entry for CustIDMM.
                Return ResourceManager.GetString("ReqCustIDMM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqCustIDNum() As String
            Get
                ' This is the Req entry for CustIDNum.
                Return ResourceManager.GetString("ReqCustIDNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqCustIDType() As String
            Get
                ' This is the Req entry for CustIDType.
                Return ResourceManager.GetString("ReqCustIDType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqCustIDYY() As String
            Get
                ' This is the Req entry for CustIDYY.
                Return ResourceManager.GetString("ReqCustIDYY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqCustomerCode() As String
            Get
                ' Req has no CustomerCodeNumeric variant.
                Return ResourceManager.GetString("ReqCustomerCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqCustomerDL() As String
            Get
                ' This is the Req entry for CustomerDL.
                Return ResourceManager.GetString("ReqCustomerDL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqCustomerIpAddress() As String
            Get
                ' This is the Req entry for CustomerIpAddress.
                Return ResourceManager.GetString("ReqCustomerIpAddress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqCustomerZipIfStreetProvided() As String
            Get
                ' The whole phrase is the key name. The getter tests no street value and reads the
                ' same entry whatever the caller holds.
                Return ResourceManager.GetString("ReqCustomerZipIfStreetProvided", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqCustState() As String
            Get
                ' Req uses CustState where the other groups use CustIDState.
                Return ResourceManager.GetString("ReqCustState", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqCustVatRegNum() As String
            Get
                ' This is the Req entry for CustVatRegNum.
                Return ResourceManager.GetString("ReqCustVatRegNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqDestCountryCode() As String
            Get
                ' This is the Req entry for DestCountryCode.
                Return ResourceManager.GetString("ReqDestCountryCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqDestZip() As String
            Get
                ' Req has both DestZip and DestZipCode.
                Return ResourceManager.GetString("ReqDestZip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqDestZipCode() As String
            Get
                ' This key is separate from ReqDestZip.
                Return ResourceManager.GetString("ReqDestZipCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqDiscountAmount() As String
            Get
                ' This is the Req entry for DiscountAmount.
                Return ResourceManager.GetString("ReqDiscountAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqDLDay() As String
            Get
                ' Req carries all four DL keys, as Fmt and Ppt do.
                Return ResourceManager.GetString("ReqDLDay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqDLMonth() As String
            Get
                ' This key is separate from ReqExpMonth.
                Return ResourceManager.GetString("ReqDLMonth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqDLNumber() As String
            Get
                ' Req has no Payee DLNumber key, so this is its only DLNumber.
                Return ResourceManager.GetString("ReqDLNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqDLYear() As String
            Get
                ' This key is separate from ReqExpYear.
                Return ResourceManager.GetString("ReqDLYear", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqDMType() As String
            Get
                ' This is one of three DMType keys.
                Return ResourceManager.GetString("ReqDMType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqDutyAmount() As String
            Get
                ' This is the Req entry for DutyAmount.
                Return ResourceManager.GetString("ReqDutyAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqEbtType() As String
            Get
                ' Ebt is mixed case.
                Return ResourceManager.GetString("ReqEbtType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqEbtVoucherNum() As String
            Get
                ' Req has no 15 variant.
                Return ResourceManager.GetString("ReqEbtVoucherNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqEcommGoodsInd() As String
            Get
                ' This is the Req entry for EcommGoodsInd.
                Return ResourceManager.GetString("ReqEcommGoodsInd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqECSInd() As String
            Get
                ' This is the Req entry for ECSInd.
                Return ResourceManager.GetString("ReqECSInd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqExpDate() As String
            Get
                ' Req has only ExpDate, ExpMonth and ExpYear among the Exp keys.
                Return ResourceManager.GetString("ReqExpDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqExpMonth() As String
            Get
                ' This is the Req entry for ExpMonth.
                Return ResourceManager.GetString("ReqExpMonth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqExpYear() As String
            Get
                ' This is the Req entry for ExpYear.
                Return ResourceManager.GetString("ReqExpYear", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqFreightAmount() As String
            Get
                ' This is the Req entry for FreightAmount.
                Return ResourceManager.GetString("ReqFreightAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqFunctionType() As String
            Get
                ' This is one of three FunctionType keys.
                Return ResourceManager.GetString("ReqFunctionType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqInvoice() As String
            Get
                ' This is a plain Invoice key, separate from ReqVoiceAuthInvoice.
                Return ResourceManager.GetString("ReqInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqKSN() As String
            Get
                ' This is one of three KSN keys.
                Return ResourceManager.GetString("ReqKSN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqLaneNumber() As String
            Get
                ' This is the Req entry for LaneNumber.
                Return ResourceManager.GetString("ReqLaneNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqMICR() As String
            Get
                ' This is the Req entry for MICR.
                Return ResourceManager.GetString("ReqMICR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqModifier() As String
            Get
                ' This is a plain Modifier key, as in Ppt, Uid and Uit.
                Return ResourceManager.GetString("ReqModifier", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqOrderDate() As String
            Get
                ' Req has OrderDate but no OrderNumber.
                Return ResourceManager.GetString("ReqOrderDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqOrigPurchData() As String
            Get
                ' Req has no OrigPurchDataTroutD variant.
                Return ResourceManager.GetString("ReqOrigPurchData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqOrigSeqNum() As String
            Get
                ' This is the Req entry for OrigSeqNum.
                Return ResourceManager.GetString("ReqOrigSeqNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqPaymentType() As String
            Get
                ' This is a single PaymentType key, while Fmt and Ppt use four suffixed ones.
                Return ResourceManager.GetString("ReqPaymentType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqPinBlock() As String
            Get
                ' This is one of three PinBlock keys.
                Return ResourceManager.GetString("ReqPinBlock", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key ends in uppercase ID, while ReqPurchaseIdIfTax and the PurchaseId keys under
        ''' other prefixes use Id. The resource entry has to keep this exact casing for the lookup
        ''' to succeed.
        ''' </summary>
        Friend Shared ReadOnly Property ReqPurchaseID() As String
            Get
                ' This key is independent of ReqPurchaseIdIfTax just below.
                Return ResourceManager.GetString("ReqPurchaseID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqPurchaseIdIfTax() As String
            Get
                ' The IfTax ending is key text. The getter checks no tax value.
                Return ResourceManager.GetString("ReqPurchaseIdIfTax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqSafMgrUserId() As String
            Get
                ' This is the Req entry for SafMgrUserId.
                Return ResourceManager.GetString("ReqSafMgrUserId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqSafMgrUserPw() As String
            Get
                ' This is the Req entry for SafMgrUserPw.
                Return ResourceManager.GetString("ReqSafMgrUserPw", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqServerId() As String
            Get
                ' Req has no numbered ServerId variants.
                Return ResourceManager.GetString("ReqServerId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqServiceLevel() As String
            Get
                ' This is the Req entry for ServiceLevel.
                Return ResourceManager.GetString("ReqServiceLevel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqShipFromZip() As String
            Get
                ' This is the Req entry for ShipFromZip.
                Return ResourceManager.GetString("ReqShipFromZip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqTargetEMBNum() As String
            Get
                ' This is the Req entry for TargetEMBNum.
                Return ResourceManager.GetString("ReqTargetEMBNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqTaxAmount() As String
            Get
                ' This is the Req entry for TaxAmount.
                Return ResourceManager.GetString("ReqTaxAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqTaxFlag() As String
            Get
                ' This is the Req entry for TaxFlag.
                Return ResourceManager.GetString("ReqTaxFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqTaxInd() As String
            Get
                ' This is the Req entry for TaxInd.
                Return ResourceManager.GetString("ReqTaxInd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqTipAmount() As String
            Get
                ' This is the Req entry for TipAmount.
                Return ResourceManager.GetString("ReqTipAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqTotalNumCards() As String
            Get
                ' Req has no TotalNumCardsVoid variant.
                Return ResourceManager.GetString("ReqTotalNumCards", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqTrackData() As String
            Get
                ' This is one of three TrackData keys.
                Return ResourceManager.GetString("ReqTrackData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqTransactionID() As String
            Get
                ' This is the Req entry for TransactionID.
                Return ResourceManager.GetString("ReqTransactionID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqTransAmount() As String
            Get
                ' This is the Req entry for TransAmount.
                Return ResourceManager.GetString("ReqTransAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqTroutD() As String
            Get
                ' This is the Req entry for TroutD.
                Return ResourceManager.GetString("ReqTroutD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqUserId() As String
            Get
                ' This is one of three UserId keys, with Fmt and Ppt.
                Return ResourceManager.GetString("ReqUserId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqUserPw() As String
            Get
                ' This is one of three UserPw keys, with Fmt and Ppt.
                Return ResourceManager.GetString("ReqUserPw", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqVatAmount() As String
            Get
                ' This is the Req entry for VatAmount.
                Return ResourceManager.GetString("ReqVatAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqVatInvoiceRef() As String
            Get
                ' This is the Req entry for VatInvoiceRef.
                Return ResourceManager.GetString("ReqVatInvoiceRef", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqVatRate() As String
            Get
                ' This is the Req entry for VatRate.
                Return ResourceManager.GetString("ReqVatRate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReqVoiceAuthInvoice() As String
            Get
                ' VoiceAuthInvoice exists only in Req and Uir.
                Return ResourceManager.GetString("ReqVoiceAuthInvoice", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This group holds the keys that begin with Uid. The same lookup rules apply: the key
        ''' equals the property name, matching is case-sensitive, and a missing key gives Nothing.
        ''' </summary>
        Friend Shared ReadOnly Property UidABANum() As String
            Get
                ' This is the first Uid key. Uid has no AAV key.
                Return ResourceManager.GetString("UidABANum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidAcctNum() As String
            Get
                ' This is the Uid entry for AcctNum.
                Return ResourceManager.GetString("UidAcctNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidACHType() As String
            Get
                ' This is the Uid entry for ACHType, separate from the three Uip ACHType keys.
                Return ResourceManager.GetString("UidACHType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidAltTaxAmount() As String
            Get
                ' This is the Uid entry for AltTaxAmount.
                Return ResourceManager.GetString("UidAltTaxAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidAltTaxId() As String
            Get
                ' This is the Uid entry for AltTaxId.
                Return ResourceManager.GetString("UidAltTaxId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidAuthCode() As String
            Get
                ' This key is separate from UidAuthCodeForce below.
                Return ResourceManager.GetString("UidAuthCode", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' A separate key from UidAuthCode, with its own resource entry.
        ''' </summary>
        Friend Shared ReadOnly Property UidAuthCodeForce() As String
            Get
                ' UitAuthCodeForce is the only other AuthCodeForce key.
                Return ResourceManager.GetString("UidAuthCodeForce", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidBalanceEnq() As String
            Get
                ' This key is separate from UipBalanceEnqTrue.
                Return ResourceManager.GetString("UidBalanceEnq", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidBankAccountType() As String
            Get
                ' This is the Uid entry for BankAccountType.
                Return ResourceManager.GetString("UidBankAccountType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidBeverageAmount() As String
            Get
                ' This is the Uid entry for BeverageAmount.
                Return ResourceManager.GetString("UidBeverageAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidBillingControlNum() As String
            Get
                ' This is the Uid entry for BillingControlNum.
                Return ResourceManager.GetString("UidBillingControlNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidBillpay() As String
            Get
                ' This key is separate from UipBillpayTrue.
                Return ResourceManager.GetString("UidBillpay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCardCost() As String
            Get
                ' This is the Uid entry for CardCost.
                Return ResourceManager.GetString("UidCardCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCashAdvance() As String
            Get
                ' This key is separate from UipCashAdvanceTrue.
                Return ResourceManager.GetString("UidCashAdvance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCashBackAmount() As String
            Get
                ' This is the Uid entry for CashBackAmount.
                Return ResourceManager.GetString("UidCashBackAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCavv() As String
            Get
                ' This is the Uid entry for Cavv.
                Return ResourceManager.GetString("UidCavv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCddData() As String
            Get
                ' This is the Uid entry for CddData.
                Return ResourceManager.GetString("UidCddData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCheckAcctNum() As String
            Get
                ' This is the Uid entry for CheckAcctNum.
                Return ResourceManager.GetString("UidCheckAcctNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCheckHolder() As String
            Get
                ' This is the Uid entry for CheckHolder.
                Return ResourceManager.GetString("UidCheckHolder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCheckInDate() As String
            Get
                ' This is the Uid entry for CheckInDate.
                Return ResourceManager.GetString("UidCheckInDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCheckNum() As String
            Get
                ' This is the Uid entry for CheckNum.
                Return ResourceManager.GetString("UidCheckNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCheckSaleType() As String
            Get
                ' This key is separate from the Uip Guarantee and Verify keys.
                Return ResourceManager.GetString("UidCheckSaleType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCheckType() As String
            Get
                ' This key is separate from UipCheckType0 to UipCheckType4.
                Return ResourceManager.GetString("UidCheckType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCkAcctNum() As String
            Get
                ' This is the Uid entry for CkAcctNum.
                Return ResourceManager.GetString("UidCkAcctNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidClerkID() As String
            Get
                ' Uid has no ClerkID8 variant.
                Return ResourceManager.GetString("UidClerkID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCMRCLFlag() As String
            Get
                ' This key is separate from the Uip B, C and P keys.
                Return ResourceManager.GetString("UidCMRCLFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustCheckState() As String
            Get
                ' This is the Uid entry for CustCheckState.
                Return ResourceManager.GetString("UidCustCheckState", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustIDDD() As String
            Get
                ' This is the Uid entry for CustIDDD.
                Return ResourceManager.GetString("UidCustIDDD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustIDMM() As String
            Get
                ' This is the Uid entry for CustIDMM.
                Return ResourceManager.GetString("UidCustIDMM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustIDNum() As String
            Get
                ' This is the Uid entry for CustIDNum.
                Return ResourceManager.GetString("UidCustIDNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustIDState() As String
            Get
                ' This key is independent of the 51 Uip CustIDState keys.
                Return ResourceManager.GetString("UidCustIDState", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustIDType() As String
            Get
                ' This key is independent of the six Uip CustIDType keys.
                Return ResourceManager.GetString("UidCustIDType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustIDYY() As String
            Get
                ' This is the Uid entry for CustIDYY.
                Return ResourceManager.GetString("UidCustIDYY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustomerAddress() As String
            Get
                ' This is the Uid entry for CustomerAddress.
                Return ResourceManager.GetString("UidCustomerAddress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustomerCode() As String
            Get
                ' This is the Uid entry for CustomerCode.
                Return ResourceManager.GetString("UidCustomerCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustomerDL() As String
            Get
                ' This key is separate from UipCustomerDL.
                Return ResourceManager.GetString("UidCustomerDL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustomerDob() As String
            Get
                ' This is one of three CustomerDob keys, with Fmt and Uit.
                Return ResourceManager.GetString("UidCustomerDob", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustomerIpAddress() As String
            Get
                ' This is the Uid entry for CustomerIpAddress.
                Return ResourceManager.GetString("UidCustomerIpAddress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustomerLastName() As String
            Get
                ' This is the Uid entry for CustomerLastName.
                Return ResourceManager.GetString("UidCustomerLastName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustomerPhone() As String
            Get
                ' This key is separate from UipCustomerPhone.
                Return ResourceManager.GetString("UidCustomerPhone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustomerStreet() As String
            Get
                ' This is the Uid entry for CustomerStreet.
                Return ResourceManager.GetString("UidCustomerStreet", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustomerZip() As String
            Get
                ' This is the Uid entry for CustomerZip.
                Return ResourceManager.GetString("UidCustomerZip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCustVatRegNum() As String
            Get
                ' This is the Uid entry for CustVatRegNum.
                Return ResourceManager.GetString("UidCustVatRegNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCVPresence() As String
            Get
                ' This key is independent of the four numbered Uip CVPresence keys.
                Return ResourceManager.GetString("UidCVPresence", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCVV2() As String
            Get
                ' Uid has no CVRspType key.
                Return ResourceManager.GetString("UidCVV2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidCVV2Amex() As String
            Get
                ' This is the Uid entry for CVV2Amex.
                Return ResourceManager.GetString("UidCVV2Amex", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidDebitType() As String
            Get
                ' This key is separate from the Uip Checking and Saving keys.
                Return ResourceManager.GetString("UidDebitType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidDestCountryCode() As String
            Get
                ' This is the Uid entry for DestCountryCode.
                Return ResourceManager.GetString("UidDestCountryCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidDestZip() As String
            Get
                ' This key is separate from UidDestZipCode.
                Return ResourceManager.GetString("UidDestZip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidDestZipCode() As String
            Get
                ' This is the Uid entry for DestZipCode.
                Return ResourceManager.GetString("UidDestZipCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidDiscountAmount() As String
            Get
                ' This is the Uid entry for DiscountAmount.
                Return ResourceManager.GetString("UidDiscountAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidDLDay() As String
            Get
                ' Uid carries all four DL keys.
                Return ResourceManager.GetString("UidDLDay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidDLMonth() As String
            Get
                ' This is the Uid entry for DLMonth.
                Return ResourceManager.GetString("UidDLMonth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidDLNumber() As String
            Get
                ' This is the Uid entry for DLNumber.
                Return ResourceManager.GetString("UidDLNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidDLYear() As String
            Get
                ' This is the Uid entry for DLYear.
                Return ResourceManager.GetString("UidDLYear", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidDutyAmount() As String
            Get
                ' Uid has no DMType key.
                Return ResourceManager.GetString("UidDutyAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidEbtType() As String
            Get
                ' This key uses Ebt, while the Uip keys use EBT.
                Return ResourceManager.GetString("UidEbtType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidEbtVoucherNum() As String
            Get
                ' This is the Uid entry for EbtVoucherNum.
                Return ResourceManager.GetString("UidEbtVoucherNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidEchoBack() As String
            Get
                ' This is the Uid entry for EchoBack.
                Return ResourceManager.GetString("UidEchoBack", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidECI() As String
            Get
                ' This is the Uid entry for ECI.
                Return ResourceManager.GetString("UidECI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidEcommGoodsInd() As String
            Get
                ' This key is separate from the Uip GoodsIndicator keys.
                Return ResourceManager.GetString("UidEcommGoodsInd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidECSInd() As String
            Get
                ' This key is separate from the Uip ECSInd N and Y keys.
                Return ResourceManager.GetString("UidECSInd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidEmpNum() As String
            Get
                ' This is the Uid entry for EmpNum.
                Return ResourceManager.GetString("UidEmpNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidEscheatable() As String
            Get
                ' This key is separate from the Uip Escheatable keys.
                Return ResourceManager.GetString("UidEscheatable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidExpDate() As String
            Get
                ' This is the Uid entry for ExpDate.
                Return ResourceManager.GetString("UidExpDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidExpMonth() As String
            Get
                ' This is the Uid entry for ExpMonth.
                Return ResourceManager.GetString("UidExpMonth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidExpYear() As String
            Get
                ' This is the Uid entry for ExpYear.
                Return ResourceManager.GetString("UidExpYear", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidFoodAmount() As String
            Get
                ' This is the Uid entry for FoodAmount.
                Return ResourceManager.GetString("UidFoodAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidForceFlag() As String
            Get
                ' Uid has no F or T ForceFlag variants.
                Return ResourceManager.GetString("UidForceFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidFreightAmount() As String
            Get
                ' This is the Uid entry for FreightAmount.
                Return ResourceManager.GetString("UidFreightAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidGiftPin() As String
            Get
                ' This is the Uid entry for GiftPin.
                Return ResourceManager.GetString("UidGiftPin", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidGiftSeqNum() As String
            Get
                ' This is the Uid entry for GiftSeqNum.
                Return ResourceManager.GetString("UidGiftSeqNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidGiftTransID() As String
            Get
                ' This is the Uid entry for GiftTransID.
                Return ResourceManager.GetString("UidGiftTransID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidInstallment() As String
            Get
                ' This is the Uid entry for Installment.
                Return ResourceManager.GetString("UidInstallment", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidInstallmentNum() As String
            Get
                ' This is the Uid entry for InstallmentNum.
                Return ResourceManager.GetString("UidInstallmentNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidInstallmentTotal() As String
            Get
                ' This is the Uid entry for InstallmentTotal.
                Return ResourceManager.GetString("UidInstallmentTotal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidInvoice() As String
            Get
                ' This is a plain Invoice key, as in Ppt, Req, Uit and Uir.
                Return ResourceManager.GetString("UidInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidLaneNumber() As String
            Get
                ' This is the Uid entry for LaneNumber.
                Return ResourceManager.GetString("UidLaneNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidMemberName() As String
            Get
                ' This is the Uid entry for MemberName.
                Return ResourceManager.GetString("UidMemberName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidMerchantType() As String
            Get
                ' This is the Uid entry for MerchantType.
                Return ResourceManager.GetString("UidMerchantType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidMICR() As String
            Get
                ' This is the Uid entry for MICR.
                Return ResourceManager.GetString("UidMICR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidModifier() As String
            Get
                ' This key is separate from the nine Uip Modifier keys.
                Return ResourceManager.GetString("UidModifier", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidOrderDate() As String
            Get
                ' This is the Uid entry for OrderDate.
                Return ResourceManager.GetString("UidOrderDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidOrderNumber() As String
            Get
                ' This is the Uid entry for OrderNumber.
                Return ResourceManager.GetString("UidOrderNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidOrigPurchData() As String
            Get
                ' Uid has no OrigPurchDataTroutD variant.
                Return ResourceManager.GetString("UidOrigPurchData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidOrigSeqNum() As String
            Get
                ' This is the Uid entry for OrigSeqNum.
                Return ResourceManager.GetString("UidOrigSeqNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidPartialFlag() As String
            Get
                ' This key is separate from the Uip PartialFlag False and True keys.
                Return ResourceManager.GetString("UidPartialFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidPresentFlag() As String
            Get
                ' This key is separate from the Uip PresentFlag 1 to 3 keys.
                Return ResourceManager.GetString("UidPresentFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidProductDataProductCode() As String
            Get
                ' This is the unnumbered key, read separately from the five numbered ones below.
                Return ResourceManager.GetString("UidProductDataProductCode", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' UidProductDataProductCode1 through UidProductDataProductCode5 are five independent keys
        ''' alongside UidProductDataProductCode. Each must exist in the resources on its own. No
        ''' numbering or looping is done here.
        ''' </summary>
        Friend Shared ReadOnly Property UidProductDataProductCode1() As String
            Get
                ' This key is not consulted when UidProductDataProductCode is absent, and the
                ' reverse is also true.
                Return ResourceManager.GetString("UidProductDataProductCode1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidProductDataProductCode2() As String
            Get
                ' This is the second numbered key, looked up by its full literal name.
                Return ResourceManager.GetString("UidProductDataProductCode2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidProductDataProductCode3() As String
            Get
                ' This is the third numbered key.
                Return ResourceManager.GetString("UidProductDataProductCode3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidProductDataProductCode4() As String
            Get
                ' This is the fourth numbered key.
                Return ResourceManager.GetString("UidProductDataProductCode4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidProductDataProductCode5() As String
            Get
                ' This is the fifth and last numbered key. No key numbered 6 or above is read.
                Return ResourceManager.GetString("UidProductDataProductCode5", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidPurchaseId() As String
            Get
                ' Id is mixed case here, unlike ReqPurchaseID.
                Return ResourceManager.GetString("UidPurchaseId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidQuasiCash() As String
            Get
                ' This is the Uid entry for QuasiCash.
                Return ResourceManager.GetString("UidQuasiCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidRecurring() As String
            Get
                ' This is the Uid entry for Recurring.
                Return ResourceManager.GetString("UidRecurring", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidSafMgrUserId() As String
            Get
                ' This is the Uid entry for SafMgrUserId.
                Return ResourceManager.GetString("UidSafMgrUserId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidSafMgrUserPw() As String
            Get
                ' This is the Uid entry for SafMgrUserPw.
                Return ResourceManager.GetString("UidSafMgrUserPw", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidSaleType() As String
            Get
                ' This is the Uid entry for SaleType.
                Return ResourceManager.GetString("UidSaleType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidServerId() As String
            Get
                ' This is the Uid entry for ServerId.
                Return ResourceManager.GetString("UidServerId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidServiceLevel() As String
            Get
                ' This is the Uid entry for ServiceLevel.
                Return ResourceManager.GetString("UidServiceLevel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidShiftID() As String
            Get
                ' This is the Uid entry for ShiftID.
                Return ResourceManager.GetString("UidShiftID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidShipFromZip() As String
            Get
                ' This is the Uid entry for ShipFromZip.
                Return ResourceManager.GetString("UidShipFromZip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidStartDate() As String
            Get
                ' This is the Uid entry for StartDate.
                Return ResourceManager.GetString("UidStartDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidSurchargeAmount() As String
            Get
                ' This is the Uid entry for SurchargeAmount.
                Return ResourceManager.GetString("UidSurchargeAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidTargetEMBNum() As String
            Get
                ' This is the Uid entry for TargetEMBNum.
                Return ResourceManager.GetString("UidTargetEMBNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidTaxAmount() As String
            Get
                ' This is the Uid entry for TaxAmount.
                Return ResourceManager.GetString("UidTaxAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidTaxFlag() As String
            Get
                ' This is the Uid entry for TaxFlag.
                Return ResourceManager.GetString("UidTaxFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidTaxInd() As String
            Get
                ' This key is separate from UidTaxIndExempt just below.
                Return ResourceManager.GetString("UidTaxInd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidTaxIndExempt() As String
            Get
                ' The Exempt variant exists only in Uid.
                Return ResourceManager.GetString("UidTaxIndExempt", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidTenderType() As String
            Get
                ' This is the Uid entry for TenderType.
                Return ResourceManager.GetString("UidTenderType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidTicket() As String
            Get
                ' This is the Uid entry for Ticket.
                Return ResourceManager.GetString("UidTicket", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidTipAmount() As String
            Get
                ' This is the Uid entry for TipAmount.
                Return ResourceManager.GetString("UidTipAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidTotalNumCards() As String
            Get
                ' This is the Uid entry for TotalNumCards.
                Return ResourceManager.GetString("UidTotalNumCards", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' A separate key from UidTotalNumCards.
        ''' </summary>
        Friend Shared ReadOnly Property UidTotalNumCardsVoid() As String
            Get
                ' UitTotalNumCardsVoid is the only other key with this name after its prefix.
                Return ResourceManager.GetString("UidTotalNumCardsVoid", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidTransactionCode() As String
            Get
                ' This is the Uid entry for TransactionCode.
                Return ResourceManager.GetString("UidTransactionCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidTransactionID() As String
            Get
                ' Uid has no Credit variant of TransactionID.
                Return ResourceManager.GetString("UidTransactionID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidTransAmount() As String
            Get
                ' This is the Uid entry for TransAmount.
                Return ResourceManager.GetString("UidTransAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidTransSeqFlag() As String
            Get
                ' This is the Uid entry for TransSeqFlag.
                Return ResourceManager.GetString("UidTransSeqFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidTroutD() As String
            Get
                ' This is the Uid entry for TroutD.
                Return ResourceManager.GetString("UidTroutD", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' UidUser1 and UidUser2 are independent keys. There is no UidUser key in this class.
        ''' </summary>
        Friend Shared ReadOnly Property UidUser1() As String
            Get
                ' The 1 is literal key text.
                Return ResourceManager.GetString("UidUser1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidUser2() As String
            Get
                ' The 2 is literal key text, and no third numbered User key is read.
                Return ResourceManager.GetString("UidUser2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidVatAmount() As String
            Get
                ' This is the Uid entry for VatAmount.
                Return ResourceManager.GetString("UidVatAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidVatInvoiceRef() As String
            Get
                ' This is the Uid entry for VatInvoiceRef.
                Return ResourceManager.GetString("UidVatInvoiceRef", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidVatRate() As String
            Get
                ' This is the Uid entry for VatRate.
                Return ResourceManager.GetString("UidVatRate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UidXID() As String
            Get
                ' This is the last Uid key.
                Return ResourceManager.GetString("UidXID", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This group holds the keys that begin with Uip. The same lookup rules apply: the key
        ''' equals the property name, matching is case-sensitive, and a missing key gives Nothing.
        ''' </summary>
        Friend Shared ReadOnly Property UipACHTypeCCD() As String
            Get
                ' CCD, TEL and WEB are the three ACHType suffixes in Uip, each read by its full
                ' name.
                Return ResourceManager.GetString("UipACHTypeCCD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipACHTypeTEL() As String
            Get
                ' This is the TEL key, independent of the CCD and WEB keys.
                Return ResourceManager.GetString("UipACHTypeTEL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipACHTypeWEB() As String
            Get
                ' This is the WEB key, the last of the three ACHType variants.
                Return ResourceManager.GetString("UipACHTypeWEB", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Uip has only a True key for BalanceEnq.
        ''' </summary>
        Friend Shared ReadOnly Property UipBalanceEnqTrue() As String
            Get
                Return ResourceManager.GetString("UipBalanceEnqTrue", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' BankAccountTypeC and BankAccountTypeS are the two Uip keys for this stem.
        ''' </summary>
        Friend Shared ReadOnly Property UipBankAccountTypeC() As String
            Get
                Return ResourceManager.GetString("UipBankAccountTypeC", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is separate from UipBankAccountTypeC.
        ''' </summary>
        Friend Shared ReadOnly Property UipBankAccountTypeS() As String
            Get
                Return ResourceManager.GetString("UipBankAccountTypeS", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Uip has only a True key for Billpay.
        ''' </summary>
        Friend Shared ReadOnly Property UipBillpayTrue() As String
            Get
                Return ResourceManager.GetString("UipBillpayTrue", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Uip has only a True key for CashAdvance.
        ''' </summary>
        Friend Shared ReadOnly Property UipCashAdvanceTrue() As String
            Get
                Return ResourceManager.GetString("UipCashAdvanceTrue", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is one of two CheckSaleType keys in Uip, with Verify.
        ''' </summary>
        Friend Shared ReadOnly Property UipCheckSaleTypeGuarantee() As String
            Get
                Return ResourceManager.GetString("UipCheckSaleTypeGuarantee", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is separate from UipCheckSaleTypeGuarantee.
        ''' </summary>
        Friend Shared ReadOnly Property UipCheckSaleTypeVerify() As String
            Get
                Return ResourceManager.GetString("UipCheckSaleTypeVerify", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is the first of five numbered CheckType keys, 0 through 4.
        ''' </summary>
        Friend Shared ReadOnly Property UipCheckType0() As String
            Get
                Return ResourceManager.GetString("UipCheckType0", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is numbered key 1.
        ''' </summary>
        Friend Shared ReadOnly Property UipCheckType1() As String
            Get
                Return ResourceManager.GetString("UipCheckType1", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is numbered key 2.
        ''' </summary>
        Friend Shared ReadOnly Property UipCheckType2() As String
            Get
                Return ResourceManager.GetString("UipCheckType2", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is numbered key 3.
        ''' </summary>
        Friend Shared ReadOnly Property UipCheckType3() As String
            Get
                Return ResourceManager.GetString("UipCheckType3", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is numbered key 4, the last CheckType variant.
        ''' </summary>
        Friend Shared ReadOnly Property UipCheckType4() As String
            Get
                Return ResourceManager.GetString("UipCheckType4", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' B, C and P are the three CMRCLFlag suffixes in Uip.
        ''' </summary>
        Friend Shared ReadOnly Property UipCMRCLFlagB() As String
            Get
                Return ResourceManager.GetString("UipCMRCLFlagB", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is separate from the B and P keys.
        ''' </summary>
        Friend Shared ReadOnly Property UipCMRCLFlagC() As String
            Get
                Return ResourceManager.GetString("UipCMRCLFlagC", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is the last of the three CMRCLFlag keys.
        ''' </summary>
        Friend Shared ReadOnly Property UipCMRCLFlagP() As String
            Get
                Return ResourceManager.GetString("UipCMRCLFlagP", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Each CustIDState property from here down reads its own key, with the two-letter suffix
        ''' as part of the key name. Adding a suffix to the resources does nothing unless a matching
        ''' property is added here.
        ''' </summary>
        Friend Shared ReadOnly Property UipCustIDStateAK() As String
            Get
                ' This is the first of 51 CustIDState keys.
                Return ResourceManager.GetString("UipCustIDStateAK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateAL() As String
            Get
                ' The AL suffix is literal key text, like every other CustIDState suffix.
                Return ResourceManager.GetString("UipCustIDStateAL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateAR() As String
            Get
                ' This is the CustIDState key with suffix AR.
                Return ResourceManager.GetString("UipCustIDStateAR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateAZ() As String
            Get
                ' This is the CustIDState key with suffix AZ.
                Return ResourceManager.GetString("UipCustIDStateAZ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateCA() As String
            Get
                ' This is the CustIDState key with suffix CA.
                Return ResourceManager.GetString("UipCustIDStateCA", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateCO() As String
            Get
                ' This is the CustIDState key with suffix CO.
                Return ResourceManager.GetString("UipCustIDStateCO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateCT() As String
            Get
                ' This is the CustIDState key with suffix CT.
                Return ResourceManager.GetString("UipCustIDStateCT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateDC() As String
            Get
                ' This is the CustIDState key with suffix DC.
                Return ResourceManager.GetString("UipCustIDStateDC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateDE() As String
            Get
                ' This is the CustIDState key with suffix DE.
                Return ResourceManager.GetString("UipCustIDStateDE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateFL() As String
            Get
                ' This is the CustIDState key with suffix FL.
                Return ResourceManager.GetString("UipCustIDStateFL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateGA() As String
            Get
                ' This is the CustIDState key with suffix GA.
                Return ResourceManager.GetString("UipCustIDStateGA", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateHI() As String
            Get
                ' This is the CustIDState key with suffix HI.
                Return ResourceManager.GetString("UipCustIDStateHI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateIA() As String
            Get
                ' This is the CustIDState key with suffix IA.
                Return ResourceManager.GetString("UipCustIDStateIA", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateID() As String
            Get
                ' The ID suffix follows CustIDState, so the key contains ID twice. Both must stay
                ' uppercase.
                Return ResourceManager.GetString("UipCustIDStateID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateIL() As String
            Get
                ' This is the CustIDState key with suffix IL.
                Return ResourceManager.GetString("UipCustIDStateIL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateIN() As String
            Get
                ' This is the CustIDState key with suffix IN.
                Return ResourceManager.GetString("UipCustIDStateIN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateKS() As String
            Get
                ' This is the CustIDState key with suffix KS.
                Return ResourceManager.GetString("UipCustIDStateKS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateKY() As String
            Get
                ' This is the CustIDState key with suffix KY.
                Return ResourceManager.GetString("UipCustIDStateKY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateLA() As String
            Get
                ' This is the CustIDState key with suffix LA.
                Return ResourceManager.GetString("UipCustIDStateLA", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateMA() As String
            Get
                ' This is the CustIDState key with suffix MA.
                Return ResourceManager.GetString("UipCustIDStateMA", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateMD() As String
            Get
                ' This is the CustIDState key with suffix MD.
                Return ResourceManager.GetString("UipCustIDStateMD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateME() As String
            Get
                ' This is the CustIDState key with suffix ME.
                Return ResourceManager.GetString("UipCustIDStateME", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateMI() As String
            Get
                ' The MI suffix also ends UipCustIDTypeMI, but the two are distinct keys.
                Return ResourceManager.GetString("UipCustIDStateMI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateMN() As String
            Get
                ' This is the CustIDState key with suffix MN.
                Return ResourceManager.GetString("UipCustIDStateMN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateMO() As String
            Get
                ' This is the CustIDState key with suffix MO.
                Return ResourceManager.GetString("UipCustIDStateMO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateMS() As String
            Get
                ' This is the CustIDState key with suffix MS.
                Return ResourceManager.GetString("UipCustIDStateMS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateMT() As String
            Get
                ' This is the CustIDState key with suffix MT.
                Return ResourceManager.GetString("UipCustIDStateMT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateNC() As String
            Get
                ' This is the CustIDState key with suffix NC.
                Return ResourceManager.GetString("UipCustIDStateNC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateND() As String
            Get
                ' This is the CustIDState key with suffix ND.
                Return ResourceManager.GetString("UipCustIDStateND", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateNE() As String
            Get
                ' This is the CustIDState key with suffix NE.
                Return ResourceManager.GetString("UipCustIDStateNE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateNH() As String
            Get
                ' This is the CustIDState key with suffix NH.
                Return ResourceManager.GetString("UipCustIDStateNH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateNJ() As String
            Get
                ' This is the CustIDState key with suffix NJ.
                Return ResourceManager.GetString("UipCustIDStateNJ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateNM() As String
            Get
                ' This is the CustIDState key with suffix NM.
                Return ResourceManager.GetString("UipCustIDStateNM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateNV() As String
            Get
                ' This is the CustIDState key with suffix NV.
                Return ResourceManager.GetString("UipCustIDStateNV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateNY() As String
            Get
                ' This is the CustIDState key with suffix NY.
                Return ResourceManager.GetString("UipCustIDStateNY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateOH() As String
            Get
                ' This is the CustIDState key with suffix OH.
                Return ResourceManager.GetString("UipCustIDStateOH", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateOK() As String
            Get
                ' This is the CustIDState key with suffix OK.
                Return ResourceManager.GetString("UipCustIDStateOK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateOR() As String
            Get
                ' This is the CustIDState key with suffix OR.
                Return ResourceManager.GetString("UipCustIDStateOR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStatePA() As String
            Get
                ' This is the CustIDState key with suffix PA.
                Return ResourceManager.GetString("UipCustIDStatePA", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateRI() As String
            Get
                ' This is the CustIDState key with suffix RI.
                Return ResourceManager.GetString("UipCustIDStateRI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateSC() As String
            Get
                ' This is the CustIDState key with suffix SC.
                Return ResourceManager.GetString("UipCustIDStateSC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateSD() As String
            Get
                ' This is the CustIDState key with suffix SD.
                Return ResourceManager.GetString("UipCustIDStateSD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateTN() As String
            Get
                ' This is the CustIDState key with suffix TN.
                Return ResourceManager.GetString("UipCustIDStateTN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateTX() As String
            Get
                ' This is the CustIDState key with suffix TX.
                Return ResourceManager.GetString("UipCustIDStateTX", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateUT() As String
            Get
                ' This is the CustIDState key with suffix UT.
                Return ResourceManager.GetString("UipCustIDStateUT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateVA() As String
            Get
                ' This is the CustIDState key with suffix VA.
                Return ResourceManager.GetString("UipCustIDStateVA", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateVT() As String
            Get
                ' This is the CustIDState key with suffix VT.
                Return ResourceManager.GetString("UipCustIDStateVT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateWA() As String
            Get
                ' This is the CustIDState key with suffix WA.
                Return ResourceManager.GetString("UipCustIDStateWA", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateWI() As String
            Get
                ' This is the CustIDState key with suffix WI.
                Return ResourceManager.GetString("UipCustIDStateWI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateWV() As String
            Get
                ' This is the CustIDState key with suffix WV.
                Return ResourceManager.GetString("UipCustIDStateWV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDStateWY() As String
            Get
                ' This is the last of the 51 CustIDState keys.
                Return ResourceManager.GetString("UipCustIDStateWY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDTypeDL() As String
            Get
                ' This is the first of six CustIDType keys: DL, L, M, MI, S and SS.
                Return ResourceManager.GetString("UipCustIDTypeDL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDTypeL() As String
            Get
                ' This key is distinct from UipCustIDTypeDL, although both end in L.
                Return ResourceManager.GetString("UipCustIDTypeL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDTypeM() As String
            Get
                ' This key is distinct from UipCustIDTypeMI.
                Return ResourceManager.GetString("UipCustIDTypeM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDTypeMI() As String
            Get
                ' This key is distinct from UipCustIDStateMI.
                Return ResourceManager.GetString("UipCustIDTypeMI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDTypeS() As String
            Get
                ' This key is distinct from UipCustIDTypeSS.
                Return ResourceManager.GetString("UipCustIDTypeS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustIDTypeSS() As String
            Get
                ' This is the last CustIDType key.
                Return ResourceManager.GetString("UipCustIDTypeSS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustomerDL() As String
            Get
                ' This is one of only two Customer keys in Uip.
                Return ResourceManager.GetString("UipCustomerDL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCustomerPhone() As String
            Get
                ' This key is separate from the CustomerPhone keys in other groups.
                Return ResourceManager.GetString("UipCustomerPhone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCVPresence0() As String
            Get
                ' This is the first of four CVPresence keys: 0, 1, 2 and 9.
                Return ResourceManager.GetString("UipCVPresence0", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCVPresence1() As String
            Get
                ' This is CVPresence key 1.
                Return ResourceManager.GetString("UipCVPresence1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCVPresence2() As String
            Get
                ' This is CVPresence key 2.
                Return ResourceManager.GetString("UipCVPresence2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipCVPresence9() As String
            Get
                ' Key 9 follows 2 directly, because no keys for 3 to 8 exist.
                Return ResourceManager.GetString("UipCVPresence9", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipDebitTypeChecking() As String
            Get
                ' This is one of two DebitType keys in Uip, with Saving.
                Return ResourceManager.GetString("UipDebitTypeChecking", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipDebitTypeSaving() As String
            Get
                ' The key ends in Saving, and the resource name must match it exactly.
                Return ResourceManager.GetString("UipDebitTypeSaving", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' These keys spell EBT in uppercase, while FmtEbtType, PptEbtType, ReqEbtType, UidEbtType
        ''' and UitEbtType use Ebt. The resource entries must keep each casing exactly as written.
        ''' </summary>
        Friend Shared ReadOnly Property UipEBTTypeC() As String
            Get
                Return ResourceManager.GetString("UipEBTTypeC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipEBTTypeF() As String
            Get
                ' This key is separate from UipEBTTypeC.
                Return ResourceManager.GetString("UipEBTTypeF", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipECSIndN() As String
            Get
                ' This is the N suffix key for ECSInd.
                Return ResourceManager.GetString("UipECSIndN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipECSIndY() As String
            Get
                ' This is the Y suffix key for ECSInd.
                Return ResourceManager.GetString("UipECSIndY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipEscheatableFalse() As String
            Get
                ' Escheatable has both False and True keys in Uip.
                Return ResourceManager.GetString("UipEscheatableFalse", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipEscheatableTrue() As String
            Get
                ' This key is separate from UipEscheatableFalse.
                Return ResourceManager.GetString("UipEscheatableTrue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipForceFlagTrue() As String
            Get
                ' Uip has only a True key for ForceFlag.
                Return ResourceManager.GetString("UipForceFlagTrue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipGoodsIndicatorD() As String
            Get
                ' GoodsIndicator is spelled out in full, unlike the EcommGoodsInd keys.
                Return ResourceManager.GetString("UipGoodsIndicatorD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipGoodsIndicatorP() As String
            Get
                ' This key is separate from UipGoodsIndicatorD.
                Return ResourceManager.GetString("UipGoodsIndicatorP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipModifierActivate() As String
            Get
                ' This is the first of nine Uip Modifier keys.
                Return ResourceManager.GetString("UipModifierActivate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipModifierBlockActivate() As String
            Get
                ' This key is separate from UipModifierActivate, even though it contains that
                ' word.
                Return ResourceManager.GetString("UipModifierBlockActivate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipModifierFullLock() As String
            Get
                ' This key is separate from UipModifierPartialLock.
                Return ResourceManager.GetString("UipModifierFullLock", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipModifierL() As String
            Get
                ' The L suffix is literal key text.
                Return ResourceManager.GetString("UipModifierL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipModifierNonsf() As String
            Get
                ' This key is separate from FmtModifierUnlockNonsf.
                Return ResourceManager.GetString("UipModifierNonsf", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipModifierPartialLock() As String
            Get
                ' This key is separate from UipModifierFullLock.
                Return ResourceManager.GetString("UipModifierPartialLock", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipModifierRefund() As String
            Get
                ' This key is separate from FmtModifierRef.
                Return ResourceManager.GetString("UipModifierRefund", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipModifierSV() As String
            Get
                ' SV is literal key text in capitals.
                Return ResourceManager.GetString("UipModifierSV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipModifierUnlock() As String
            Get
                ' This key is separate from UipModifierUnlock's longer relative in Fmt.
                Return ResourceManager.GetString("UipModifierUnlock", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipPartialFlagFalse() As String
            Get
                ' This is one of two PartialFlag keys in Uip.
                Return ResourceManager.GetString("UipPartialFlagFalse", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipPartialFlagTrue() As String
            Get
                ' This key is separate from UipPartialFlagFalse.
                Return ResourceManager.GetString("UipPartialFlagTrue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipPresentFlag1() As String
            Get
                ' This is the first of three numbered PresentFlag keys.
                Return ResourceManager.GetString("UipPresentFlag1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipPresentFlag2() As String
            Get
                ' This is PresentFlag key 2.
                Return ResourceManager.GetString("UipPresentFlag2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipPresentFlag3() As String
            Get
                ' This is PresentFlag key 3, the last.
                Return ResourceManager.GetString("UipPresentFlag3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipQuasiCashF() As String
            Get
                ' F and T are the QuasiCash suffixes.
                Return ResourceManager.GetString("UipQuasiCashF", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipQuasiCashT() As String
            Get
                ' This key is separate from UipQuasiCashF.
                Return ResourceManager.GetString("UipQuasiCashT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipSaleTypeACHONLY() As String
            Get
                ' ACHONLY is all capitals and is the only SaleType key in Uip.
                Return ResourceManager.GetString("UipSaleTypeACHONLY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipServiceLevel1() As String
            Get
                ' This is the first of five numbered ServiceLevel keys.
                Return ResourceManager.GetString("UipServiceLevel1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipServiceLevel2() As String
            Get
                ' This is ServiceLevel key 2.
                Return ResourceManager.GetString("UipServiceLevel2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipServiceLevel3() As String
            Get
                ' This is ServiceLevel key 3.
                Return ResourceManager.GetString("UipServiceLevel3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipServiceLevel4() As String
            Get
                ' This is ServiceLevel key 4.
                Return ResourceManager.GetString("UipServiceLevel4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipServiceLevel5() As String
            Get
                ' This is ServiceLevel key 5, the last.
                Return ResourceManager.GetString("UipServiceLevel5", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipTaxInd0() As String
            Get
                ' This is the first of five TaxInd keys in Uip.
                Return ResourceManager.GetString("UipTaxInd0", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipTaxInd1() As String
            Get
                ' This is TaxInd key 1.
                Return ResourceManager.GetString("UipTaxInd1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipTaxInd2() As String
            Get
                ' This is TaxInd key 2.
                Return ResourceManager.GetString("UipTaxInd2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipTaxIndN() As String
            Get
                ' This is the letter suffix N, read separately from the numbered keys.
                Return ResourceManager.GetString("UipTaxIndN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipTaxIndY() As String
            Get
                ' This is the letter suffix Y.
                Return ResourceManager.GetString("UipTaxIndY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipTenderTypeCash() As String
            Get
                ' This is the first of four TenderType keys.
                Return ResourceManager.GetString("UipTenderTypeCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipTenderTypeCheck() As String
            Get
                ' This key is separate from the Check keys elsewhere.
                Return ResourceManager.GetString("UipTenderTypeCheck", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipTenderTypeCredit() As String
            Get
                ' This key is separate from FmtPaymentTypeCredit.
                Return ResourceManager.GetString("UipTenderTypeCredit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipTenderTypeDebit() As String
            Get
                ' This key is separate from FmtPaymentTypeDebit.
                Return ResourceManager.GetString("UipTenderTypeDebit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipTransSeqFlag1() As String
            Get
                ' This is the first of two TransSeqFlag keys.
                Return ResourceManager.GetString("UipTransSeqFlag1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UipTransSeqFlag2() As String
            Get
                ' This is the last Uip key.
                Return ResourceManager.GetString("UipTransSeqFlag2", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This group holds the keys that begin with Uir. The same lookup rules apply: the key
        ''' equals the property name, matching is case-sensitive, and a missing key gives Nothing.
        ''' </summary>
        Friend Shared ReadOnly Property UirAuthCode() As String
            Get
                ' This is the first of 22 Uir keys.
                Return ResourceManager.GetString("UirAuthCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirCustomerCode() As String
            Get
                ' This is the Uir entry for CustomerCode.
                Return ResourceManager.GetString("UirCustomerCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirDestZip() As String
            Get
                ' Uir has DestZip but no DestZipCode.
                Return ResourceManager.GetString("UirDestZip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirDutyAmount() As String
            Get
                ' This is the Uir entry for DutyAmount.
                Return ResourceManager.GetString("UirDutyAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirEcommGoodsInd() As String
            Get
                ' This is the Uir entry for EcommGoodsInd.
                Return ResourceManager.GetString("UirEcommGoodsInd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirECSInd() As String
            Get
                ' This is the Uir entry for ECSInd.
                Return ResourceManager.GetString("UirECSInd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirFreightAmount() As String
            Get
                ' This is the Uir entry for FreightAmount.
                Return ResourceManager.GetString("UirFreightAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirInvoice() As String
            Get
                ' This is a plain Invoice key, separate from UirVoiceAuthInvoice.
                Return ResourceManager.GetString("UirInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirOrigPurchData() As String
            Get
                ' This is the Uir entry for OrigPurchData.
                Return ResourceManager.GetString("UirOrigPurchData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirOrigSeqNum() As String
            Get
                ' This is the Uir entry for OrigSeqNum.
                Return ResourceManager.GetString("UirOrigSeqNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirPurchaseId() As String
            Get
                ' Id is mixed case here, unlike ReqPurchaseID.
                Return ResourceManager.GetString("UirPurchaseId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirSafMgrUserId() As String
            Get
                ' This is the Uir entry for SafMgrUserId.
                Return ResourceManager.GetString("UirSafMgrUserId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirSafMgrUserPw() As String
            Get
                ' This is the Uir entry for SafMgrUserPw.
                Return ResourceManager.GetString("UirSafMgrUserPw", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirServerId() As String
            Get
                ' This is the Uir entry for ServerId.
                Return ResourceManager.GetString("UirServerId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirServiceLevel() As String
            Get
                ' This is the Uir entry for ServiceLevel.
                Return ResourceManager.GetString("UirServiceLevel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirTaxAmount() As String
            Get
                ' This is the Uir entry for TaxAmount.
                Return ResourceManager.GetString("UirTaxAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirTaxFlag() As String
            Get
                ' This is the Uir entry for TaxFlag.
                Return ResourceManager.GetString("UirTaxFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirTotalNumCards() As String
            Get
                ' This is the Uir entry for TotalNumCards.
                Return ResourceManager.GetString("UirTotalNumCards", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirTransactionID() As String
            Get
                ' This is the Uir entry for TransactionID.
                Return ResourceManager.GetString("UirTransactionID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirTransAmount() As String
            Get
                ' This is the Uir entry for TransAmount.
                Return ResourceManager.GetString("UirTransAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirTroutD() As String
            Get
                ' This is the Uir entry for TroutD.
                Return ResourceManager.GetString("UirTroutD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UirVoiceAuthInvoice() As String
            Get
                ' This is the only Uir key without a Uid counterpart.
                Return ResourceManager.GetString("UirVoiceAuthInvoice", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This group holds the keys that begin with Uit. The same lookup rules apply: the key
        ''' equals the property name, matching is case-sensitive, and a missing key gives Nothing.
        ''' </summary>
        Friend Shared ReadOnly Property UitABANum() As String
            Get
                ' This is the first Uit key.
                Return ResourceManager.GetString("UitABANum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitAcctNum() As String
            Get
                ' This is the Uit entry for AcctNum.
                Return ResourceManager.GetString("UitAcctNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitACHType() As String
            Get
                ' This is the Uit entry for ACHType.
                Return ResourceManager.GetString("UitACHType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitAltTaxAmount() As String
            Get
                ' This is the Uit entry for AltTaxAmount.
                Return ResourceManager.GetString("UitAltTaxAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitAltTaxId() As String
            Get
                ' This is the Uit entry for AltTaxId.
                Return ResourceManager.GetString("UitAltTaxId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitAuthCode() As String
            Get
                ' Uit has three AuthCode keys: plain, Force and VoucherCredit.
                Return ResourceManager.GetString("UitAuthCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitAuthCodeForce() As String
            Get
                ' This is one of two AuthCodeForce keys, with Uid.
                Return ResourceManager.GetString("UitAuthCodeForce", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitAuthCodeVoucherCredit() As String
            Get
                ' The VoucherCredit variant exists only in Uit.
                Return ResourceManager.GetString("UitAuthCodeVoucherCredit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitBalanceEnq() As String
            Get
                ' This is the Uit entry for BalanceEnq.
                Return ResourceManager.GetString("UitBalanceEnq", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitBankAccountType() As String
            Get
                ' This is the Uit entry for BankAccountType.
                Return ResourceManager.GetString("UitBankAccountType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitBeverageAmount() As String
            Get
                ' This is the Uit entry for BeverageAmount.
                Return ResourceManager.GetString("UitBeverageAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitBillingControlNum() As String
            Get
                ' This is the Uit entry for BillingControlNum.
                Return ResourceManager.GetString("UitBillingControlNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitBillpay() As String
            Get
                ' This is the Uit entry for Billpay.
                Return ResourceManager.GetString("UitBillpay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCardCost() As String
            Get
                ' This is the Uit entry for CardCost.
                Return ResourceManager.GetString("UitCardCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCashAdvance() As String
            Get
                ' This is the Uit entry for CashAdvance.
                Return ResourceManager.GetString("UitCashAdvance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCashBackAmount() As String
            Get
                ' This is the Uit entry for CashBackAmount.
                Return ResourceManager.GetString("UitCashBackAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCavv() As String
            Get
                ' This is the Uit entry for Cavv.
                Return ResourceManager.GetString("UitCavv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCddData() As String
            Get
                ' This is the Uit entry for CddData.
                Return ResourceManager.GetString("UitCddData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCheckAcctNum() As String
            Get
                ' This is the Uit entry for CheckAcctNum.
                Return ResourceManager.GetString("UitCheckAcctNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCheckHolder() As String
            Get
                ' This is the Uit entry for CheckHolder.
                Return ResourceManager.GetString("UitCheckHolder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCheckInDate() As String
            Get
                ' This is the Uit entry for CheckInDate.
                Return ResourceManager.GetString("UitCheckInDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCheckNum() As String
            Get
                ' This is the Uit entry for CheckNum.
                Return ResourceManager.GetString("UitCheckNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCheckSaleType() As String
            Get
                ' This is the Uit entry for CheckSaleType.
                Return ResourceManager.GetString("UitCheckSaleType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCheckType() As String
            Get
                ' This is the Uit entry for CheckType.
                Return ResourceManager.GetString("UitCheckType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCkAcctNum() As String
            Get
                ' This is the Uit entry for CkAcctNum.
                Return ResourceManager.GetString("UitCkAcctNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitClerkID() As String
            Get
                ' This key is separate from UitClerkID8 just below.
                Return ResourceManager.GetString("UitClerkID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitClerkID8() As String
            Get
                ' This is one of two ClerkID8 keys, with Fmt.
                Return ResourceManager.GetString("UitClerkID8", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCMRCLFlag() As String
            Get
                ' This is the Uit entry for CMRCLFlag.
                Return ResourceManager.GetString("UitCMRCLFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustCheckState() As String
            Get
                ' This is the Uit entry for CustCheckState.
                Return ResourceManager.GetString("UitCustCheckState", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustIDDD() As String
            Get
                ' This is the Uit entry for CustIDDD.
                Return ResourceManager.GetString("UitCustIDDD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustIDMM() As String
            Get
                ' This is the Uit entry for CustIDMM.
                Return ResourceManager.GetString("UitCustIDMM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustIDNum() As String
            Get
                ' This is the Uit entry for CustIDNum.
                Return ResourceManager.GetString("UitCustIDNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustIDState() As String
            Get
                ' This is the Uit entry for CustIDState.
                Return ResourceManager.GetString("UitCustIDState", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustIDType() As String
            Get
                ' This is the Uit entry for CustIDType.
                Return ResourceManager.GetString("UitCustIDType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustIDYY() As String
            Get
                ' This is the Uit entry for CustIDYY.
                Return ResourceManager.GetString("UitCustIDYY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustomerAddress() As String
            Get
                ' This is the Uit entry for CustomerAddress.
                Return ResourceManager.GetString("UitCustomerAddress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustomerCode() As String
            Get
                ' This is the Uit entry for CustomerCode.
                Return ResourceManager.GetString("UitCustomerCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustomerDL() As String
            Get
                ' This is the Uit entry for CustomerDL.
                Return ResourceManager.GetString("UitCustomerDL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustomerDob() As String
            Get
                ' This is the Uit entry for CustomerDob.
                Return ResourceManager.GetString("UitCustomerDob", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustomerIpAddress() As String
            Get
                ' This is the Uit entry for CustomerIpAddress.
                Return ResourceManager.GetString("UitCustomerIpAddress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustomerLastName() As String
            Get
                ' This is the Uit entry for CustomerLastName.
                Return ResourceManager.GetString("UitCustomerLastName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustomerPhone() As String
            Get
                ' This is the Uit entry for CustomerPhone.
                Return ResourceManager.GetString("UitCustomerPhone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustomerStreet() As String
            Get
                ' This is the Uit entry for CustomerStreet.
                Return ResourceManager.GetString("UitCustomerStreet", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustomerZip() As String
            Get
                ' This is the Uit entry for CustomerZip.
                Return ResourceManager.GetString("UitCustomerZip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCustVatRegNum() As String
            Get
                ' This is the Uit entry for CustVatRegNum.
                Return ResourceManager.GetString("UitCustVatRegNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCVPresence() As String
            Get
                ' This is the Uit entry for CVPresence.
                Return ResourceManager.GetString("UitCVPresence", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCVV2() As String
            Get
                ' This is the Uit entry for CVV2.
                Return ResourceManager.GetString("UitCVV2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitCVV2Amex() As String
            Get
                ' This is the Uit entry for CVV2Amex.
                Return ResourceManager.GetString("UitCVV2Amex", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitDebitType() As String
            Get
                ' This is the Uit entry for DebitType.
                Return ResourceManager.GetString("UitDebitType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitDestCountryCode() As String
            Get
                ' This is the Uit entry for DestCountryCode.
                Return ResourceManager.GetString("UitDestCountryCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitDestZip() As String
            Get
                ' This is the Uit entry for DestZip.
                Return ResourceManager.GetString("UitDestZip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitDestZipCode() As String
            Get
                ' This is the Uit entry for DestZipCode.
                Return ResourceManager.GetString("UitDestZipCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitDiscountAmount() As String
            Get
                ' This is the Uit entry for DiscountAmount.
                Return ResourceManager.GetString("UitDiscountAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitDLDay() As String
            Get
                ' This is the Uit entry for DLDay.
                Return ResourceManager.GetString("UitDLDay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitDLMonth() As String
            Get
                ' This is the Uit entry for DLMonth.
                Return ResourceManager.GetString("UitDLMonth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitDLNumber() As String
            Get
                ' This is the Uit entry for DLNumber.
                Return ResourceManager.GetString("UitDLNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitDLYear() As String
            Get
                ' This is the Uit entry for DLYear.
                Return ResourceManager.GetString("UitDLYear", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitDutyAmount() As String
            Get
                ' This is the Uit entry for DutyAmount.
                Return ResourceManager.GetString("UitDutyAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitEbtType() As String
            Get
                ' Ebt is mixed case, unlike the Uip EBT keys.
                Return ResourceManager.GetString("UitEbtType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitEbtVoucherNum() As String
            Get
                ' This is the Uit entry for EbtVoucherNum.
                Return ResourceManager.GetString("UitEbtVoucherNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitEchoBack() As String
            Get
                ' This is the Uit entry for EchoBack.
                Return ResourceManager.GetString("UitEchoBack", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitECI() As String
            Get
                ' This is the Uit entry for ECI.
                Return ResourceManager.GetString("UitECI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitEcommGoodsInd() As String
            Get
                ' This is the Uit entry for EcommGoodsInd.
                Return ResourceManager.GetString("UitEcommGoodsInd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitECSInd() As String
            Get
                ' This is the Uit entry for ECSInd.
                Return ResourceManager.GetString("UitECSInd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitEmpNum() As String
            Get
                ' This is the Uit entry for EmpNum.
                Return ResourceManager.GetString("UitEmpNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitEscheatable() As String
            Get
                ' This is the Uit entry for Escheatable.
                Return ResourceManager.GetString("UitEscheatable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitExpDate() As String
            Get
                ' This is the Uit entry for ExpDate.
                Return ResourceManager.GetString("UitExpDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitExpMonth() As String
            Get
                ' This is the Uit entry for ExpMonth.
                Return ResourceManager.GetString("UitExpMonth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitExpYear() As String
            Get
                ' This is the Uit entry for ExpYear.
                Return ResourceManager.GetString("UitExpYear", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitFoodAmount() As String
            Get
                ' This is the Uit entry for FoodAmount.
                Return ResourceManager.GetString("UitFoodAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitForceFlag() As String
            Get
                ' Uit has three ForceFlag keys: plain, F and T.
                Return ResourceManager.GetString("UitForceFlag", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' UitForceFlagF and UitForceFlagT are separate keys from UitForceFlag. Each needs its own
        ''' resource entry.
        ''' </summary>
        Friend Shared ReadOnly Property UitForceFlagF() As String
            Get
                ' F is literal key text.
                Return ResourceManager.GetString("UitForceFlagF", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitForceFlagT() As String
            Get
                ' T is literal key text, separate from UipForceFlagTrue.
                Return ResourceManager.GetString("UitForceFlagT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitFreightAmount() As String
            Get
                ' This is the Uit entry for FreightAmount.
                Return ResourceManager.GetString("UitFreightAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitGiftForceAuthCode() As String
            Get
                ' GiftForceAuthCode exists only in Uit and is separate from UitAuthCodeForce.
                Return ResourceManager.GetString("UitGiftForceAuthCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitGiftPin() As String
            Get
                ' This is the Uit entry for GiftPin.
                Return ResourceManager.GetString("UitGiftPin", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitGiftSeqNum() As String
            Get
                ' This is the Uit entry for GiftSeqNum.
                Return ResourceManager.GetString("UitGiftSeqNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitGiftTransID() As String
            Get
                ' This is the Uit entry for GiftTransID.
                Return ResourceManager.GetString("UitGiftTransID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitInstallment() As String
            Get
                ' This is the Uit entry for Installment.
                Return ResourceManager.GetString("UitInstallment", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitInstallmentNum() As String
            Get
                ' This is the Uit entry for InstallmentNum.
                Return ResourceManager.GetString("UitInstallmentNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitInstallmentTotal() As String
            Get
                ' This is the Uit entry for InstallmentTotal.
                Return ResourceManager.GetString("UitInstallmentTotal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitInvoice() As String
            Get
                ' This is the Uit entry for Invoice.
                Return ResourceManager.GetString("UitInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitLaneNumber() As String
            Get
                ' This is the Uit entry for LaneNumber.
                Return ResourceManager.GetString("UitLaneNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitMemberName() As String
            Get
                ' This is the Uit entry for MemberName.
                Return ResourceManager.GetString("UitMemberName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitMerchantType() As String
            Get
                ' This is the Uit entry for MerchantType.
                Return ResourceManager.GetString("UitMerchantType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitMICR() As String
            Get
                ' This is the Uit entry for MICR.
                Return ResourceManager.GetString("UitMICR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitModifier() As String
            Get
                ' This is the Uit entry for Modifier.
                Return ResourceManager.GetString("UitModifier", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitOrderDate() As String
            Get
                ' This is the Uit entry for OrderDate.
                Return ResourceManager.GetString("UitOrderDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitOrderNumber() As String
            Get
                ' This is the Uit entry for OrderNumber.
                Return ResourceManager.GetString("UitOrderNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitOrigPurchData() As String
            Get
                ' This key is separate from UitOrigPurchDataTroutD.
                Return ResourceManager.GetString("UitOrigPurchData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitOrigPurchDataTroutD() As String
            Get
                ' This is one of three OrigPurchDataTroutD keys.
                Return ResourceManager.GetString("UitOrigPurchDataTroutD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitOrigSeqNum() As String
            Get
                ' This is the Uit entry for OrigSeqNum.
                Return ResourceManager.GetString("UitOrigSeqNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitPartialFlag() As String
            Get
                ' This is the Uit entry for PartialFlag.
                Return ResourceManager.GetString("UitPartialFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitPresentFlag() As String
            Get
                ' This is the Uit entry for PresentFlag.
                Return ResourceManager.GetString("UitPresentFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitProductDataProductCode() As String
            Get
                ' Uit has only the unnumbered ProductDataProductCode key.
                Return ResourceManager.GetString("UitProductDataProductCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitPurchaseId() As String
            Get
                ' This is the Uit entry for PurchaseId.
                Return ResourceManager.GetString("UitPurchaseId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitQuasiCash() As String
            Get
                ' This is the Uit entry for QuasiCash.
                Return ResourceManager.GetString("UitQuasiCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitRecurring() As String
            Get
                ' This is the Uit entry for Recurring.
                Return ResourceManager.GetString("UitRecurring", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitSafMgrUserId() As String
            Get
                ' This is the Uit entry for SafMgrUserId.
                Return ResourceManager.GetString("UitSafMgrUserId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitSafMgrUserPw() As String
            Get
                ' This is the Uit entry for SafMgrUserPw.
                Return ResourceManager.GetString("UitSafMgrUserPw", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitSaleType() As String
            Get
                ' This is the Uit entry for SaleType.
                Return ResourceManager.GetString("UitSaleType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitServerId() As String
            Get
                ' This key is separate from UitServerId6 just below.
                Return ResourceManager.GetString("UitServerId", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key uses Id before the 6, while FmtServerID6 uses uppercase ID. The two are
        ''' distinct keys, and each must match its resource entry exactly.
        ''' </summary>
        Friend Shared ReadOnly Property UitServerId6() As String
            Get
                ' This is the only Uit key with a digit after ServerId.
                Return ResourceManager.GetString("UitServerId6", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitServiceLevel() As String
            Get
                ' This is the Uit entry for ServiceLevel.
                Return ResourceManager.GetString("UitServiceLevel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitShiftID() As String
            Get
                ' This is the Uit entry for ShiftID.
                Return ResourceManager.GetString("UitShiftID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitShipFromZip() As String
            Get
                ' This is the Uit entry for ShipFromZip.
                Return ResourceManager.GetString("UitShipFromZip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitStartDate() As String
            Get
                ' This is the Uit entry for StartDate.
                Return ResourceManager.GetString("UitStartDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitSurchargeAmount() As String
            Get
                ' This is the Uit entry for SurchargeAmount.
                Return ResourceManager.GetString("UitSurchargeAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitTargetEMBNum() As String
            Get
                ' This is the Uit entry for TargetEMBNum.
                Return ResourceManager.GetString("UitTargetEMBNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitTaxAmount() As String
            Get
                ' This is the Uit entry for TaxAmount.
                Return ResourceManager.GetString("UitTaxAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitTaxFlag() As String
            Get
                ' This is the Uit entry for TaxFlag.
                Return ResourceManager.GetString("UitTaxFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitTaxInd() As String
            Get
                ' Uit has no TaxIndExempt variant.
                Return ResourceManager.GetString("UitTaxInd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitTenderType() As String
            Get
                ' This is the Uit entry for TenderType.
                Return ResourceManager.GetString("UitTenderType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitTicket() As String
            Get
                ' This is the Uit entry for Ticket.
                Return ResourceManager.GetString("UitTicket", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitTipAmount() As String
            Get
                ' This is the Uit entry for TipAmount.
                Return ResourceManager.GetString("UitTipAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitTotalNumCards() As String
            Get
                ' This key is separate from UitTotalNumCardsVoid.
                Return ResourceManager.GetString("UitTotalNumCards", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitTotalNumCardsVoid() As String
            Get
                ' This is one of two TotalNumCardsVoid keys, with Uid.
                Return ResourceManager.GetString("UitTotalNumCardsVoid", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitTransactionCode() As String
            Get
                ' This is the Uit entry for TransactionCode.
                Return ResourceManager.GetString("UitTransactionCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitTransactionID() As String
            Get
                ' This is the Uit entry for TransactionID.
                Return ResourceManager.GetString("UitTransactionID", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' A separate key from UitTransactionID, localized on its own.
        ''' </summary>
        Friend Shared ReadOnly Property UitTransactionIDCredit() As String
            Get
                ' The Credit variant exists only in Uit.
                Return ResourceManager.GetString("UitTransactionIDCredit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitTransAmount() As String
            Get
                ' This is the Uit entry for TransAmount.
                Return ResourceManager.GetString("UitTransAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitTransSeqFlag() As String
            Get
                ' This is the Uit entry for TransSeqFlag.
                Return ResourceManager.GetString("UitTransSeqFlag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitTroutD() As String
            Get
                ' This is the Uit entry for TroutD.
                Return ResourceManager.GetString("UitTroutD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitUser() As String
            Get
                ' This is a plain User key, unlike Uid's User1 and User2.
                Return ResourceManager.GetString("UitUser", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitVatAmount() As String
            Get
                ' This is the Uit entry for VatAmount.
                Return ResourceManager.GetString("UitVatAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitVatInvoiceRef() As String
            Get
                ' This is the Uit entry for VatInvoiceRef.
                Return ResourceManager.GetString("UitVatInvoiceRef", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitVatRate() As String
            Get
                ' This is the Uit entry for VatRate.
                Return ResourceManager.GetString("UitVatRate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UitXID() As String
            Get
                ' This is the last key in the class.
                Return ResourceManager.GetString("UitXID", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
