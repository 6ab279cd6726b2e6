// Stands in for POS for .NET's PosExplorer (Microsoft.PointOfService), which finds the shop's OPOS
// devices through Windows: here the till has one receipt printer, one cash drawer and one line
// display, and each device made is one of the stand-ins of this library.
using System;
using System.Collections;
using System.Collections.Generic;

namespace Microsoft.PointOfService
{
    /// <summary>A device found: its type ("PosPrinter", "CashDrawer", "LineDisplay") and name.</summary>
    public class DeviceInfo
    {
        public DeviceInfo(string type, string serviceObjectName)
        {
            Type = type;
            ServiceObjectName = serviceObjectName;
        }

        public string Type { get; private set; }
        public string ServiceObjectName { get; private set; }
        public string Description { get { return ServiceObjectName; } }
    }

    /// <summary>The devices of one type.</summary>
    public class DeviceCollection : IEnumerable
    {
        readonly List<DeviceInfo> items = new List<DeviceInfo>();

        internal void Add(DeviceInfo info) { items.Add(info); }
        public int Count { get { return items.Count; } }
        public DeviceInfo this[int index] { get { return items[index]; } }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
    }

    public class PosExplorer
    {
        static readonly string[] Types = { "PosPrinter", "CashDrawer", "LineDisplay" };

        /// <summary>The devices of the type: one stand-in of each kind the till uses, none of another.</summary>
        public DeviceCollection GetDevices(string type)
        {
            DeviceCollection devices = new DeviceCollection();
            foreach (string t in Types)
                if (string.Equals(t, type, StringComparison.OrdinalIgnoreCase))
                    devices.Add(new DeviceInfo(t, t + " (stand-in)"));
            return devices;
        }

        /// <summary>A new instance of the device found.</summary>
        public PosCommon CreateInstance(DeviceInfo device)
        {
            switch (device.Type)
            {
                case "PosPrinter": return new PosPrinter(device);
                case "CashDrawer": return new CashDrawer(device);
                case "LineDisplay": return new LineDisplay(device);
            }
            throw new PosControlException("Unknown device type " + device.Type, ErrorCode.NoService);
        }
    }

    public enum ErrorCode { Success = 0, Closed = 101, Claimed = 102, NoService = 104, Disabled = 105, Illegal = 106 }

    public class PosException : Exception
    {
        public PosException(string message) : base(message) { }
    }

    public class PosControlException : PosException
    {
        public PosControlException(string message, ErrorCode errorCode) : base(message) { ErrorCode = errorCode; }
        public ErrorCode ErrorCode { get; private set; }
    }

    /// <summary>
    /// What the OPOS devices share: a device is opened, claimed for this program, enabled, and used
    /// only then; afterwards disabled, released and closed.
    /// </summary>
    public abstract class PosCommon
    {
        protected PosCommon(DeviceInfo info) { DeviceInfo = info; }

        public DeviceInfo DeviceInfo { get; private set; }
        public bool IsOpen { get; private set; }
        public bool Claimed { get; private set; }
        bool enabled;

        public bool DeviceEnabled
        {
            get { return enabled; }
            set
            {
                if (value && !Claimed) throw new PosControlException("The device is not claimed.", ErrorCode.Claimed);
                enabled = value;
            }
        }

        public void Open() { IsOpen = true; }

        public void Claim(int timeout)
        {
            if (!IsOpen) throw new PosControlException("The device is not open.", ErrorCode.Closed);
            Claimed = true;
        }

        public void Release() { enabled = false; Claimed = false; }
        public void Close() { enabled = false; Claimed = false; IsOpen = false; }

        /// <summary>The device must be open, claimed and enabled to do its work.</summary>
        protected void CheckEnabled()
        {
            if (!IsOpen) throw new PosControlException("The device is not open.", ErrorCode.Closed);
            if (!enabled) throw new PosControlException("The device is not enabled.", ErrorCode.Disabled);
        }
    }
}
