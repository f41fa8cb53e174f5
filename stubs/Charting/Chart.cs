// Stand-in for System.Windows.Forms.DataVisualization.Charting (Mono's assembly of that name is an
// empty shell): the chart control, drawing its titles, legend, axes, columns, stacked columns,
// lines and pies plainly with System.Drawing, so that the numbers a chart form puts in are seen.
namespace System.Windows.Forms.DataVisualization.Charting
{
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Drawing;
    using System.Linq;

    public class Chart : Control, ISupportInitialize
    {
        private static readonly Color[] Palette = {
            Color.FromArgb(65, 140, 240), Color.FromArgb(252, 180, 65), Color.FromArgb(224, 64, 10),
            Color.FromArgb(5, 100, 146), Color.FromArgb(191, 191, 191), Color.FromArgb(26, 59, 105),
            Color.FromArgb(255, 227, 130), Color.FromArgb(18, 156, 221), Color.FromArgb(202, 107, 75),
            Color.FromArgb(0, 92, 219), Color.FromArgb(243, 210, 136), Color.FromArgb(80, 99, 129) };

        public Chart()
        {
            ChartAreas = new ChartElementCollection<ChartArea>(this);
            Legends = new ChartElementCollection<Legend>(this);
            Series = new ChartElementCollection<Series>(this);
            Titles = new ChartElementCollection<Title>(this);
            BackColor = Color.White;
            DoubleBuffered = true;
            ResizeRedraw = true;
        }

        public ChartElementCollection<ChartArea> ChartAreas { get; }
        public ChartElementCollection<Legend> Legends { get; }
        public ChartElementCollection<Series> Series { get; }
        public ChartElementCollection<Title> Titles { get; }

        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>The colour a series (or, in a pie, a point) is drawn in.</summary>
        internal static Color ColorOf(int index)
        {
            return Palette[index % Palette.Length];
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Graphics g = e.Graphics;
            Rectangle area = Rectangle.Inflate(ClientRectangle, -8, -8);
            using (Font titleFont = new Font(Font.FontFamily, 11f, FontStyle.Bold))
            {
                foreach (Title title in Titles)
                {
                    SizeF size = g.MeasureString(title.Text, titleFont, area.Width);
                    g.DrawString(title.Text, titleFont, Brushes.Black, new RectangleF(area.X, area.Y, area.Width, size.Height),
                        new StringFormat { Alignment = StringAlignment.Center });
                    area.Y += (int)size.Height + 4;
                    area.Height -= (int)size.Height + 4;
                }
            }
            Series pie = Series.FirstOrDefault(s => s.ChartType == SeriesChartType.Pie);
            List<KeyValuePair<string, Color>> entries = new List<KeyValuePair<string, Color>>();
            if (pie != null)
                for (int i = 0; i < pie.Points.Count; i++)
                    entries.Add(new KeyValuePair<string, Color>(pie.Points[i].LegendText ?? pie.Points[i].Label ?? pie.Points[i].XValue.ToString(), ColorOf(i)));
            else
                for (int i = 0; i < Series.Count; i++)
                    entries.Add(new KeyValuePair<string, Color>(Series[i].Name.Length > 0 ? Series[i].Name : "Series" + (i + 1), ColorOf(i)));
            if (Legends.Count > 0 && entries.Count > 0)
                area.Width -= DrawLegend(g, area, entries) + 8;
            if (pie != null)
                DrawPie(g, area, pie);
            else if (Series.Count > 0)
                DrawAxes(g, area, ChartAreas.Count > 0 ? ChartAreas[0] : new ChartArea());
        }

        private int DrawLegend(Graphics g, Rectangle area, List<KeyValuePair<string, Color>> entries)
        {
            int width = (int)entries.Max(en => g.MeasureString(en.Key, Font).Width) + 24;
            int y = area.Y + 8;
            foreach (KeyValuePair<string, Color> entry in entries)
            {
                using (Brush brush = new SolidBrush(entry.Value))
                    g.FillRectangle(brush, area.Right - width, y + 2, 12, 10);
                g.DrawString(entry.Key, Font, Brushes.Black, area.Right - width + 16, y);
                y += Font.Height + 4;
            }
            return width;
        }

        private void DrawPie(Graphics g, Rectangle area, Series pie)
        {
            double total = pie.Points.Sum(p => Math.Max(0, p.YValues[0]));
            int diameter = Math.Min(area.Width, area.Height) - 16;
            if (total <= 0 || diameter <= 0)
                return;
            Rectangle circle = new Rectangle(area.X + (area.Width - diameter) / 2, area.Y + (area.Height - diameter) / 2, diameter, diameter);
            float start = -90f;
            List<Action> labels = new List<Action>();
            for (int i = 0; i < pie.Points.Count; i++)
            {
                DataPoint point = pie.Points[i];
                float sweep = (float)(360 * Math.Max(0, point.YValues[0]) / total);
                if (sweep <= 0)
                    continue;
                using (Brush brush = new SolidBrush(ColorOf(i)))
                    g.FillPie(brush, circle, start, sweep);
                g.DrawPie(Pens.White, circle, start, sweep);
                string label = LabelOf(pie, point);
                if (label != null)
                {
                    double angle = (start + sweep / 2) * Math.PI / 180;
                    SizeF size = g.MeasureString(label, Font);
                    labels.Add(() => g.DrawString(label, Font, Brushes.Black,
                        (float)(circle.X + diameter / 2.0 + Math.Cos(angle) * diameter * 0.32 - size.Width / 2),
                        (float)(circle.Y + diameter / 2.0 + Math.Sin(angle) * diameter * 0.32 - size.Height / 2)));
                }
                start += sweep;
            }
            // The labels go over all the slices.
            labels.ForEach(draw => draw());
        }

        private static string LabelOf(Series series, DataPoint point)
        {
            if (point.Label != null)
                return point.Label;
            return series.IsValueShownAsLabel ? point.YValues[0].ToString("#,0.##") : null;
        }

        private void DrawAxes(Graphics g, Rectangle area, ChartArea chartArea)
        {
            int count = Series.Max(s => s.Points.Count);
            if (count == 0)
                return;
            // The value range: every point, and every sum of the stacked columns of a category.
            double low = 0, high = 0;
            for (int i = 0; i < count; i++)
            {
                double up = 0, down = 0;
                foreach (Series s in Series.Where(s => i < s.Points.Count))
                {
                    double v = s.Points[i].YValues[0];
                    if (s.ChartType == SeriesChartType.StackedColumn)
                    {
                        if (v > 0) up += v; else down += v;
                        low = Math.Min(low, down);
                        high = Math.Max(high, up);
                    }
                    else
                    {
                        low = Math.Min(low, v);
                        high = Math.Max(high, v);
                    }
                }
            }
            double step = NiceStep(high - low);
            low = Math.Floor(low / step) * step;
            high = Math.Max(Math.Ceiling(high / step) * step, low + step);

            int labelWidth = 0;
            for (double v = low; v <= high + step / 2; v += step)
                labelWidth = Math.Max(labelWidth, (int)g.MeasureString(v.ToString("#,0.##"), Font).Width);
            int textHeight = (int)Math.Ceiling(g.MeasureString("0", Font).Height);
            int left = area.X + labelWidth + (chartArea.AxisY.Title.Length > 0 ? textHeight + 8 : 4);
            int bottom = area.Bottom - textHeight - 6 - (chartArea.AxisX.Title.Length > 0 ? textHeight + 4 : 0);
            Rectangle plot = Rectangle.FromLTRB(left, area.Y + textHeight, area.Right - 4, bottom);
            if (plot.Width <= 0 || plot.Height <= 0)
                return;
            Func<double, float> yOf = v => (float)(plot.Bottom - (v - low) / (high - low) * plot.Height);

            for (double v = low; v <= high + step / 2; v += step)
            {
                float y = yOf(v);
                g.DrawLine(Pens.LightGray, plot.Left, y, plot.Right, y);
                string text = v.ToString("#,0.##");
                g.DrawString(text, Font, Brushes.Black, plot.Left - 4 - g.MeasureString(text, Font).Width, y - textHeight / 2f);
            }
            g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom);
            g.DrawLine(Pens.Black, plot.Left, yOf(0), plot.Right, yOf(0));

            // One slot per point; the X labels are the X values, or 1, 2, ... where they are all 0.
            float slot = (float)plot.Width / count;
            Series first = Series.First(s => s.Points.Count == count);
            bool indexed = first.Points.All(p => p.XValue == 0);
            int every = Math.Max(1, (int)Math.Ceiling(g.MeasureString("00000", Font).Width / slot));
            for (int i = 0; i < count; i += every)
            {
                string text = indexed ? (i + 1).ToString() : first.Points[i].XValue.ToString("0.##");
                SizeF size = g.MeasureString(text, Font);
                g.DrawString(text, Font, Brushes.Black, plot.Left + (i + 0.5f) * slot - size.Width / 2, plot.Bottom + 3);
            }
            StringFormat centre = new StringFormat { Alignment = StringAlignment.Center };
            if (chartArea.AxisX.Title.Length > 0)
                g.DrawString(chartArea.AxisX.Title, Font, Brushes.Black, new RectangleF(plot.Left, area.Bottom - textHeight, plot.Width, textHeight), centre);
            if (chartArea.AxisY.Title.Length > 0)
            {
                var state = g.Save();
                g.TranslateTransform(area.X, plot.Top + plot.Height / 2f);
                g.RotateTransform(-90);
                g.DrawString(chartArea.AxisY.Title, Font, Brushes.Black, new RectangleF(-plot.Height / 2f, 0, plot.Height, textHeight), centre);
                g.Restore(state);
            }

            // Columns stand side by side in a slot; all stacked columns share one place.
            List<Series> columns = Series.Where(s => s.ChartType == SeriesChartType.Column).ToList();
            int places = columns.Count + (Series.Any(s => s.ChartType == SeriesChartType.StackedColumn) ? 1 : 0);
            float barWidth = slot * 0.8f / Math.Max(1, places);
            double[] ups = new double[count], downs = new double[count];
            List<Action> labels = new List<Action>();
            for (int n = 0; n < Series.Count; n++)
            {
                Series s = Series[n];
                using (Brush brush = new SolidBrush(ColorOf(n)))
                using (Pen pen = new Pen(ColorOf(n), 2))
                {
                    if (s.ChartType == SeriesChartType.Line || s.ChartType == SeriesChartType.Spline)
                    {
                        PointF[] points = s.Points.Select((p, i) => new PointF(plot.Left + (i + 0.5f) * slot, yOf(p.YValues[0]))).ToArray();
                        if (points.Length > 1)
                        {
                            if (s.ChartType == SeriesChartType.Spline)
                                g.DrawCurve(pen, points, 0.25f);
                            else
                                g.DrawLines(pen, points);
                        }
                        for (int i = 0; i < points.Length; i++)
                        {
                            if (s.MarkerStyle != MarkerStyle.None)
                                g.FillEllipse(brush, points[i].X - 3, points[i].Y - 3, 6, 6);
                            PointF at = points[i];
                            DataPoint point = s.Points[i];
                            labels.Add(() => DrawPointLabel(g, s, point, at.X, at.Y));
                        }
                        continue;
                    }
                    int place = s.ChartType == SeriesChartType.StackedColumn ? columns.Count : columns.IndexOf(s);
                    for (int i = 0; i < s.Points.Count; i++)
                    {
                        double v = s.Points[i].YValues[0], from = 0;
                        if (s.ChartType == SeriesChartType.StackedColumn)
                        {
                            from = v > 0 ? ups[i] : downs[i];
                            if (v > 0) ups[i] += v; else downs[i] += v;
                        }
                        float x = plot.Left + i * slot + slot * 0.1f + place * barWidth;
                        float y1 = yOf(from), y2 = yOf(from + v);
                        g.FillRectangle(brush, x, Math.Min(y1, y2), barWidth, Math.Abs(y1 - y2));
                        DataPoint point = s.Points[i];
                        labels.Add(() => DrawPointLabel(g, s, point, x + barWidth / 2, Math.Min(y1, y2)));
                    }
                }
            }
            // The labels go over all the columns and lines.
            labels.ForEach(draw => draw());
        }

        private void DrawPointLabel(Graphics g, Series series, DataPoint point, float x, float top)
        {
            string label = LabelOf(series, point);
            if (label == null)
                return;
            SizeF size = g.MeasureString(label, Font);
            g.DrawString(label, Font, Brushes.Black, x - size.Width / 2, top - size.Height);
        }

        /// <summary>A step of 1, 2 or 5 times a power of ten that cuts range into about 5 parts.</summary>
        private static double NiceStep(double range)
        {
            if (range <= 0)
                return 1;
            double raw = range / 5, power = Math.Pow(10, Math.Floor(Math.Log10(raw)));
            foreach (double m in new[] { 1.0, 2.0, 5.0 })
                if (m * power >= raw)
                    return m * power;
            return 10 * power;
        }
    }
}
