// Stand-in for POS for .NET (Microsoft.PointOfService): a plain receipt printer, cash drawer and
// line display with only the members the POS (001) calls. They print and act into a journal file
// (Journal.cs), so that what the POS prints, opens and shows can be read after a job.
namespace Microsoft.PointOfService
{
    using System;

    public static class DeviceType
    {
        public const string PosPrinter = "PosPrinter";
    }

    /// <summary>A device found under a type and a logical name.</summary>
    public class DeviceInfo
    {
        internal DeviceInfo(string type, string logicalName)
        {
            Type = type;
            LogicalName = logicalName;
        }

        public string Type { get; }
        public string LogicalName { get; }
    }

    /// <summary>Finds the stand-in devices: one of each type, under any logical name.</summary>
    public class PosExplorer
    {
        public DeviceInfo GetDevice(string type, string logicalName)
        {
            switch (type)
            {
                case "PosPrinter":
                case "CashDrawer":
                case "LineDisplay":
                    return new DeviceInfo(type, logicalName);
                default:
                    return null;
            }
        }

        public PosCommon CreateInstance(DeviceInfo device)
        {
            if (device == null)
                throw new PosControlException("No device to create.");
            switch (device.Type)
            {
                case "PosPrinter": return new PosPrinter(device.LogicalName);
                case "CashDrawer": return new CashDrawer(device.LogicalName);
                default: return new LineDisplay(device.LogicalName);
            }
        }
    }

    public class PosControlException : Exception
    {
        public PosControlException(string message) : base(message) { }
    }

    /// <summary>
    /// What every device shares: it is opened, claimed, then enabled, and released and closed in
    /// the reverse order; a device works only while it is enabled.
    /// </summary>
    public abstract class PosCommon
    {
        private bool opened, claimed, enabled;

        protected PosCommon(string logicalName)
        {
            LogicalName = logicalName;
        }

        internal string LogicalName { get; }

        public void Open()
        {
            if (opened)
                throw new PosControlException(LogicalName + " is already open.");
            opened = true;
        }

        public void Claim(int timeout)
        {
            if (!opened)
                throw new PosControlException(LogicalName + " is not open.");
            claimed = true;
        }

        public bool DeviceEnabled
        {
            get { return enabled; }
            set
            {
                if (value && !claimed)
                    throw new PosControlException(LogicalName + " is not claimed.");
                enabled = value;
            }
        }

        public void Release()
        {
            if (!claimed)
                throw new PosControlException(LogicalName + " is not claimed.");
            enabled = false;
            claimed = false;
        }

        public void Close()
        {
            enabled = false;
            claimed = false;
            opened = false;
        }

        protected void CheckEnabled()
        {
            if (!enabled)
                throw new PosControlException(LogicalName + " is not enabled.");
        }
    }
}
