#pragma warning disable 1591

namespace AxDevice
{
    /// <summary>
    /// DesignTimeVisible lets the designer show the control, and DefaultEvent makes Error the event
    /// a designer double-click wires. ClsidAttribute carries the same class id the constructor
    /// passes, which AxHost uses to identify the COM class.
    /// </summary>
    [System.ComponentModel.DesignTimeVisible(true)]
    [System.ComponentModel.DefaultEvent("Error")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{cbdbffc9-9c74-455b-b991-56e68b92d97e}")]
    public class AxOCXDevice : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// The COM object cast to its dispatch interface. It is null until AttachInterfaces
        /// succeeds. Each member checks it first, so a call made too early, or after a failed cast,
        /// throws InvalidActiveXStateException naming the member and the kind of access instead of
        /// a NullReferenceException.
        /// </summary>
        private Device._OCXDevice ocx;
        /// <summary>
        /// Callback object that COM calls into. The field holds it for as long as the subscription
        /// made in CreateSink lasts.
        /// </summary>
        private AxOCXDeviceEventMulticaster eventMulticaster;
        /// <summary>
        /// Handle for the connection-point subscription, needed by DetachSink to disconnect. It
        /// stays null if CreateSink failed before assigning it.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// AxHost keeps this class id. The COM object is created from it by the base class later,
        /// and AttachInterfaces runs at that point, so ocx is still null when this constructor
        /// returns.
        /// </summary>
        public AxOCXDevice() :
                base("cbdbffc9-9c74-455b-b991-56e68b92d97e")
        {
        }

        /// <summary>
        /// Hidden stops the designer from writing Port into generated initialization code, so it
        /// must be set at run time. DispId matches the dispatch id the COM interface uses for the
        /// property. Every property below follows the same pattern: check ocx, then read or write
        /// straight through.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027085)]
        public virtual string Port
        {
            get
            {
                if ((this.ocx == null))
                {
                    // PropertyGet here, and PropertySet in the setter, tell the caller whether a
                    // read or a write hit the missing object.
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Port", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Port;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Port", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The string goes to the COM object unchanged. No validation happens on this side,
                // so an unusable port value is handled only by the COM object.
                this.ocx.Port = value;
            }
        }

        /// <summary>
        /// Baud, like Parity and DataBits below, is typed as a string. The text form of the setting
        /// is therefore what crosses to the COM object, and nothing converts or range-checks it
        /// here.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027084)]
        public virtual string Baud
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Baud", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Baud;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Baud", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Baud = value;
            }
        }

        /// <summary>
        /// The value is the COM library's DeviceType enum and passes across the interop boundary as
        /// that enum, not as an integer chosen here.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027083)]
        public virtual Device.DeviceType Device
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Device", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Device;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Device", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Device = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027082)]
        public virtual string Parity
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Parity", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Parity;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Parity", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // No value is cached on this side. A later read of Parity returns whatever the COM
                // object holds, which may differ from what was written if the object adjusts it.
                this.ocx.Parity = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027081)]
        public virtual string DataBits
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataBits", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DataBits;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataBits", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DataBits = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027080)]
        public virtual string DisplayString
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DisplayString", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Each read is a fresh call into the COM object, so the text reflects the object's
                // current state rather than the last value set through this wrapper.
                return this.ocx.DisplayString;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DisplayString", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DisplayString = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027079)]
        public virtual string Card
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Card", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The Card property and the GetCard method below reach separate COM members.
                // Nothing in this wrapper ties their values together.
                return this.ocx.Card;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Card", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Card = value;
            }
        }

        /// <summary>
        /// Amount is a string, so any number formatting, such as writing 12.50 as "12.50" or
        /// "1250", is decided by the caller and the COM object, not here.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027078)]
        public virtual string Amount
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Amount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Amount;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Amount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Amount = value;
            }
        }

        /// <summary>
        /// EncryptMethod uses the COM library's PinPadManagement enum, so only values of that enum
        /// type can be assigned.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027077)]
        public virtual Device.PinPadManagement EncryptMethod
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EncryptMethod", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EncryptMethod;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EncryptMethod", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.EncryptMethod = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027076)]
        public virtual string WorkingKey
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WorkingKey", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.WorkingKey;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WorkingKey", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.WorkingKey = value;
            }
        }

        /// <summary>
        /// MasterKey is a 16-bit short, matching the COM property's type. An int value must be cast
        /// before assignment, and values outside -32768 to 32767 do not fit.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027075)]
        public virtual short MasterKey
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MasterKey", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MasterKey;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MasterKey", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MasterKey = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027074)]
        public virtual bool Demo
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Demo", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Demo;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Demo", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Demo = value;
            }
        }

        /// <summary>
        /// TimeOut passes a plain int through untouched. Its unit and valid range are set by the
        /// COM object, not checked here.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027073)]
        public virtual int TimeOut
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TimeOut", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TimeOut;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TimeOut", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TimeOut = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027072)]
        public virtual string DefaultMessage
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DefaultMessage", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DefaultMessage;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DefaultMessage", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DefaultMessage = value;
            }
        }

        /// <summary>
        /// Raised through RaiseOnError when the COM object calls the sink's Error callback.
        /// Handlers receive only a plain EventArgs, so any detail has to come from calls such as
        /// GetErrorCode and GetErrorDesc.
        /// </summary>
        public event System.EventHandler Error;

        /// <summary>
        /// Raised through RaiseOnCardSwipe from the sink's CardSwipe callback. The arguments carry
        /// no card data; that comes from the getters such as GetCard and GetTrack1.
        /// </summary>
        public event System.EventHandler CardSwipe;

        /// <summary>
        /// Same as Initialize(true): the COM method always receives true for blnCheckPort from this
        /// overload.
        /// </summary>
        public virtual bool Initialize()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Initialize", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool returnValue = this.ocx.Initialize(true);
            return returnValue;
        }

        /// <summary>
        /// Passes the caller's flag to the COM Initialize unchanged and returns its bool result as
        /// is.
        /// </summary>
        public virtual bool Initialize(bool blnCheckPort)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Initialize", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool returnValue = this.ocx.Initialize(blnCheckPort);
            return returnValue;
        }

        /// <summary>
        /// Returns the COM object's string result directly. Any failure shows up only in what the
        /// COM object returns or reports, not as a check here.
        /// </summary>
        public virtual string GetPin()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPin", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string returnValue = this.ocx.GetPin();
            return returnValue;
        }

        /// <summary>
        /// The bool result comes straight from the COM Cancel call. No local state is reset, since
        /// this wrapper keeps none beyond ocx and the event link.
        /// </summary>
        public virtual bool Cancel()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Cancel", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool returnValue = this.ocx.Cancel();
            return returnValue;
        }

        public virtual bool Clear()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Clear", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool returnValue = this.ocx.Clear();
            return returnValue;
        }

        public virtual bool RefreshDisplay()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RefreshDisplay", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool returnValue = this.ocx.RefreshDisplay();
            return returnValue;
        }

        /// <summary>
        /// Returns the COM call's bool. The CardSwipe event is a separate route, driven by the COM
        /// object calling the sink.
        /// </summary>
        public virtual bool GetCardSwipe()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCardSwipe", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool returnValue = this.ocx.GetCardSwipe();
            return returnValue;
        }

        /// <summary>
        /// strprint is passed by reference, so the COM object may write a new value into it and the
        /// caller's variable receives that value. The returned string is a separate result.
        /// </summary>
        public virtual string PrintReceipt(ref string strprint)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintReceipt", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string returnValue = this.ocx.PrintReceipt(ref strprint);
            return returnValue;
        }

        public virtual string GetKeySerialNumber()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetKeySerialNumber", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string returnValue = this.ocx.GetKeySerialNumber();
            return returnValue;
        }

        /// <summary>
        /// The integer error code comes from the COM object. Its meaning is defined there, and this
        /// wrapper does not map it to exceptions.
        /// </summary>
        public virtual int GetErrorCode()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetErrorCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int returnValue = this.ocx.GetErrorCode();
            return returnValue;
        }

        public virtual string GetErrorDesc()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetErrorDesc", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string returnValue = this.ocx.GetErrorDesc();
            return returnValue;
        }

        public virtual string GetCard()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCard", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string returnValue = this.ocx.GetCard();
            return returnValue;
        }

        public virtual string GetMember()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMember", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string returnValue = this.ocx.GetMember();
            return returnValue;
        }

        public virtual string GetExpDate()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetExpDate", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string returnValue = this.ocx.GetExpDate();
            return returnValue;
        }

        /// <summary>
        /// GetTrack1, GetTrack2 and GetTrack3 are three separate COM calls. Each returns its own
        /// string, and none depends on the others being called first.
        /// </summary>
        public virtual string GetTrack1()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTrack1", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string returnValue = this.ocx.GetTrack1();
            return returnValue;
        }

        public virtual string GetTrack2()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTrack2", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string returnValue = this.ocx.GetTrack2();
            return returnValue;
        }

        public virtual string GetTrack3()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTrack3", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string returnValue = this.ocx.GetTrack3();
            return returnValue;
        }

        /// <summary>
        /// The COM member returns a variant, surfaced as object. Callers must check its runtime
        /// type, and it may be null.
        /// </summary>
        public virtual object StartMSR()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StartMSR", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            object returnValue = this.ocx.StartMSR();
            return returnValue;
        }

        public virtual object EnablePin()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EnablePin", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            object returnValue = this.ocx.EnablePin();
            return returnValue;
        }

        public virtual object ShutdownApp()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShutdownApp", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            object returnValue = this.ocx.ShutdownApp();
            return returnValue;
        }

        /// <summary>
        /// Like StartMSR, EnablePin and ShutdownApp, this returns the COM variant result as object
        /// without interpreting it.
        /// </summary>
        public virtual object About()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("About", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            object returnValue = this.ocx.About();
            return returnValue;
        }

        /// <summary>
        /// AxHost calls this when events should be hooked up, and it relies on ocx already being
        /// set by AttachInterfaces. ConnectionPointCookie finds the __OCXDevice connection point on
        /// ocx and subscribes the multicaster to it. Any exception, including one from a null ocx,
        /// is discarded. The control then still loads, but Error and CardSwipe never fire.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster is built first because the cookie subscribes that object. It
                // gets this control as parent so its callbacks can raise this control's events.
                this.eventMulticaster = new AxOCXDeviceEventMulticaster(this);
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(Device.__OCXDevice));
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Disconnect ends the subscription so the COM object stops calling the multicaster. If
        /// CreateSink never stored a cookie, the call on the null field throws and the catch
        /// discards it, letting teardown continue.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this after creating the COM object. GetOcx returns that object, and the
        /// cast selects the _OCXDevice interface used by every member. If the cast throws, the
        /// exception is dropped and ocx stays null, so each later member call throws
        /// InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = ((Device._OCXDevice)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Internal, so the multicaster in this assembly can reach it. When no handler is
        /// subscribed, Error is null and the call does nothing.
        /// </summary>
        internal void RaiseOnError(object sender, System.EventArgs e)
        {
            if ((this.Error != null))
            {
                this.Error(sender, e);
            }
        }

        /// <summary>
        /// Same pattern as RaiseOnError: with no CardSwipe subscribers the callback is ignored, and
        /// otherwise every subscribed handler runs with the given sender.
        /// </summary>
        internal void RaiseOnCardSwipe(object sender, System.EventArgs e)
        {
            if ((this.CardSwipe != null))
            {
                this.CardSwipe(sender, e);
            }
        }
    }

    /// <summary>
    /// ClassInterfaceType.None stops COM from getting an automatically generated class interface.
    /// COM sees only the implemented __OCXDevice interface, which is the one the connection point
    /// in CreateSink expects.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxOCXDeviceEventMulticaster : Device.__OCXDevice
    {
        /// <summary>
        /// The control whose events this sink raises. It is set once in the constructor and never
        /// replaced.
        /// </summary>
        private AxOCXDevice parent;

        public AxOCXDeviceEventMulticaster(AxOCXDevice parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Called by the COM object through __OCXDevice. The sender reported is the parent control,
        /// not this sink or the COM object, so handlers see the AxOCXDevice they subscribed to.
        /// </summary>
        public virtual void Error()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnError(this.parent, e);
        }

        /// <summary>
        /// Mirrors Error: a new empty EventArgs is created per callback and handed to the parent's
        /// RaiseOnCardSwipe with the parent as sender.
        /// </summary>
        public virtual void CardSwipe()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnCardSwipe(this.parent, e);
        }
    }
}
#pragma warning restore 1591
