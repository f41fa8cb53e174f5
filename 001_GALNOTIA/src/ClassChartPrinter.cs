using System;
using System.Windows.Forms;
using System.Windows.Forms.DataVisualization.Charting;
using System.Drawing;
using System.Drawing.Printing;

namespace GALNOTIA
{
    /// <summary>
    /// Prints the chart a chart form shows on the default printer, one landscape page, scaled to
    /// the page margins.
    /// </summary>
    static class ClassChartPrinter
    {
        private static Chart chart;
        private static PrintDocument pd;

        //1. Get default printer
        private static string GetDefaultPrinter()
        {
            PrinterSettings pset = new PrinterSettings();
            foreach (string sPrinterName in PrinterSettings.InstalledPrinters)
            {
                pset.PrinterName = sPrinterName;
                if (pset.IsDefaultPrinter)
                {
                    return sPrinterName;
                }
            }

            return string.Empty;
        }

        //2. For Chart
        public static void Initialize(Chart Chart)
        {
            chart = Chart;
        }

        //3. Print Chart
        public static void PrintChart()
        {
            pd = new PrintDocument();
            pd.PrinterSettings.PrinterName = GetDefaultPrinter();
            pd.DefaultPageSettings.Landscape = true;
            pd.PrintPage += new PrintPageEventHandler(pd_PrintPage);

            try
            {
                pd.Print();
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Print Chart", MessageBoxButtons.OK);
            }
        }

        //4. Print Page: the chart as drawn on screen, as large as the margins allow
        private static void pd_PrintPage(object sender, PrintPageEventArgs ev)
        {
            using (Bitmap image = new Bitmap(chart.Width, chart.Height))
            {
                chart.DrawToBitmap(image, new Rectangle(0, 0, chart.Width, chart.Height));
                Rectangle m = ev.MarginBounds;
                float scale = Math.Min((float)m.Width / image.Width, (float)m.Height / image.Height);
                ev.Graphics.DrawImage(image, m.X, m.Y, image.Width * scale, image.Height * scale);
            }
            ev.HasMorePages = false;
        }
    }
}
