/*
 * Declares the .NET view of a COM control: two code enums, a dual interface of properties and
 * methods, a dispatch interface of two argument-less notifications, and a class that binds them.
 * Adding a handler makes __OCXDevice_EventProvider find the object's connection point once,
 * through Init, wrap the handler in a new __OCXDevice_SinkHelper, Advise it, and keep it with its
 * cookie in a list. The COM side then calls Error or CardSwipe on every advised sink, and each
 * sink forwards the call to its delegate if one is set. Removing a handler unadvises one matching
 * sink, and removing the last sink releases the connection point so the next add starts over.
 */
#pragma warning disable 1591

namespace Device
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Event sink handed to the connection point, one instance per added handler.
    /// ClassInterfaceType.None exposes only __OCXDevice to COM, and the FHidden flag keeps the type
    /// out of type-library browsing. The constructor is internal, so only code in this assembly,
    /// such as the event provider, creates sinks.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __OCXDevice_SinkHelper : __OCXDevice
    {
        
        /// <summary>
        /// Set by add_Error and null on sinks made for CardSwipe; remove_Error relies on that null
        /// to skip those sinks.
        /// </summary>
        public __OCXDevice_ErrorEventHandler m_ErrorDelegate;
        
        /// <summary>
        /// Set by add_CardSwipe and null on sinks made for Error, so the provider sets exactly one
        /// of the two delegate fields on any sink it creates.
        /// </summary>
        public __OCXDevice_CardSwipeEventHandler m_CardSwipeDelegate;
        
        /// <summary>
        /// Cookie returned by IConnectionPoint.Advise for this sink. The remove methods pass it to
        /// Unadvise, so it must stay unchanged while the sink is advised.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Called by the COM object through DispId 1. Each sink is advised for the whole interface,
        /// so a sink made for CardSwipe receives this call too, and the null check makes it a no-op
        /// there.
        /// </summary>
        public void Error()
        {
            // Also covers the short window in add_Error between Advise and the delegate
            // assignment: a notification arriving then finds the field still null and is dropped.
            if ((this.m_ErrorDelegate != null))
            {
                this.m_ErrorDelegate();
            }
        }
        
        /// <summary>
        /// Called through DispId 2 and mirrors Error, so a sink made for Error ignores this call
        /// because its m_CardSwipeDelegate is null.
        /// </summary>
        public void CardSwipe()
        {
            if ((this.m_CardSwipeDelegate != null))
            {
                this.m_CardSwipeDelegate();
            }
        }
        
        /// <summary>
        /// Starts with cookie 0 and no delegates; the provider fills in the cookie and one delegate
        /// after Advise returns.
        /// </summary>
        internal __OCXDevice_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ErrorDelegate = null;
            this.m_CardSwipeDelegate = null;
        }
    }
    
    /// <summary>
    /// Model codes for the Device property. Values cross to COM as their integers 0 to 5, not by
    /// name, so renumbering an entry changes what the control receives.
    /// </summary>
    [Guid("CCC60381-0E10-46EE-AD10-F5552585BFFC")]
    public enum DeviceType
    {
        
        ppdIxdara_101 = 0,
        
        ppdIVICheckMate_2100 = 1,
        
        ppdIxdara_2000 = 2,
        
        ppdIxdara_Everest = 3,
        
        ppdIxdara_SC5000 = 4,
        
        ppdIxdaRa_3730 = 5,
    }
    
    /// <summary>
    /// Takes no arguments and returns nothing, matching __OCXDevice.CardSwipe and the sink's
    /// CardSwipe method. ComVisible(false) keeps it out of COM exports.
    /// </summary>
    [ComVisible(false)]
    public delegate void __OCXDevice_CardSwipeEventHandler();
    
    /// <summary>
    /// Imported coclass whose members are all extern with no managed body, so property access and
    /// method calls go through COM interop to the object whose class ID is the Guid above.
    /// ComSourceInterfaces names __OCXDevice, double-null-terminated, as the event source. Each
    /// property's getter and setter carry the same DispId as the property itself, and strings
    /// marshal as BSTR.
    /// </summary>
    [Guid("CBDBFFC9-9C74-455B-B991-56E68B92D97E")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("Device.__OCXDevice\0\0")]
    [TypeLibType(((short)(32)))]
    [ComImport()]
    public class OCXDeviceClass : _OCXDevice, OCXDevice, __OCXDevice_Event
    {
        
        // Properties
        [DispId(0x6803000d)]
        public virtual extern string Port
        {
            [DispId(0x6803000d)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // The setter passes its value In only, as a BSTR; nothing is copied back from the
            // control on a set.
            [DispId(0x6803000d)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// Baud, Parity and DataBits are strings as well, so numeric settings are written as text,
        /// for example "9600" rather than 9600.
        /// </summary>
        [DispId(0x6803000c)]
        public virtual extern string Baud
        {
            [DispId(0x6803000c)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x6803000c)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// Enum-typed, so the DeviceType value marshals as its underlying int with no BSTR
        /// conversion.
        /// </summary>
        [DispId(0x6803000b)]
        public virtual extern DeviceType Device
        {
            [DispId(0x6803000b)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x6803000b)]
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x6803000a)]
        public virtual extern string Parity
        {
            [DispId(0x6803000a)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x6803000a)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x68030009)]
        public virtual extern string DataBits
        {
            [DispId(0x68030009)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030009)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x68030008)]
        public virtual extern string DisplayString
        {
            [DispId(0x68030008)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030008)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x68030007)]
        public virtual extern string Card
        {
            [DispId(0x68030007)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030007)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x68030006)]
        public virtual extern string Amount
        {
            [DispId(0x68030006)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030006)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// Takes a PinPadManagement value, sent as its integer 0 or 1.
        /// </summary>
        [DispId(0x68030005)]
        public virtual extern PinPadManagement EncryptMethod
        {
            [DispId(0x68030005)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030005)]
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x68030004)]
        public virtual extern string WorkingKey
        {
            [DispId(0x68030004)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030004)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// MasterKey is a 16-bit short, unlike WorkingKey above, which is a string.
        /// </summary>
        [DispId(0x68030003)]
        public virtual extern short MasterKey
        {
            [DispId(0x68030003)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030003)]
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// A bool in a COM interop signature marshals by default as VARIANT_BOOL.
        /// </summary>
        [DispId(0x68030002)]
        public virtual extern bool Demo
        {
            [DispId(0x68030002)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030002)]
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// A plain 32-bit int; nothing in this code sets a unit or range, so any int is passed
        /// through.
        /// </summary>
        [DispId(0x68030001)]
        public virtual extern int TimeOut
        {
            [DispId(0x68030001)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030001)]
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        /// <summary>
        /// Property DispIds run down from 0x6803000d for Port to 0x68030000 here, one per property,
        /// and each must match the control's own ID for dispatch calls to reach the right member.
        /// </summary>
        [DispId(0x68030000)]
        public virtual extern string DefaultMessage
        {
            [DispId(0x68030000)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030000)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        // Events
        public virtual extern event __OCXDevice_ErrorEventHandler Error;
        /// <summary>
        /// Both events use the argument-less delegate types that the sink helper stores and
        /// invokes.
        /// </summary>
        public virtual extern event __OCXDevice_CardSwipeEventHandler CardSwipe;
        // Methods
        [DispId(0x60030018)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object About();
        /// <summary>
        /// Because the default is true, a C# caller writing Initialize() passes true; false has to
        /// be passed explicitly.
        /// </summary>
        [DispId(0x60030019)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool Initialize([In] bool blnCheckPort = true);
        /// <summary>
        /// Method DispIds run upward from 0x60030018 for About, one per method in declaration
        /// order.
        /// </summary>
        [DispId(0x6003001a)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string GetPin();
        /// <summary>
        /// Cancel, Clear, RefreshDisplay and GetCardSwipe all return a bool marshalled from
        /// VARIANT_BOOL.
        /// </summary>
        [DispId(0x6003001b)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool Cancel();
        [DispId(0x6003001c)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool Clear();
        [DispId(0x6003001d)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool RefreshDisplay();
        [DispId(0x6003001e)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool GetCardSwipe();
        /// <summary>
        /// strprint is passed by ref and marked In and Out, so the string goes to the control as a
        /// BSTR and whatever the control leaves in it is copied back into the caller's variable.
        /// This happens alongside the separate string return value.
        /// </summary>
        [DispId(0x6003001f)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string PrintReceipt([In] [MarshalAs(UnmanagedType.BStr)] [Out] ref string strprint);
        [DispId(0x60030020)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string GetKeySerialNumber();
        /// <summary>
        /// Returns a plain int, while GetErrorDesc below returns text as a BSTR.
        /// </summary>
        [DispId(0x60030021)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int GetErrorCode();
        [DispId(0x60030022)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string GetErrorDesc();
        [DispId(0x60030023)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string GetCard();
        [DispId(0x60030024)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string GetMember();
        [DispId(0x60030025)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string GetExpDate();
        [DispId(0x60030026)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string GetTrack1();
        [DispId(0x60030027)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string GetTrack2();
        [DispId(0x60030028)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string GetTrack3();
        /// <summary>
        /// StartMSR, EnablePin, ShutdownApp and About return object marshalled as a VARIANT
        /// (UnmanagedType.Struct), so the caller receives whatever boxed value, or null, the
        /// control puts in it.
        /// </summary>
        [DispId(0x60030029)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object StartMSR();
        [DispId(0x6003002a)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object EnablePin();
        [DispId(0x6003002b)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object ShutdownApp();
    }
    
    /// <summary>
    /// Codes for the EncryptMethod property; only 0 and 1 are declared.
    /// </summary>
    [Guid("2FF4F201-3C23-4824-81F6-360C9481D3F0")]
    public enum PinPadManagement
    {
        
        ppmMasterSession = 0,
        
        ppmDUKPT = 1,
    }
    
    /// <summary>
    /// There is no InterfaceType attribute, so the runtime treats this interface as dual and calls
    /// can go through vtable slots, which follow declaration order. Moving, adding or removing a
    /// member here shifts every later slot, so the order must match the type library exactly.
    /// </summary>
    [TypeLibType(((short)(4304)))]
    [Guid("E2376746-E2B3-4FA7-846A-F06F047F65A9")]
    [ComImport()]
    public interface _OCXDevice
    {
        
        // Properties
        [DispId(0x6803000d)]
        string Port
        {
            [DispId(0x6803000d)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x6803000d)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x6803000c)]
        string Baud
        {
            [DispId(0x6803000c)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x6803000c)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x6803000b)]
        DeviceType Device
        {
            [DispId(0x6803000b)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x6803000b)]
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x6803000a)]
        string Parity
        {
            [DispId(0x6803000a)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x6803000a)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x68030009)]
        string DataBits
        {
            [DispId(0x68030009)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030009)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x68030008)]
        string DisplayString
        {
            [DispId(0x68030008)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030008)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x68030007)]
        string Card
        {
            [DispId(0x68030007)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030007)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x68030006)]
        string Amount
        {
            [DispId(0x68030006)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030006)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x68030005)]
        PinPadManagement EncryptMethod
        {
            [DispId(0x68030005)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030005)]
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x68030004)]
        string WorkingKey
        {
            [DispId(0x68030004)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030004)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x68030003)]
        short MasterKey
        {
            [DispId(0x68030003)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030003)]
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x68030002)]
        bool Demo
        {
            [DispId(0x68030002)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030002)]
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x68030001)]
        int TimeOut
        {
            [DispId(0x68030001)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030001)]
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(0x68030000)]
        string DefaultMessage
        {
            [DispId(0x68030000)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(0x68030000)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        // Methods
        [DispId(0x60030018)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object About();
        /// <summary>
        /// Same optional default of true as on the class, so callers going through this interface
        /// also get true when they omit the argument.
        /// </summary>
        [DispId(0x60030019)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool Initialize([In] bool blnCheckPort = true);
        [DispId(0x6003001a)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string GetPin();
        [DispId(0x6003001b)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool Cancel();
        [DispId(0x6003001c)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool Clear();
        [DispId(0x6003001d)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool RefreshDisplay();
        [DispId(0x6003001e)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetCardSwipe();
        /// <summary>
        /// Carries the same in-out ref BSTR attributes as the class version, so both paths marshal
        /// the string the same way.
        /// </summary>
        [DispId(0x6003001f)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string PrintReceipt([In] [MarshalAs(UnmanagedType.BStr)] [Out] ref string strprint);
        [DispId(0x60030020)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string GetKeySerialNumber();
        [DispId(0x60030021)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetErrorCode();
        [DispId(0x60030022)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string GetErrorDesc();
        [DispId(0x60030023)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string GetCard();
        [DispId(0x60030024)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string GetMember();
        [DispId(0x60030025)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string GetExpDate();
        [DispId(0x60030026)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string GetTrack1();
        [DispId(0x60030027)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string GetTrack2();
        [DispId(0x60030028)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string GetTrack3();
        [DispId(0x60030029)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object StartMSR();
        [DispId(0x6003002a)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object EnablePin();
        /// <summary>
        /// Last slot of the interface; a new member would have to go after it so that existing
        /// slots keep their positions.
        /// </summary>
        [DispId(0x6003002b)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object ShutdownApp();
    }
    
    /// <summary>
    /// Pure IDispatch interface: the COM object calls these methods by DispId 1 and 2, not by
    /// vtable slot, so the DispIds matter here and the order does not. Every sink implements this
    /// interface and is advised on it.
    /// </summary>
    [TypeLibType(((short)(4240)))]
    [Guid("380D5209-4352-4180-9CF4-7693C12A948E")]
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __OCXDevice
    {
        /// <summary>
        /// PreserveSig disables HRESULT-to-exception translation for this call; it has no
        /// parameters and no return value.
        /// </summary>
        [DispId(1)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Error();
        [DispId(2)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CardSwipe();
    }

    /// <summary>
    /// Same shape as the CardSwipe delegate: no arguments, nothing returned, and kept out of COM
    /// exports.
    /// </summary>
    [ComVisible(false)]
    public delegate void __OCXDevice_ErrorEventHandler();

    internal sealed partial class __OCXDevice_EventProvider : __OCXDevice_Event, System.IDisposable
    {
        /// <summary>
        /// Set once by the constructor and used only by Init to look up the connection point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds the currently advised sinks in the order they were added. It is null before the
        /// first add and again after the last removal; the remove methods test it for null, and the
        /// add methods rely on Init having created it.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Doubles as the initialised flag: null means Init must run before the next Advise.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Called only from an add method, under the lock, when m_ConnectionPoint is null. It
        /// always creates a fresh list and replaces any previous one.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp;
            // Interface ID passed to FindConnectionPoint, given as the 16 bytes of the Guid
            // constructor.
            System.Guid g_IID = new System.Guid(new byte[] {
                                                    (byte)9,
                                                    (byte)82,
                                                    (byte)13,
                                                    (byte)56,
                                                    (byte)82,
                                                    (byte)67,
                                                    (byte)128,
                                                    (byte)65,
                                                    (byte)156,
                                                    (byte)244,
                                                    (byte)118,
                                                    (byte)147,
                                                    (byte)193,
                                                    (byte)42,
                                                    (byte)148,
                                                    (byte)142});
            // If the container has no connection point for that IID, this call throws and
            // m_ConnectionPoint stays null, so a later add runs Init again.
            m_ConnectionPointContainer.FindConnectionPoint(ref g_IID, out tmp);
            m_ConnectionPoint = (System.Runtime.InteropServices.ComTypes.IConnectionPoint)tmp;
            // Created after the lookup, so a failed lookup never leaves a list without a
            // connection point.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Each call advises a new sink, even for a handler already added. Adding the same handler
        /// twice advises two sinks, so the handler runs twice per Error and needs two removals.
        /// </summary>
        public void add_Error(__OCXDevice_ErrorEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                // The ref lockTaken overload records whether the lock was really acquired, so the
                // finally block exits only a lock this call holds.
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                // A fresh sink per call gives each handler its own cookie, so each can be
                // unadvised on its own.
                __OCXDevice_SinkHelper tmp_EventSink = new __OCXDevice_SinkHelper();
                int cookie;
                // Advise runs before the list Add, so if it throws, nothing is recorded for a sink
                // that never got a cookie.
                m_ConnectionPoint.Advise(tmp_EventSink, out cookie);
                tmp_EventSink.m_dwCookie = cookie;
                // Only the Error field is set; m_CardSwipeDelegate stays null, which makes
                // remove_CardSwipe pass over this sink.
                tmp_EventSink.m_ErrorDelegate = handler;
                m_aEventSinkHelpers.Add(tmp_EventSink);
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes at most one sink: the first in list order whose Error delegate equals handler. A
        /// handler never added, or a null handler, matches nothing and the call does nothing.
        /// </summary>
        public void remove_Error(__OCXDevice_ErrorEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                // The list is null when nothing is advised, so a removal before any add is a
                // no-op.
                if ((m_aEventSinkHelpers != null))
                {
                    int i;
                    // Read once before the loop; the break after a removal keeps this stale count
                    // from being used on the shortened list.
                    int cnt = m_aEventSinkHelpers.Count;
                    for (i = 0; (i < cnt); i = (i + 1))
                    {
                        __OCXDevice_SinkHelper helper = ((__OCXDevice_SinkHelper)(m_aEventSinkHelpers[i]));
                        // Delegate Equals compares target and method, so a new delegate wrapping
                        // the same method of the same object matches the one that was added.
                        if (((helper.m_ErrorDelegate != null)
                                    && (helper.m_ErrorDelegate.Equals(handler) == true)))
                        {
                            // The sink leaves the list before Unadvise is called, so if Unadvise
                            // throws, the provider has already forgotten it.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // The cookie saved in add_Error tells the connection point which
                            // advise to drop.
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // cnt was read before the removal, so 1 here means the list is now
                            // empty. The connection point is then released (when it is a COM
                            // object: a managed one, as the stand-in's under Mono, has no COM
                            // reference to release) and both fields are reset, so the next add
                            // call runs Init again.
                            if ((cnt <= 1))
                            {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint))
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                // Clearing both fields returns the provider to its freshly
                                // constructed state, keeping only the container.
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Stops after the first match, so each duplicate of the same handler
                            // needs its own call.
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same steps as add_Error, but the handler goes into m_CardSwipeDelegate, so this sink
        /// forwards only CardSwipe.
        /// </summary>
        public void add_CardSwipe(__OCXDevice_CardSwipeEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                __OCXDevice_SinkHelper tmp_EventSink = new __OCXDevice_SinkHelper();
                int cookie;
                m_ConnectionPoint.Advise(tmp_EventSink, out cookie);
                tmp_EventSink.m_dwCookie = cookie;
                tmp_EventSink.m_CardSwipeDelegate = handler;
                m_aEventSinkHelpers.Add(tmp_EventSink);
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Mirrors remove_Error but matches on m_CardSwipeDelegate; sinks made for Error have that
        /// field null and are passed over.
        /// </summary>
        public void remove_CardSwipe(__OCXDevice_CardSwipeEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if ((m_aEventSinkHelpers != null))
                {
                    int i;
                    int cnt = m_aEventSinkHelpers.Count;
                    for (i = 0; (i < cnt); i = (i + 1))
                    {
                        __OCXDevice_SinkHelper helper = ((__OCXDevice_SinkHelper)(m_aEventSinkHelpers[i]));
                        if (((helper.m_CardSwipeDelegate != null)
                                    && (helper.m_CardSwipeDelegate.Equals(handler) == true)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Example: after add_Error(h1) and add_CardSwipe(h2) the list holds
                            // two sinks. remove_CardSwipe(h2) sees cnt 2, removes index 1 and
                            // keeps the connection point; a later remove_Error(h1) sees cnt 1 and
                            // tears it down.
                            if ((cnt <= 1))
                            {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint))
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Only stores the container, so nothing is connected until the first add. The cast throws
        /// InvalidCastException here if container does not implement IConnectionPointContainer.
        /// </summary>
        public __OCXDevice_EventProvider(object container)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }

        /// <summary>
        ///    <para>
        ///       Releases all resources used by an instance of the <see cref='Device.__OCXDevice_EventProvider'/> class.
        ///    </para>
        /// </summary>
        public void Dispose()
        {
            // object.Finalize is protected, so the lookup needs NonPublic together with Instance.
            System.Reflection.MethodInfo finalizeMethod = typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance);
            // Invoking a virtual method through reflection dispatches to the instance's most
            // derived Finalize.
            finalizeMethod.Invoke(this, null);
            // Stops the garbage collector from finalizing the instance again after this explicit
            // run.
            System.GC.SuppressFinalize(this);
        }
    }
}
#pragma warning restore 1591
