// Stands in for POS for .NET's receipt printer (PosPrinter), cash drawer (CashDrawer) and customer
// display (LineDisplay). No device is driven: each keeps what it was sent, for everyone in the
// program to read back (a test reads the printed ticket, the drawer's openings and the display).
using System;
using System.Collections.Generic;
using System.Linq;

namespace Microsoft.PointOfService
{
    public enum PrinterStation { None = 0, Journal = 1, Receipt = 2, Slip = 4, TwoReceiptJournal = 32771 }

    /// <summary>The receipt printer: the text printed (in order, as one log of every ticket) and the paper cut.</summary>
    public class PosPrinter : PosCommon
    {
        public const int PrinterBitmapAsIs = -11;
        public const int PrinterBitmapLeft = -1;
        public const int PrinterBitmapCenter = -2;
        public const int PrinterBitmapRight = -3;

        static readonly List<string> printed = new List<string>();
        static readonly object sync = new object();

        public PosPrinter(DeviceInfo info) : base(info) { }

        /// <summary>Each piece of text printed, bitmaps as "[bitmap file]" and cuts as "[cut N%]".</summary>
        public static IList<string> Printed { get { lock (sync) return printed.ToList(); } }

        /// <summary>The printed text as lines, in the order printed.</summary>
        public static IList<string> PrintedLines
        {
            get
            {
                lock (sync)
                    return printed.SelectMany(t => t.Replace("\r\n", "\n").Split('\n')).ToList();
            }
        }

        /// <summary>Forgets what was printed (a new roll of paper).</summary>
        public static void ClearPrinted() { lock (sync) printed.Clear(); }

        static void Keep(string text) { lock (sync) printed.Add(text); }

        public void PrintNormal(PrinterStation station, string data)
        {
            CheckEnabled();
            Keep(data ?? string.Empty);
        }

        public void PrintBitmap(PrinterStation station, string fileName, int width, int alignment)
        {
            CheckEnabled();
            Keep("[bitmap " + fileName + "]");
        }

        public void CutPaper(int percentage)
        {
            CheckEnabled();
            Keep("[cut " + percentage + "%]");
        }
    }

    /// <summary>The cash drawer: how many times it was opened, and whether it stands open.</summary>
    public class CashDrawer : PosCommon
    {
        static int timesOpened;

        public CashDrawer(DeviceInfo info) : base(info) { }

        public static int TimesOpened { get { return timesOpened; } }
        public static void ResetTimesOpened() { timesOpened = 0; }

        public bool DrawerOpened { get; private set; }

        public void OpenDrawer()
        {
            CheckEnabled();
            DrawerOpened = true;
            System.Threading.Interlocked.Increment(ref timesOpened);
        }
    }

    /// <summary>The customer display: the text it shows now.</summary>
    public class LineDisplay : PosCommon
    {
        static string shown = string.Empty;

        public LineDisplay(DeviceInfo info) : base(info) { }

        public static string Shown { get { return shown; } }

        public void ClearText()
        {
            CheckEnabled();
            shown = string.Empty;
        }

        public void DisplayText(string data)
        {
            CheckEnabled();
            shown = shown + (data ?? string.Empty);
        }
    }
}
