// Example of 002 (Interop.Device): creates the OCX by its ProgId, listens to its Error and CardSwipe
// events through 002's event provider, initializes it and reads one swipe.
// Usage: DeviceExample [port]   (port: the file or device the reader's swipes come from; default
// /dev/stdin, e.g.  echo '%B4111111111111111^DOE/JOHN^2512101?;4111111111111111=2512101?' | mono DeviceExample.exe)
using System;
using System.IO;
using System.Reflection;
using System.Runtime.InteropServices;
using Device;

namespace DeviceExample
{
    public static class Program
    {
        public static int Main(string[] args)
        {
            return Run(args.Length > 0 ? args[0] : "/dev/stdin", Console.Out);
        }

        public static int Run(string port, TextWriter output)
        {
            var ocx = (_OCXDevice)CreateByProgId("Device.OCXDevice");
            // For a COM object the runtime hands event adds to the provider that __OCXDevice_Event
            // names, made on the object as its connection point container; here that is done by hand.
            var cei = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(__OCXDevice_Event), typeof(ComEventInterfaceAttribute));
            var events = (__OCXDevice_Event)Activator.CreateInstance(cei.EventProvider, ocx);
            events.Error += () => output.WriteLine("Error {0}: {1}", ocx.GetErrorCode(), ocx.GetErrorDesc());
            events.CardSwipe += () => output.WriteLine("Card: {0}\nName: {1}\nExpiry: {2}", ocx.GetCard(), ocx.GetMember(), ocx.GetExpDate());
            ocx.Port = port;
            bool ok = ocx.Initialize(true) && ocx.GetCardSwipe();
            ocx.ShutdownApp();
            return ok ? 0 : 1;
        }

        /// <summary>
        /// Mono has no unmanaged activation (Type.GetTypeFromProgID throws), so the ProgId is looked
        /// up as regasm registers it: the class carrying it in an assembly beside this program.
        /// </summary>
        public static object CreateByProgId(string progId)
        {
            foreach (string file in Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.dll"))
            {
                try
                {
                    foreach (Type t in Assembly.LoadFrom(file).GetTypes())
                    {
                        var id = (ProgIdAttribute)Attribute.GetCustomAttribute(t, typeof(ProgIdAttribute));
                        if (id != null && id.Value == progId)
                            return Activator.CreateInstance(t);
                    }
                }
                catch (Exception)
                {
                }
            }
            throw new COMException("Class not registered: " + progId, unchecked((int)0x80040154));
        }
    }
}
