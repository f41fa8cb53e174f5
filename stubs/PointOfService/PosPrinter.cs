// Stand-in for POS for .NET (Microsoft.PointOfService): a receipt printer that prints into the
// journal file. Text is written as it would stand on the paper, 42 characters a line; the UPOS
// escape sequences (ESC "|" ... upper-case letter) become plain marks: centred and right-aligned
// lines are padded, a paper cut is a "---- cut ----" line, a feed a blank line, and bold, sizes,
// bitmaps and barcodes are written as marks in square brackets.
namespace Microsoft.PointOfService
{
    using System.Collections.Generic;
    using System.Drawing;
    using System.Text;

    public enum MapMode { Dots, Twip, English, Metric }

    public enum PrinterStation { None = 0, Journal = 1, Receipt = 2, Slip = 4 }

    public enum PrinterTransactionControl { Transaction = 11, Normal = 12 }

    public enum PageModePrintControl { PageMode = 1, Normal = 3 }

    public enum BarCodeSymbology { Upca = 101, Codabar = 107 }

    public enum BarCodeTextPosition { None = -11, Above = -12, Below = -13 }

    public class PosPrinter : PosCommon
    {
        private readonly Dictionary<int, string> bitmaps = new Dictionary<int, string>();
        private readonly StringBuilder printed = new StringBuilder();
        private string line = "";
        private char align = 'l';
        private bool inTransaction;

        internal PosPrinter(string logicalName) : base(logicalName) { }

        public bool RecLetterQuality { get; set; }
        public MapMode MapMode { get; set; }
        public int[] RecLineCharsList { get { return new[] { 42, 56 }; } }
        public int RecLineChars { get; set; } = 42;
        /// <summary>80 mm paper, 72 mm printed, in 0.01 mm (MapMode.Metric).</summary>
        public int RecLineWidth { get { return 7200; } }
        public bool CapRecBitmap { get { return true; } }
        public bool CapRecPresent { get { return true; } }
        public PrinterStation PageModeStation { get; set; }

        /// <summary>Keeps the image file as bitmap number bitmapNumber; it must be a readable image.</summary>
        public void SetBitmap(int bitmapNumber, PrinterStation station, string fileName, int width, int alignment)
        {
            CheckEnabled();
            try
            {
                using (System.IO.Stream file = System.IO.File.OpenRead(fileName))
                using (Image image = Image.FromStream(file)) { }
            }
            catch (System.Exception e)
            {
                throw new PosControlException("Bitmap " + fileName + " cannot be read: " + e.Message);
            }
            bitmaps[bitmapNumber] = fileName.Substring(fileName.LastIndexOfAny(new[] { '\\', '/' }) + 1);
        }

        /// <summary>Between Transaction and Normal the output is held and printed at once.</summary>
        public void TransactionPrint(PrinterStation station, PrinterTransactionControl control)
        {
            CheckEnabled();
            inTransaction = control == PrinterTransactionControl.Transaction;
            if (!inTransaction)
                Flush(true);
        }

        /// <summary>Page mode lays out the page before it prints; here its lines print in order.</summary>
        public void PageModePrint(PageModePrintControl control)
        {
            CheckEnabled();
        }

        public void PrintNormal(PrinterStation station, string data)
        {
            CheckEnabled();
            for (int i = 0; i < data.Length; i++)
            {
                if (data[i] == '\u001b' && i + 1 < data.Length && data[i + 1] == '|')
                {
                    int end = i + 2;
                    while (end < data.Length && !char.IsUpper(data[end]))
                        end++;
                    Escape(data.Substring(i + 2, System.Math.Min(end, data.Length - 1) - i - 1));
                    i = end;
                }
                else if (data[i] == '\n')
                    EndLine();
                else
                    line += data[i];
            }
            if (!inTransaction)
                Flush(false);
        }

        public void PrintBarCode(PrinterStation station, string data, BarCodeSymbology symbology, int height, int width, int alignment, BarCodeTextPosition textPosition)
        {
            CheckEnabled();
            MarkLine("[barcode " + symbology + ": " + data + "]");
            if (textPosition != BarCodeTextPosition.None)
                MarkLine(data);
            if (!inTransaction)
                Flush(false);
        }

        /// <summary>One escape sequence without its ESC "|", e.g. "cA", "2C", "100uF", "1B".</summary>
        private void Escape(string code)
        {
            int digits = 0;
            while (digits < code.Length && char.IsDigit(code[digits]))
                digits++;
            string number = code.Substring(0, digits), kind = code.Substring(digits);
            int n = number.Length > 0 ? int.Parse(number) : 1;
            switch (kind)
            {
                case "cA": align = 'c'; break;
                case "rA": align = 'r'; break;
                case "lF": for (int i = 0; i < n; i++) MarkLine(""); break;
                case "uF": MarkLine(""); break;
                case "P":
                case "fP": MarkLine("---- cut ----"); break;
                case "B": MarkLine("[bitmap " + n + (bitmaps.ContainsKey(n) ? ": " + bitmaps[n] : "") + "]"); break;
                case "bC": line += "[bold]"; break;
                case "C": line += n == 1 ? "" : n == 2 ? "[wide]" : n == 3 ? "[high]" : "[big]"; break;
                default: line += "[" + code + "]"; break;
            }
        }

        private void MarkLine(string mark)
        {
            if (line.Length > 0)
                EndLine();
            line = mark;
            EndLine();
        }

        private void EndLine()
        {
            int width = RecLineChars;
            string text = line;
            if (align == 'c' && text.Length < width)
                text = text.PadLeft((width + text.Length) / 2);
            else if (align == 'r' && text.Length < width)
                text = text.PadLeft(width);
            printed.Append(text.TrimEnd()).Append('\n');
            line = "";
            align = 'l';
        }

        /// <summary>Writes the finished lines to the journal; endLine ends the line begun too.</summary>
        private void Flush(bool endLine)
        {
            if (endLine && line.Length > 0)
                EndLine();
            if (printed.Length > 0)
                Journal.Write(printed.ToString());
            printed.Clear();
        }
    }
}
