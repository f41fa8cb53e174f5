// Stand-in for System.Windows.Forms.DataVisualization.Charting (Mono's assembly of that name is an
// empty shell): the parts of a chart that the chart forms of 001 set, with only the members they
// call. Chart.cs draws them.
namespace System.Windows.Forms.DataVisualization.Charting
{
    using System.Collections.ObjectModel;

    public enum SeriesChartType { Line = 3, Spline = 4, Column = 10, StackedColumn = 11, Pie = 17 }

    public enum DateTimeIntervalType { Auto = 0 }

    public enum TickMarkStyle { None = 0, OutsideArea = 1 }

    public enum MarkerStyle { None = 0, Circle = 2 }

    /// <summary>A collection of a chart's parts; any change redraws the chart.</summary>
    public class ChartElementCollection<T> : Collection<T>
    {
        private readonly Control owner;

        internal ChartElementCollection(Control owner)
        {
            this.owner = owner;
        }

        protected override void InsertItem(int index, T item)
        {
            base.InsertItem(index, item);
            owner.Invalidate();
        }

        protected override void ClearItems()
        {
            base.ClearItems();
            owner.Invalidate();
        }
    }

    public class ChartArea
    {
        public string Name { get; set; }
        public Axis AxisX { get; } = new Axis();
        public Axis AxisY { get; } = new Axis();
    }

    public class Axis
    {
        public string Title { get; set; } = "";
        public LabelStyle LabelStyle { get; } = new LabelStyle();
        public Grid MajorGrid { get; } = new Grid();
        public TickMark MajorTickMark { get; } = new TickMark();
        public double Minimum { get; set; } = double.NaN;
        public double Maximum { get; set; } = double.NaN;
    }

    public class LabelStyle
    {
        public double Interval { get; set; }
        public DateTimeIntervalType IntervalType { get; set; }
        public bool IsEndLabelVisible { get; set; } = true;
    }

    public class Grid
    {
        public double Interval { get; set; }
    }

    public class TickMark
    {
        public TickMarkStyle TickMarkStyle { get; set; } = TickMarkStyle.OutsideArea;
    }

    public class Legend
    {
        public string Name { get; set; }
    }

    public class Title
    {
        public Title() { }

        public Title(string text)
        {
            Text = text;
        }

        public string Text { get; set; } = "";
    }

    public class Series
    {
        public string Name { get; set; } = "";
        public SeriesChartType ChartType { get; set; } = SeriesChartType.Column;
        /// <summary>Drawing hints such as "DrawingStyle=Cylinder"; this plain chart draws flat.</summary>
        public string CustomProperties { get; set; }
        public bool IsValueShownAsLabel { get; set; }
        public MarkerStyle MarkerStyle { get; set; }
        public Collection<DataPoint> Points { get; } = new Collection<DataPoint>();
    }

    public class DataPoint
    {
        public DataPoint(double xValue, double yValue)
        {
            XValue = xValue;
            YValues = new[] { yValue };
        }

        public double XValue { get; set; }
        public double[] YValues { get; set; }
        public string Label { get; set; }
        public string LegendText { get; set; }
        public string CustomProperties { get; set; }
    }
}
