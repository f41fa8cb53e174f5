// Stand-in for the card-swipe/PIN-pad control (OCX, ProgId "Device.OCXDevice") that 002's
// Interop.Device wraps: a plain managed class, since there is no COM here. Port names the file or
// device the card reader sends its swipes to (one swipe a line, e.g. /dev/stdin); a swipe's tracks
// are parsed by 004's Util.TrackParser and CardSwipe is raised to the sinks advised on its
// connection point, or Error with a code and text (GetErrorCode / GetErrorDesc).
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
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
        public const int ERR_PORT = 1, ERR_READ = 2, ERR_NO_SWIPE = 3;

        private readonly Dictionary<int, __OCXDevice> sinks = new Dictionary<int, __OCXDevice>();
        private int nextCookie = 1;
        private TextReader port;
        private TrackParser tracks;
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

        /// <summary>Reads the next swipe from Port and raises CardSwipe, or Error.</summary>
        public bool GetCardSwipe()
        {
            string line;
            try
            {
                if (port == null)
                    port = new StreamReader(File.Open(Port, FileMode.Open, FileAccess.Read, FileShare.ReadWrite));
                line = port.ReadLine();
            }
            catch (Exception ex)
            {
                return RaiseError(ERR_PORT, "Port " + Port + ": " + ex.Message);
            }
            if (string.IsNullOrEmpty(line))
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
            return true;
        }

        public bool RefreshDisplay() { return true; }

        // A reader with no PIN pad or printer: these report that they are not there.
        public string GetPin() { throw new NotSupportedException("No PIN pad on this reader"); }
        public object EnablePin() { throw new NotSupportedException("No PIN pad on this reader"); }
        public string GetKeySerialNumber() { throw new NotSupportedException("No PIN pad on this reader"); }
        public string PrintReceipt(ref string strprint) { throw new NotSupportedException("No printer on this reader"); }

        public object ShutdownApp()
        {
            if (port != null) port.Dispose();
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
