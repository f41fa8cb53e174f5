// Stand-in for the card-swipe/PIN-pad control (OCX, ProgId "Device.OCXDevice") that 002's
// Interop.Device wraps: a plain managed class, since there is no COM here. Port names the file or
// device the card reader sends its swipes and the PINs keyed on its pad to (one swipe or PIN a line,
// e.g. /dev/stdin); a swipe's tracks are parsed by 004's Util.TrackParser and CardSwipe is raised to
// the sinks advised on its connection point, or Error with a code and text (GetErrorCode /
// GetErrorDesc). Its printer writes each receipt to a file beside that input; its key serial number
// is the setting OCXDEVICE_KSN (environment).
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Text.RegularExpressions;
using Device;
using Ixdara.PAYwarePC.Util;

namespace DeviceStub
{
    [ProgId("Device.OCXDevice")]
    [Guid("cbdbffc9-9c74-455b-b991-56e68b92d97e")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces(typeof(__OCXDevice))]
    public class OCXDevice : _OCXDevice, IConnectionPointContainer, IConnectionPoint
    {
        public const int ERR_PORT = 1, ERR_READ = 2, ERR_NO_SWIPE = 3, ERR_PIN = 4, ERR_PRINT = 5;

        private readonly Dictionary<int, __OCXDevice> sinks = new Dictionary<int, __OCXDevice>();
        private int nextCookie = 1;
        private TextReader port;
        private TrackParser tracks;
        private string pin;
        private int errorCode;
        private string errorDesc = "";

        public string Port { get; set; }
        public string Baud { get; set; }
        public DeviceType Device { get; set; }
        public string Parity { get; set; }
        public string DataBits { get; set; }
        public string DisplayString { get; set; }
        public string Card { get; set; }
        public string Amount { get; set; }
        public PinPadManagement EncryptMethod { get; set; }
        public string WorkingKey { get; set; }
        public short MasterKey { get; set; }
        public bool Demo { get; set; }
        public int TimeOut { get; set; }
        public string DefaultMessage { get; set; }

        public object About() { return "Device.OCXDevice stand-in (reads swipes from Port)"; }

        public bool Initialize(bool blnCheckPort = true)
        {
            errorCode = 0;
            errorDesc = "";
            if (blnCheckPort && !File.Exists(Port ?? ""))
                return RaiseError(ERR_PORT, "Port " + Port + " not found");
            return true;
        }

        /// <summary>
        /// The next line from Port ("" at its end), or null after raising Error. /dev/stdin is read
        /// through the program's own standard input, which a second open would not share with it: what
        /// the reader leaves unread (e.g. a receipt's text) stays for the program.
        /// </summary>
        private string ReadLine()
        {
            try
            {
                if (port == null)
                    port = Port == "/dev/stdin" ? Console.In : new StreamReader(File.Open(Port, FileMode.Open, FileAccess.Read, FileShare.ReadWrite));
                return port.ReadLine() ?? "";
            }
            catch (Exception ex)
            {
                RaiseError(ERR_PORT, "Port " + Port + ": " + ex.Message);
                return null;
            }
        }

        /// <summary>Reads the next swipe from Port and raises CardSwipe, or Error.</summary>
        public bool GetCardSwipe()
        {
            string line = ReadLine();
            if (line == null)
                return false;
            if (line == "")
                return RaiseError(ERR_NO_SWIPE, "No card swiped");
            var parsed = new TrackParser();
            try
            {
                parsed.ParseTracks(line, "");
            }
            catch (Exception ex)
            {
                return RaiseError(ERR_READ, ex.Message);
            }
            tracks = parsed;
            foreach (__OCXDevice sink in new List<__OCXDevice>(sinks.Values))
                sink.CardSwipe();
            return true;
        }

        public object StartMSR() { return GetCardSwipe(); }

        public string GetCard()
        {
            if (tracks == null) return "";
            return tracks.HasTrack2 ? tracks.Track2Card : tracks.Track1Card;
        }

        public string GetMember() { return tracks == null ? "" : tracks.Track1Cardholder; }

        public string GetExpDate()
        {
            if (tracks == null) return "";
            return tracks.HasTrack2 ? tracks.Track2Expiry : tracks.Track1Expiry;
        }

        public string GetTrack1() { return tracks == null ? "" : tracks.Track1; }
        public string GetTrack2() { return tracks == null ? "" : tracks.Track2; }
        public string GetTrack3() { return ""; }
        public int GetErrorCode() { return errorCode; }
        public string GetErrorDesc() { return errorDesc; }

        public bool Cancel() { return true; }

        public bool Clear()
        {
            tracks = null;
            pin = null;
            return true;
        }

        public bool RefreshDisplay() { return true; }

        /// <summary>Takes the PIN keyed on the pad (the next line from Port, 4 to 12 digits), or raises Error.</summary>
        public object EnablePin()
        {
            string line = ReadLine();
            if (line == null)
                return false;
            if (!Regex.IsMatch(line, "^[0-9]{4,12}$"))
                return RaiseError(ERR_PIN, line == "" ? "No PIN entered" : "A PIN is 4 to 12 digits");
            pin = line;
            return true;
        }

        /// <summary>
        /// The PIN taken by EnablePin (taking one first when none waits), as keyed: the stand-in holds
        /// no keys to encrypt it under.
        /// </summary>
        public string GetPin()
        {
            if (pin == null)
                EnablePin();
            return pin ?? "";
        }

        /// <summary>The key serial number set for this device (OCXDEVICE_KSN); "" when none is set.</summary>
        public string GetKeySerialNumber() { return Environment.GetEnvironmentVariable("OCXDEVICE_KSN") ?? ""; }

        /// <summary>
        /// Prints strprint as one receipt, added to the receipt file beside Port's input (its name with
        /// the extension .receipt; stdin.receipt in the current folder for /dev/stdin). Answers that
        /// file's name, or "" after raising Error.
        /// </summary>
        public string PrintReceipt(ref string strprint)
        {
            if (string.IsNullOrEmpty(strprint))
            {
                RaiseError(ERR_PRINT, "Nothing to print");
                return "";
            }
            string file = Path.ChangeExtension(Port == "/dev/stdin" ? "stdin" : Port, ".receipt");
            try
            {
                File.AppendAllText(file, strprint + "\n");
            }
            catch (Exception ex)
            {
                RaiseError(ERR_PRINT, "Receipt " + file + ": " + ex.Message);
                return "";
            }
            return file;
        }

        public object ShutdownApp()
        {
            if (port != null && port != Console.In) port.Dispose();
            port = null;
            return true;
        }

        private bool RaiseError(int code, string text)
        {
            errorCode = code;
            errorDesc = text;
            foreach (__OCXDevice sink in new List<__OCXDevice>(sinks.Values))
                sink.Error();
            return false;
        }

        // The one connection point: the source interface __OCXDevice.
        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != typeof(__OCXDevice).GUID)
                throw new COMException("No such connection point", unchecked((int)0x80040200));
            ppCP = this;
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotSupportedException(); }
        public void GetConnectionInterface(out Guid pIID) { pIID = typeof(__OCXDevice).GUID; }
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { ppCPC = this; }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            pdwCookie = nextCookie++;
            sinks.Add(pdwCookie, (__OCXDevice)pUnkSink);
        }

        public void Unadvise(int dwCookie) { sinks.Remove(dwCookie); }

        public void EnumConnections(out IEnumConnections ppEnum) { throw new NotSupportedException(); }
    }
}
