#pragma warning disable 1591

namespace Device
{
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The coclass interface: code writes "new OCXDevice()" and gets an OCXDeviceClass, whose
    /// members come from the default interface and whose events come from the source interface.
    /// </summary>
    [Guid("E2376746-E2B3-4FA7-846A-F06F047F65A9")]
    [CoClass(typeof(OCXDeviceClass))]
    [ComImport()]
    public interface OCXDevice : _OCXDevice, __OCXDevice_Event
    {
    }
    
    /// <summary>
    /// The .NET event form of the __OCXDevice source interface. The runtime hands adds and removes
    /// on a COM object to the provider named here, which advises a sink helper per handler.
    /// </summary>
    [ComEventInterface(typeof(__OCXDevice), typeof(__OCXDevice_EventProvider))]
    [TypeLibType(((short)(16)))]
    [ComVisible(false)]
    public interface __OCXDevice_Event
    {
        
        event __OCXDevice_ErrorEventHandler Error;
        
        event __OCXDevice_CardSwipeEventHandler CardSwipe;
    }
    
    /// <summary>
    /// The events of __OCXDevice_Event, each passed to the add and remove methods of the other part.
    /// </summary>
    internal sealed partial class __OCXDevice_EventProvider
    {
        
        event __OCXDevice_ErrorEventHandler __OCXDevice_Event.Error
        {
            add
            {
                this.add_Error(value);
            }
            remove
            {
                this.remove_Error(value);
            }
        }
        
        event __OCXDevice_CardSwipeEventHandler __OCXDevice_Event.CardSwipe
        {
            add
            {
                this.add_CardSwipe(value);
            }
            remove
            {
                this.remove_CardSwipe(value);
            }
        }
    }
}
#pragma warning restore 1591
