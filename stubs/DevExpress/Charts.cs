// Stand-in for DevExpress XtraCharts (not served): a chart control that holds series of points, from
// points added to a series, from a series bound to a table (ArgumentDataMember/ValueDataMembers), or one
// series per SeriesDataMember value of the chart's own DataSource through SeriesTemplate. It draws the
// first series as a pie (pie and doughnut views) or all series as grouped bars, and prints that drawing.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraCharts
{
    public enum ViewType { Bar, Pie, Doughnut3D }
    public enum TextOrientation { Horizontal, TopToBottom, BottomToTop }

    public class ChartElementNamed { public string Name { get; set; } }
    public class Legend : ChartElementNamed { }

    public class SeriesViewBase : ISupportInitialize
    {
        internal virtual ViewType Kind => ViewType.Bar;
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class PieSeriesView : SeriesViewBase { internal override ViewType Kind => ViewType.Pie; }
    class KindView : SeriesViewBase { readonly ViewType kind; public KindView(ViewType k) { kind = k; } internal override ViewType Kind => kind; }

    public class BorderOptions { public DefaultBoolean Visibility { get; set; } }

    public class SeriesLabel
    {
        public TextOrientation TextOrientation { get; set; }
        public BorderOptions Border { get; } = new BorderOptions();
        public StringAlignment TextAlignment { get; set; }
        public string TextPattern { get; set; }
    }

    public class SeriesPoint
    {
        public SeriesPoint(object argument, params double[] values) { Argument = argument; Values = values; }
        public object Argument { get; }
        public double[] Values { get; }
    }

    public class SeriesBase
    {
        public string ArgumentDataMember { get; set; }
        public List<string> ValueDataMembers { get; } = new List<string>();
        public DefaultBoolean LabelsVisibility { get; set; }
        public SeriesLabel Label { get; } = new SeriesLabel();
        public SeriesViewBase View { get; set; } = new SeriesViewBase();
    }

    public class Series : SeriesBase, ISupportInitialize
    {
        public Series() { }
        public Series(string name, ViewType viewType) { Name = name; View = new KindView(viewType); }
        public string Name { get; set; }
        public List<SeriesPoint> Points { get; } = new List<SeriesPoint>();
        public object DataSource { get; set; }
        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>The points added by hand, or else those read from the bound table.</summary>
        internal List<SeriesPoint> ActualPoints()
        {
            if (Points.Count > 0 || !(DataSource is DataTable t) || ArgumentDataMember == null || ValueDataMembers.Count == 0) return Points;
            return t.Rows.Cast<DataRow>().Select(r => new SeriesPoint(r[ArgumentDataMember], Convert.ToDouble(r[ValueDataMembers[0]]))).ToList();
        }
    }

    public class SeriesCollection : Collection<Series>
    {
        readonly Control owner;
        internal SeriesCollection(Control owner) { this.owner = owner; }
        public void AddRange(IEnumerable<Series> items) { foreach (var s in items) Add(s); }
        protected override void InsertItem(int i, Series s) { base.InsertItem(i, s); owner.Invalidate(); }
        protected override void ClearItems() { base.ClearItems(); owner.Invalidate(); }
    }

    public class AxisRange { public bool Auto { get; set; } = true; }
    public class Axis { public AxisRange WholeRange { get; } = new AxisRange(); public AxisRange VisualRange { get; } = new AxisRange(); }
    public class Diagram { }

    public class XYDiagram : Diagram
    {
        public bool EnableAxisXScrolling { get; set; }
        public bool EnableAxisYScrolling { get; set; }
        public Axis AxisX { get; } = new Axis();
    }

    public class ChartControl : Control, ISupportInitialize
    {
        static readonly Color[] Palette = { Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.Goldenrod, Color.MediumPurple, Color.Chocolate, Color.CadetBlue, Color.OliveDrab };
        object dataSource;
        string seriesDataMember;

        public ChartControl() { Series = new SeriesCollection(this); DoubleBuffered = true; BackColor = Color.White; }

        /// <summary>Hides the control's binding collection, as the designers set it to Nothing.</summary>
        public new object DataBindings { get; set; }
        public Legend Legend { get; } = new Legend();
        public SeriesCollection Series { get; }
        public Series[] SeriesSerializable { get => Series.ToArray(); set { Series.Clear(); Series.AddRange(value); } }
        public object DataSource { get => dataSource; set { dataSource = value; Invalidate(); } }
        public string SeriesDataMember { get => seriesDataMember; set { seriesDataMember = value; Invalidate(); } }
        public SeriesBase SeriesTemplate { get; } = new SeriesBase();
        public Diagram Diagram { get; } = new XYDiagram();
        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>The series shown: the chart's own, then one per SeriesDataMember value of DataSource.</summary>
        internal List<(string Name, ViewType Kind, List<SeriesPoint> Points, bool Labels)> ActualSeries()
        {
            var all = Series.Select(s => (s.Name ?? "", s.View.Kind, s.ActualPoints(), s.LabelsVisibility == DefaultBoolean.True)).ToList();
            var t = dataSource as DataTable;
            if (t != null && seriesDataMember != null && SeriesTemplate.ArgumentDataMember != null && SeriesTemplate.ValueDataMembers.Count > 0)
                foreach (var g in t.Rows.Cast<DataRow>().GroupBy(r => Convert.ToString(r[seriesDataMember])))
                    all.Add((g.Key, SeriesTemplate.View.Kind, g.Select(r => new SeriesPoint(r[SeriesTemplate.ArgumentDataMember], Convert.ToDouble(r[SeriesTemplate.ValueDataMembers[0]]))).ToList(), SeriesTemplate.LabelsVisibility == DefaultBoolean.True));
            return all;
        }

        protected override void OnPaint(PaintEventArgs e) { base.OnPaint(e); Draw(e.Graphics, ClientRectangle); }

        void Draw(Graphics g, Rectangle area)
        {
            var series = ActualSeries().Where(s => s.Points.Count > 0).ToList();
            if (series.Count == 0) return;
            area.Inflate(-10, -10);
            var brushes = Palette.Select(c => new SolidBrush(c)).ToArray();
            if (series[0].Kind != ViewType.Bar)
            {
                var pts = series[0].Points;
                double total = pts.Sum(p => Math.Abs(p.Values[0]));
                int d = Math.Min(area.Width / 2, area.Height);
                var pie = new Rectangle(area.Left, area.Top, d, d);
                float angle = 0;
                for (int i = 0; i < pts.Count; i++)
                {
                    float sweep = total == 0 ? 0 : (float)(360 * Math.Abs(pts[i].Values[0]) / total);
                    g.FillPie(brushes[i % brushes.Length], pie, angle, sweep);
                    angle += sweep;
                    g.FillRectangle(brushes[i % brushes.Length], pie.Right + 10, area.Top + i * (Font.Height + 2), 10, Font.Height - 2);
                    g.DrawString(pts[i].Argument + ": " + pts[i].Values[0], Font, Brushes.Black, pie.Right + 24, area.Top + i * (Font.Height + 2));
                }
                if (series[0].Kind == ViewType.Doughnut3D) { var hole = pie; hole.Inflate(-d / 4, -d / 4); g.FillEllipse(new SolidBrush(BackColor), hole); }
                return;
            }
            var args = series.SelectMany(s => s.Points.Select(p => Convert.ToString(p.Argument))).Distinct().ToList();
            double max = Math.Max(1e-9, series.SelectMany(s => s.Points).Max(p => p.Values[0]));
            var plot = new Rectangle(area.Left, area.Top + (series.Count + 1) * Font.Height, area.Width - 160, area.Height - (series.Count + 2) * Font.Height - 4);
            g.DrawLine(Pens.Gray, plot.Left, plot.Bottom, plot.Right, plot.Bottom);
            float slot = (float)plot.Width / args.Count, bar = slot * 0.8f / series.Count;
            for (int a = 0; a < args.Count; a++)
            {
                g.DrawString(args[a], Font, Brushes.Black, new RectangleF(plot.Left + a * slot, plot.Bottom + 2, slot, Font.Height), new StringFormat { Alignment = StringAlignment.Center });
                for (int s = 0; s < series.Count; s++)
                {
                    var p = series[s].Points.FirstOrDefault(q => Convert.ToString(q.Argument) == args[a]);
                    if (p == null) continue;
                    float h = (float)(plot.Height * p.Values[0] / max), x = plot.Left + a * slot + slot * 0.1f + s * bar;
                    g.FillRectangle(brushes[s % brushes.Length], x, plot.Bottom - h, bar - 1, h);
                    if (series[s].Labels)
                        g.DrawString(LabelText(series[s].Name, p), Font, Brushes.Black, x, plot.Bottom - h - Font.Height);
                }
            }
            for (int s = 0; s < series.Count; s++)
                g.DrawString(series[s].Name, Font, brushes[s % brushes.Length], area.Right - 150, area.Top + s * Font.Height);
        }

        string LabelText(string name, SeriesPoint p)
        {
            var pattern = string.IsNullOrEmpty(SeriesTemplate.Label.TextPattern) ? "{V}" : SeriesTemplate.Label.TextPattern;
            return pattern.Replace("{S}", name).Replace("{A}", Convert.ToString(p.Argument)).Replace("{V}", p.Values[0].ToString());
        }

        public void ShowPrintPreview()
        {
            var doc = new PrintDocument();
            doc.PrintPage += (s, e) => Draw(e.Graphics, e.MarginBounds);
            using (var d = new PrintPreviewDialog { Document = doc }) d.ShowDialog(FindForm());
        }
    }
}
