// The chart forms through 001's own forms and ClassChartPrinter, on a fresh galnotia database:
// the chart drawn (Control.DrawToBitmap of the stand-in Chart) shows the numbers the form computed, and
// Print leaves a PDF from CUPS' cups-pdf queue, the default printer that run-tests.sh sets.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using System.Windows.Forms.DataVisualization.Charting;
using Xunit;

namespace Tests
{
    public class ChartTests
    {
        static T Field<T>(object form, string name) =>
            (T)form.GetType().GetField(name, BindingFlags.Instance | BindingFlags.NonPublic).GetValue(form);

        static void Click(Form form, string handler) =>
            form.GetType().GetMethod(handler, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(form, new object[] { null, EventArgs.Empty });

        static readonly Color First = Color.FromArgb(65, 140, 240), Second = Color.FromArgb(252, 180, 65);

        static Bitmap Draw(Chart chart)
        {
            var image = new Bitmap(chart.Width, chart.Height);
            chart.DrawToBitmap(image, new Rectangle(0, 0, chart.Width, chart.Height));
            return image;
        }

        static int Pixels(Bitmap image, Color color) =>
            Enumerable.Range(0, image.Width * image.Height).Count(i => image.GetPixel(i % image.Width, i / image.Width).ToArgb() == color.ToArgb());

        /// <summary>Heights in pixels of the columns drawn in the first series' colour, left to right.</summary>
        static List<int> ColumnHeights(Chart chart)
        {
            Bitmap image = Draw(chart);
            Color first = First;
            var heights = new List<int>();
            int run = 0;
            for (int x = 0; x < image.Width; x++)
            {
                int h = Enumerable.Range(0, image.Height).Count(y => image.GetPixel(x, y).ToArgb() == first.ToArgb());
                if (h > 12 && run == 0) heights.Add(h);
                run = h > 12 ? run + 1 : 0;
            }
            return heights;
        }

        [Fact]
        public void SalesByDayDrawsEachDaysNetSaleAsAColumn()
        {
            string db = PosDevicesTests.UseNewDatabase();
            DateTime now = DateTime.Now;
            PosDevicesTests.Sale(db, new DateTime(now.Year, now.Month, 3, 10, 0, 0), 1, 1, "COKE", 4, 50.00m, 0m);
            PosDevicesTests.Sale(db, new DateTime(now.Year, now.Month, 10, 15, 0, 0), 2, 1, "CHIPS", 1, 90.00m, 10.00m);
            using (var form = new GALNOTIA.FormChartSalesByDay())
            {
                form.Show();
                Chart chart = Field<Chart>(form, "chart1");
                Assert.Equal(200.0, chart.Series[0].Points[2].YValues[0]);
                Assert.Equal(100.0, chart.Series[0].Points[9].YValues[0]);
                List<int> columns = ColumnHeights(chart);
                Assert.Equal(2, columns.Count);
                Assert.InRange(columns[0] / (double)columns[1], 1.9, 2.1);
            }
        }

        [Fact]
        public void ExpensePieDrawsEachCategorysShareOfTheYear()
        {
            string db = PosDevicesTests.UseNewDatabase();
            int year = DateTime.Now.Year;
            // The seeded PAYROLL EXPENSES and a second category of type EXPENSES.
            PosDevicesTests.Sql(db, "INSERT INTO tblEXPENSECATEGORY VALUES ('RENT', 'EXPENSES')");
            PosDevicesTests.Sql(db, "INSERT INTO tblEXPENSE VALUES ('EXPENSES', 'PAYROLL EXPENSES', 'Payroll', @p0, 300, 'CHECK', @p1, 'No', '1', '1', NULL)", new DateTime(year, 1, 5), Environment.MachineName);
            PosDevicesTests.Sql(db, "INSERT INTO tblEXPENSE VALUES ('EXPENSES', 'RENT', 'Rent', @p0, 100, 'CASH', @p1, 'No', '1', '1', NULL)", new DateTime(year, 1, 9), Environment.MachineName);
            using (var form = new GALNOTIA.FormChartIncome())
            {
                form.Show();
                Field<ComboBox>(form, "comboBoxType").Text = "Expense Analisys";
                Click(form, "btnCreate_Click");
                Chart chart = Field<Chart>(form, "chart1");
                Assert.Equal(new[] { "[75.00 %]", "[25.00 %]" }, chart.Series[0].Points.Select(p => p.Label));
                Bitmap image = Draw(chart);
                Assert.InRange(Pixels(image, First) / (double)Pixels(image, Second), 2.7, 3.3);
            }
        }

        [Fact]
        public void PrintLeavesAPdfOfTheChart()
        {
            PosDevicesTests.UseNewDatabase();
            string pdfs = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF");
            // Without a default printer the POS stops at its error MessageBox: fail here instead.
            Assert.Contains(PrinterSettings.InstalledPrinters.Cast<string>(), p => new PrinterSettings { PrinterName = p }.IsDefaultPrinter);
            DateTime before = DateTime.Now.AddSeconds(-1);
            using (var form = new GALNOTIA.FormChartSalesByHour())
            {
                form.Show();
                Click(form, "btnPrint_Click");
            }
            Func<string, bool> printed = f => File.GetLastWriteTime(f) >= before && new FileInfo(f).Length > 1000;
            for (int i = 0; i < 60 && !(Directory.Exists(pdfs) && Directory.GetFiles(pdfs, "*.pdf").Any(printed)); i++)
                Thread.Sleep(500);
            Assert.Contains(Directory.GetFiles(pdfs, "*.pdf"), f => printed(f));
        }
    }
}
