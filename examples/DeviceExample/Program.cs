// Example of 002 (Interop.Device): creates the OCX by its ProgId, listens to its Error and CardSwipe
// events through 002's event provider, initializes it, reads one swipe and one PIN entry, prints one
// receipt (its text: the next line of standard input) and removes its handlers.
// Usage: DeviceExample [port]   (port: the file or device the reader's swipes and PINs come from;
// default /dev/stdin, e.g.
//   printf '%s\n' '%B4111111111111111^DOE/JOHN^2512101?;4111111111111111=2512101?' 1234 'Thank you' | mono DeviceExample.exe)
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
            return Run(args.Length > 0 ? args[0] : "/dev/stdin", Console.In, Console.Out);
        }

        public static int Run(string port, TextReader input, TextWriter output)
        {
            var ocx = (_OCXDevice)CreateByProgId("Device.OCXDevice");
            // For a COM object the runtime hands event adds to the provider that __OCXDevice_Event
            // names, made on the object as its connection point container; here that is done by hand.
            var cei = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(__OCXDevice_Event), typeof(ComEventInterfaceAttribute));
            var events = (__OCXDevice_Event)Activator.CreateInstance(cei.EventProvider, ocx);
            __OCXDevice_ErrorEventHandler onError = () => output.WriteLine("Error {0}: {1}", ocx.GetErrorCode(), ocx.GetErrorDesc());
            __OCXDevice_CardSwipeEventHandler onSwipe = () => output.WriteLine("Card: {0}\nName: {1}\nExpiry: {2}", ocx.GetCard(), ocx.GetMember(), ocx.GetExpDate());
            events.Error += onError;
            events.CardSwipe += onSwipe;
            ocx.Port = port;
            bool ok = ocx.Initialize(true) && ocx.GetCardSwipe() && (bool)ocx.EnablePin();
            if (ok)
            {
                output.WriteLine("PIN: {0}\nKey serial number: {1}", ocx.GetPin(), ocx.GetKeySerialNumber());
                string text = input.ReadLine();
                string file = ocx.PrintReceipt(ref text);
                ok = file != "";
                if (ok)
                    output.WriteLine("Receipt written to {0}: {1}", file, text);
            }
            events.CardSwipe -= onSwipe;
            events.Error -= onError;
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
