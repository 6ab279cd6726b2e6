// Stands in for JH.CommBase's CommBase: a serial line's settings, opening and closing it. There is no
// serial port here: the line is read from the file that the setting JH.CommBase.PortFile names
// (appSettings of the program's config; else the environment variable JH_COMMBASE_PORTFILE), which
// holds what the device on the line answers. Only the members the program uses.
using System;
using System.Configuration;
using System.IO;

namespace JH.CommBase
{
    public abstract class CommBase : IDisposable
    {
        public enum Handshake { none, XonXoff, CtsRts, DsrDtr }
        public enum Parity { None = 0, Odd = 1, Even = 2, Mark = 3, Space = 4 }
        public enum StopBits { One = 0, OnePointFive = 1, Two = 2 }

        /// <summary>The control characters of ASCII, as the line's terminator and filters name them.</summary>
        public enum ASCII : byte
        {
            NULL = 0x00, SOH = 0x01, STX = 0x02, ETX = 0x03, EOT = 0x04, ENQ = 0x05, ACK = 0x06, BELL = 0x07,
            BS = 0x08, HT = 0x09, LF = 0x0A, VT = 0x0B, FF = 0x0C, CR = 0x0D, SO = 0x0E, SI = 0x0F,
            DC1 = 0x11, DC2 = 0x12, DC3 = 0x13, DC4 = 0x14, NAK = 0x15, SYN = 0x16, ETB = 0x17, CAN = 0x18,
            EM = 0x19, SUB = 0x1A, ESC = 0x1B, FS = 0x1C, GS = 0x1D, RS = 0x1E, US = 0x1F, SP = 0x20, DEL = 0x7F
        }

        /// <summary>A serial line's settings (port, speed, parity, data and stop bits, handshake).</summary>
        public class CommBaseSettings
        {
            public string port = "COM1:";
            public int baudRate = 2400;
            public Parity parity = Parity.None;
            public int dataBits = 8;
            public StopBits stopBits = StopBits.One;
            public Handshake handshake = Handshake.none;

            public void SetStandard(string Port, int Baud, Handshake Hs)
            {
                port = Port;
                baudRate = Baud;
                handshake = Hs;
                dataBits = 8;
                stopBits = StopBits.One;
                parity = Parity.None;
            }
        }

        /// <summary>The setting that names the file standing for the serial line.</summary>
        public const string PortFileSetting = "JH.CommBase.PortFile";

        string portFile;
        bool online;

        /// <summary>The line's settings; a subclass gives its own.</summary>
        protected virtual CommBaseSettings CommSettings()
        {
            return new CommBaseSettings();
        }

        /// <summary>True while the line is open.</summary>
        public bool Online { get { return online; } }

        /// <summary>
        /// Opens the line with the subclass's settings: true when the file standing for the port
        /// exists, false when the port can't be had (no setting, no file).
        /// </summary>
        public bool Open()
        {
            if (online) return true;
            CommSettings();
            string file = ConfigurationManager.AppSettings[PortFileSetting];
            if (string.IsNullOrEmpty(file)) file = Environment.GetEnvironmentVariable("JH_COMMBASE_PORTFILE");
            if (string.IsNullOrEmpty(file) || !File.Exists(file)) return false;
            portFile = file;
            online = true;
            return true;
        }

        public void Close()
        {
            online = false;
            portFile = null;
        }

        public void Dispose()
        {
            Close();
        }

        /// <summary>What the device answers on the line (the file's text); the line must be open.</summary>
        protected string ReadLine()
        {
            if (!online) throw new InvalidOperationException("Offline");
            return File.ReadAllText(portFile);
        }
    }
}
