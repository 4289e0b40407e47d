// Stand-in for the Windows Forms chart control (System.Windows.Forms.DataVisualization.Charting),
// whose Mono build throws NotImplementedException from BeginInit and from adding an area, legend or
// series. The chart keeps its areas, legends and series with their points, and draws each series
// as a plain line over the area, with its name. Only the members that the program calls are here.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;

namespace System.Windows.Forms.DataVisualization.Charting
{
    public enum SeriesChartType { Point, FastPoint, Bubble, Line, Spline, StepLine, FastLine, Bar, Column, Pie }
    public enum MarkerStyle { None, Square, Circle, Diamond, Triangle, Cross, Star4, Star5, Star6, Star10 }

    public class NamedCollection<T> : Collection<T> where T : class
    {
        private readonly Func<T, string> name;
        internal NamedCollection(Func<T, string> name) { this.name = name; }
        public T this[string key] => this.First(x => name(x) == key);
    }

    public class LabelStyle { public int Angle { get; set; } }

    public class Axis
    {
        public bool IsLabelAutoFit { get; set; } = true;
        public double Interval { get; set; }
        public string Title { get; set; } = "";
        public bool IsMarksNextToAxis { get; set; } = true;
        public LabelStyle LabelStyle { get; } = new LabelStyle();
    }

    public class ChartArea
    {
        public string Name { get; set; } = "";
        public Axis AxisX { get; } = new Axis();
        public Axis AxisY { get; } = new Axis();
    }

    public class Legend { public string Name { get; set; } = ""; }

    public class DataPoint
    {
        public double XValue { get; set; }
        public double[] YValues { get; set; }
    }

    public class DataPointCollection : Collection<DataPoint>
    {
        public int AddXY(object xValue, params object[] yValue)
        {
            Add(new DataPoint { XValue = Convert.ToDouble(xValue), YValues = yValue.Select(Convert.ToDouble).ToArray() });
            return Count - 1;
        }
    }

    public class Series
    {
        public Series() { }
        public Series(string name) { Name = name; }
        public string Name { get; set; } = "";
        public string ChartArea { get; set; } = "";
        public string Legend { get; set; } = "";
        public SeriesChartType ChartType { get; set; } = SeriesChartType.Column;
        public int YValuesPerPoint { get; set; } = 1;
        public int BorderWidth { get; set; } = 1;
        public MarkerStyle MarkerStyle { get; set; }
        public int MarkerSize { get; set; } = 5;
        public DataPointCollection Points { get; } = new DataPointCollection();
    }

    public class Chart : Control, ISupportInitialize
    {
        public Chart() { SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true); BackColor = Color.White; }
        public NamedCollection<ChartArea> ChartAreas { get; } = new NamedCollection<ChartArea>(a => a.Name);
        public NamedCollection<Legend> Legends { get; } = new NamedCollection<Legend>(l => l.Name);
        public NamedCollection<Series> Series { get; } = new NamedCollection<Series>(s => s.Name);
        /// <summary>
        /// BeginInit and EndInit do nothing here, unlike the library's chart, which holds back its
        /// layout between the two calls.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>
        /// The library draws each series by its ChartType inside its chart area, with axes, legend
        /// and markers. This stub instead draws every series as a line across the whole control,
        /// using each point's first Y value, and lists the series names at the top left.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var points = Series.SelectMany(s => s.Points).ToList();
            double minX = points.Count > 0 ? points.Min(p => p.XValue) : 0, maxX = points.Count > 0 ? points.Max(p => p.XValue) : 1;
            double maxY = points.Count > 0 ? points.Max(p => p.YValues.FirstOrDefault()) : 1;
            Func<DataPoint, PointF> at = p => new PointF(
                (float)(20 + (Width - 40) * (maxX == minX ? 0.5 : (p.XValue - minX) / (maxX - minX))),
                (float)(Height - 20 - (Height - 40) * (maxY == 0 ? 0 : p.YValues.FirstOrDefault() / maxY)));
            int row = 0;
            foreach (var s in Series)
            {
                var pen = new Pen(Color.FromArgb(60 + 70 * row % 190, 80, 160), Math.Max(1, s.BorderWidth));
                var line = s.Points.Select(at).ToArray();
                if (line.Length > 1) e.Graphics.DrawLines(pen, line);
                e.Graphics.DrawString(s.Name, Font, Brushes.Black, 4, 4 + 14 * row++);
            }
        }
    }
}
