// Stands in for Infragistics' WPF chart (Infragistics.Windows.Chart: the XamChart control and the
// series, data points, axes, stripes, markers, animations, caption and legend the screens give it)
// and its WPF reports (Infragistics.Windows.Reporting: Report, its sections and the report preview),
// which no package registry serves. The chart keeps what the screens set (series with their points,
// axes, caption, legend, theme, 3D) and raises the WPF events a control raises; it draws its series
// as plain lines, bars or columns. WPF itself does not run under Mono: the screens that host these
// controls are followed through the code there.
using System;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using System.Windows.Media;

[assembly: XmlnsDefinition("http://infragistics.com/Chart", "Infragistics.Windows.Chart")]
[assembly: XmlnsDefinition("http://infragistics.com/Reporting", "Infragistics.Windows.Reporting")]

namespace Infragistics.Windows.Chart
{
    // The numbers are those the screens store (BusinessEnum.enumTipoGrafico: Pie 0, Line 1, Area 2, Column 3,
    // Bar 5, Doughnut 6, Spline 9, StackedColumn 10, StackedBar 11, StackedArea 12), cast to a series' type.
    public enum ChartType { Pie = 0, Line = 1, Area = 2, Column = 3, Point = 4, Bar = 5, Doughnut = 6, Stock = 7, Candlestick = 8, Spline = 9, StackedColumn = 10, StackedBar = 11, StackedArea = 12, Stacked100Column = 13, Column3D = 14, Bar3D = 15, Pie3D = 16, Line3D = 17, Area3D = 18 }
    public enum MarkerType { None, Circle, Diamond, Rectangle, Triangle, Star5, Pentagon, Hexagon, VerticalRectangle }
    public enum AxisType { PrimaryX, PrimaryY, SecondaryX, SecondaryY, PrimaryZ }
    public enum ChartParameterType { GroupSmallSlices, PointWidth, ExplodedRadius, Exploded, ShadeBars }

    /// <summary>A setting of a series (group the small slices of a pie, ...).</summary>
    public class ChartParameter
    {
        public ChartParameter() { }
        public ChartParameter(ChartParameterType type, object value) { Type = type; Value = value; }
        public ChartParameterType Type { get; set; }
        public object Value { get; set; }
    }

    public class ChartParameterCollection : Collection<ChartParameter>
    {
        public void Add(ChartParameterType type, object value) { Add(new ChartParameter(type, value)); }
    }

    /// <summary>How a series, an axis or the points appear: when and for how long.</summary>
    public class Animation
    {
        public TimeSpan BeginTime { get; set; }
        public double AccelerationRatio { get; set; }
        public Duration Duration { get; set; }
        public bool Sequential { get; set; }
        public TimeSpan SequentialDuration { get; set; }
    }

    public class Marker
    {
        public MarkerType Type { get; set; }
        public double MarkerSize { get; set; } = 1;
        public Brush Fill { get; set; }
        public string Format { get; set; }
        public bool UseDataTemplate { get; set; }
    }

    public class DataPoint
    {
        public double Value { get; set; }
        public string Label { get; set; }
        public object ToolTip { get; set; }
        public Brush Fill { get; set; }
        public Brush Stroke { get; set; }
        public Marker Marker { get; set; }
        public ChartParameterCollection ChartParameters { get; } = new ChartParameterCollection();
    }

    public class DataPointCollection : ObservableCollection<DataPoint> { }

    public class Series
    {
        public ChartType ChartType { get; set; }
        public string Name { get; set; }
        public string Label { get; set; }
        public Brush Fill { get; set; }
        public Brush Stroke { get; set; }
        public double StrokeThickness { get; set; } = 1;
        public Marker Marker { get; set; }
        public Animation Animation { get; set; }
        public object DataSource { get; set; }
        public string DataMapping { get; set; }
        public DataPointCollection DataPoints { get; } = new DataPointCollection();
        public ChartParameterCollection ChartParameters { get; } = new ChartParameterCollection();
    }

    public class SeriesCollection : ObservableCollection<Series> { }

    public class Stripe
    {
        public Brush Fill { get; set; }
        public double Width { get; set; } = 1;
        public string Unit { get; set; }
    }

    public class Axis
    {
        public AxisType AxisType { get; set; }
        public bool AutoRange { get; set; } = true;
        public double Minimum { get; set; }
        public double Maximum { get; set; }
        public double Unit { get; set; }
        public bool Visible { get; set; } = true;
        public Animation Animation { get; set; }
        public Collection<Stripe> Stripes { get; } = new Collection<Stripe>();
    }

    public class AxisCollection : ObservableCollection<Axis> { }

    public class Caption
    {
        public string Name { get; set; }
        public string Text { get; set; }
        public double FontSize { get; set; } = 12;
        public FontStyle FontStyle { get; set; }
        public FontFamily FontFamily { get; set; }
        public Brush Foreground { get; set; }
    }

    public class Legend
    {
        public string Name { get; set; }
        public bool Visible { get; set; } = true;
        public void UpdateLayout() { }
    }

    /// <summary>The point of the chart hit (series and point indexes, -1 where none).</summary>
    public class HitTestArgs : EventArgs
    {
        public HitTestArgs(int seriesIndex, int pointIndex) { SeriesIndex = seriesIndex; PointIndex = pointIndex; }
        public int SeriesIndex { get; private set; }
        public int PointIndex { get; private set; }
        public object SelectedObject { get; set; }
    }

    /// <summary>The chart: its series, axes, caption, legend, theme and 3D view; it draws the series.</summary>
    public class XamChart : Control
    {
        public XamChart()
        {
            Series.CollectionChanged += (s, e) => InvalidateVisual();
            Axes.CollectionChanged += (s, e) => InvalidateVisual();
        }
        public SeriesCollection Series { get; } = new SeriesCollection();
        public AxisCollection Axes { get; } = new AxisCollection();
        public Caption Caption { get; set; }
        public Legend Legend { get; set; }
        public string Theme { get; set; }
        public bool View3D { get; set; }

        /// <summary>Reads the series' data sources again and redraws.</summary>
        public void DataSourceRefresh() { InvalidateVisual(); }
        public void Refresh() { InvalidateVisual(); }

        /// <summary>The point drawn under the mouse (its series and index, and the DataPoint as SelectedObject);
        /// -1 and no object where the mouse is over no bar or point.</summary>
        public HitTestArgs HitTest(System.Windows.Input.MouseEventArgs e)
        {
            var pos = e.GetPosition(this);
            HitTestArgs hit = new HitTestArgs(-1, -1);
            Layout((si, pi, s, rect) =>
            {
                if (hit.PointIndex < 0 && rect.Contains(pos)) hit = new HitTestArgs(si, pi) { SelectedObject = s.DataPoints[pi] };
            });
            return hit;
        }

        // Places every point: a bar per point and series side by side in the point's slot (its height the
        // point's share of the largest value); a line's point is the slot's middle at its height.
        private void Layout(Action<int, int, Series, Rect> place)
        {
            double w = ActualWidth, h = ActualHeight;
            if (w <= 0 || h <= 0) return;
            double max = 0;
            int n = 0;
            foreach (var s in Series) { n = Math.Max(n, s.DataPoints.Count); foreach (var p in s.DataPoints) max = Math.Max(max, p.Value); }
            if (n == 0 || max <= 0) return;
            double slot = w / n;
            int si = 0;
            foreach (var s in Series)
            {
                for (int i = 0; i < s.DataPoints.Count; i++)
                {
                    double v = Math.Max(0, s.DataPoints[i].Value) / max * (h - 20);
                    if (IsLine(s))
                        place(si, i, s, new Rect(i * slot, h - v - 4, slot, 8));
                    else
                    {
                        double bw = slot / Math.Max(1, Series.Count);
                        place(si, i, s, new Rect(i * slot + si * bw, h - v, Math.Max(1, bw - 2), v));
                    }
                }
                si++;
            }
        }

        private static bool IsLine(Series s)
        {
            return s.ChartType == ChartType.Line || s.ChartType == ChartType.Spline || s.ChartType == ChartType.Line3D;
        }

        protected override void OnRender(DrawingContext dc)
        {
            base.OnRender(dc);
            var brushes = new Brush[] { Brushes.SteelBlue, Brushes.IndianRed, Brushes.SeaGreen, Brushes.Goldenrod, Brushes.MediumPurple };
            Point? last = null;
            int lastSeries = -1;
            Layout((si, pi, s, rect) =>
            {
                var brush = s.DataPoints[pi].Fill ?? s.Fill ?? brushes[si % brushes.Length];
                if (IsLine(s))
                {
                    var p = new Point(rect.X + rect.Width / 2, rect.Y + rect.Height / 2);
                    if (last.HasValue && lastSeries == si) dc.DrawLine(new Pen(brush, 2), last.Value, p);
                    last = p; lastSeries = si;
                }
                else dc.DrawRectangle(brush, null, rect);
            });
        }
    }
}

namespace Infragistics.Windows.Reporting
{
    public enum HorizontalPaginationMode { Mosaic, Scale }
    public enum PageOrientation { Portrait, Landscape }

    public class ReportSettings
    {
        public HorizontalPaginationMode HorizontalPaginationMode { get; set; }
        public PageOrientation PageOrientation { get; set; }
    }

    /// <summary>A part of a report: a visual shown as it is.</summary>
    public abstract class ReportSection { }

    public class EmbeddedVisualReportSection : ReportSection
    {
        public EmbeddedVisualReportSection(Visual visual) { Visual = visual; }
        public Visual Visual { get; private set; }
    }

    public class ReportSectionCollection : Collection<ReportSection> { }

    /// <summary>A report: its settings, page header and footer and its sections.</summary>
    public class Report
    {
        public ReportSettings ReportSettings { get; } = new ReportSettings();
        public object PageHeader { get; set; }
        public object PageFooter { get; set; }
        public ReportSectionCollection Sections { get; } = new ReportSectionCollection();
    }

    /// <summary>Shows a report's preview: its header, each section and its footer, one under another.</summary>
    public class XamReportPreview : ContentControl
    {
        public Report Report { get; private set; }
        public void GeneratePreview(Report report, bool showPageNumber, bool showNavigation)
        {
            Report = report;
            var panel = new StackPanel();
            if (report.PageHeader != null) panel.Children.Add(new TextBlock { Text = Convert.ToString(report.PageHeader) });
            foreach (var section in report.Sections)
            {
                var visual = (section as EmbeddedVisualReportSection)?.Visual;
                if (visual != null) panel.Children.Add(new System.Windows.Shapes.Rectangle { Width = 600, Height = 400, Fill = new VisualBrush(visual) });
            }
            if (report.PageFooter != null) panel.Children.Add(new TextBlock { Text = Convert.ToString(report.PageFooter) });
            Content = new ScrollViewer { Content = panel };
        }
    }
}
