// Stand-in for the MSChart ActiveX chart (AxMSChart20Lib.AxMSChart and the MSChart20Lib types):
// a plain Control, not an AxHost, that keeps the chart settings the program makes and draws the
// XY traces it is given. Only the members the program calls are here.
namespace MSChart20Lib
{
    public enum VtChChartType { VtChChartType2dXY }
    public enum VtChAxisId { VtChAxisIdX, VtChAxisIdY }
    public enum VtPenStyle { VtPenStyleDitted }
}

namespace AxMSChart20Lib
{
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Drawing;
    using System.Windows.Forms;
    using MSChart20Lib;

    public class AxisTitle { public string Text { get; set; } }
    public class Pen { public VtPenStyle Style { get; set; } public VtColor VtColor { get; } = new VtColor(); }
    public class AxisGrid { public Pen MajorPen { get; } = new Pen(); public Pen MinorPen { get; } = new Pen(); }
    public class Intersection { public bool Auto { get; set; } = true; }
    public class ValueScale
    {
        public bool Auto { get; set; } = true;
        public double Minimum { get; set; }
        public double Maximum { get; set; }
        public short MajorDivision { get; set; } = 5;
        public short MinorDivision { get; set; }
    }
    public class Axis
    {
        public AxisTitle AxisTitle { get; } = new AxisTitle();
        public AxisGrid AxisGrid { get; } = new AxisGrid();
        public Intersection Intersection { get; } = new Intersection();
        public ValueScale ValueScale { get; } = new ValueScale();
    }
    public class VtColor
    {
        public Color Color { get; private set; } = Color.Red;
        public void Set(short red, short green, short blue) { Color = Color.FromArgb(red, green, blue); }
    }
    public class Series
    {
        public Pen Pen { get; } = new Pen();
        public string LegendText { get; set; }
    }
    public class Plot
    {
        readonly Dictionary<VtChAxisId, Axis> axes = new Dictionary<VtChAxisId, Axis>();
        readonly Dictionary<short, Series> series = new Dictionary<short, Series>();
        public bool UniformAxis { get; set; }
        public bool DataSeriesInRow { get; set; }
        public Axis Axis(VtChAxisId axisId, object index = null)
        {
            Axis a;
            if (!axes.TryGetValue(axisId, out a)) axes[axisId] = a = new Axis();
            return a;
        }
        public Series SeriesCollection(short index)
        {
            Series s;
            // Any index yields a Series, made on first use here, whereas MSChart's series
            // collection raises an error for an index past its series.
            if (!series.TryGetValue(index, out s)) series[index] = s = new Series();
            return s;
        }
    }

    public class _DMSChartEvents_PointSelectedEvent : EventArgs
    {
        public short series, dataPoint, mouseFlags, cancel;
        public _DMSChartEvents_PointSelectedEvent(short series, short dataPoint) { this.series = series; this.dataPoint = dataPoint; }
    }
    public class _DMSChartEvents_MouseUpEvent : EventArgs
    {
        public short button, shift;
        public int x, y;
        public _DMSChartEvents_MouseUpEvent(short button, short shift, int x, int y) { this.button = button; this.shift = shift; this.x = x; this.y = y; }
    }
    public delegate void _DMSChartEvents_PointSelectedEventHandler(object sender, _DMSChartEvents_PointSelectedEvent e);
    public delegate void _DMSChartEvents_MouseUpEventHandler(object sender, _DMSChartEvents_MouseUpEvent e);

    public class AxMSChart : Control, ISupportInitialize
    {
        float[,] data = new float[0, 0];
        static readonly Color[] DefaultColors = { Color.Red, Color.Blue, Color.Green, Color.Orange, Color.Purple };

        public AxMSChart() { SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint | ControlStyles.OptimizedDoubleBuffer, true); BackColor = Color.White; }

        public event _DMSChartEvents_PointSelectedEventHandler PointSelected;
        public event _DMSChartEvents_MouseUpEventHandler MouseUpEvent;

        /// <summary>
        /// The state is only stored here, whereas AxHost applies the persisted OCX state to the
        /// control.
        /// </summary>
        [Browsable(false)] public AxHost.State OcxState { get; set; }
        public object DataSource { get; set; }
        /// <summary>
        /// The chart type is kept but not used here, since drawing always treats row pairs as x and
        /// y, whereas MSChart draws by its chart type.
        /// </summary>
        public VtChChartType chartType { get; set; }
        [Browsable(false)] public Plot Plot { get; } = new Plot();
        public short ColumnCount { get; set; }
        /// <summary>
        /// RowCount can only be read here, taken from the first dimension of ChartData, whereas
        /// MSChart lets the program set it.
        /// </summary>
        public short RowCount { get { return (short)data.GetLength(0); } }
        public bool ShowLegend { get; set; }

        /// <summary>
        /// The chart's data grid; with DataSeriesInRow each row is a series, and the 2dXY chart
        /// draws each pair of rows as x and y.
        /// </summary>
        [Browsable(false)]
        public object ChartData
        {
            get { return data; }
            // Only a float[,] is taken here, and any other value throws InvalidCastException.
            // MSChart also accepts other arrays, including label strings in the first row or
            // column.
            set { data = (float[,])value; ColumnCount = (short)Math.Min(short.MaxValue, data.GetLength(1)); Invalidate(); }
        }

        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>
        /// Puts a picture of the chart on the clipboard.
        /// </summary>
        public void EditCopy()
        {
            // The clipboard keeps the bitmap and hands it on when it is pasted, so it stays undisposed.
            var bmp = new Bitmap(Math.Max(1, Width), Math.Max(1, Height));
            using (Graphics g = Graphics.FromImage(bmp)) DrawTo(g, new Rectangle(0, 0, bmp.Width, bmp.Height));
            // Only this bitmap goes on the clipboard, whereas MSChart copies the chart as a
            // Windows metafile.
            Clipboard.SetImage(bmp);
        }

        /// <summary>
        /// The chart's property pages: a modal dialog with a property grid on this chart.
        /// </summary>
        public void ShowPropertyPages()
        {
            using (var dlg = new Form { Text = "Chart Properties", Width = 360, Height = 420, StartPosition = FormStartPosition.CenterParent })
            {
                dlg.Controls.Add(new PropertyGrid { Dock = DockStyle.Fill, SelectedObject = this });
                dlg.ShowDialog(FindForm());
            }
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            DrawTo(e.Graphics, ClientRectangle);
        }

        Rectangle PlotArea(Rectangle r) { return new Rectangle(r.Left + 60, r.Top + 10, Math.Max(1, r.Width - 80), Math.Max(1, r.Height - 60)); }
        int Traces { get { return data.GetLength(0) / 2; } }
        int Points { get { return Math.Min(ColumnCount, data.GetLength(1)); } }

        /// <summary>
        /// The limits of one axis: its fixed Minimum and Maximum, or with ValueScale.Auto the
        /// extent of the data in the rows of that axis (even rows x, odd rows y).
        /// </summary>
        void Limits(VtChAxisId id, out double lo, out double hi)
        {
            ValueScale vs = Plot.Axis(id).ValueScale;
            lo = vs.Minimum; hi = vs.Maximum;
            if (vs.Auto)
            {
                lo = double.MaxValue; hi = double.MinValue;
                for (int s = 0; s < Traces; s++)
                    for (int i = 0; i < Points; i++)
                    {
                        double v = data[2 * s + (id == VtChAxisId.VtChAxisIdX ? 0 : 1), i];
                        lo = Math.Min(lo, v); hi = Math.Max(hi, v);
                    }
                if (lo > hi) { lo = 0; hi = 1; }
            }
            if (hi <= lo) { hi = lo + 1; }
        }

        void DrawTo(Graphics g, Rectangle r)
        {
            g.Clear(BackColor);
            Rectangle p = PlotArea(r);
            double x0, x1, y0, y1;
            Limits(VtChAxisId.VtChAxisIdX, out x0, out x1);
            Limits(VtChAxisId.VtChAxisIdY, out y0, out y1);
            Axis ax = Plot.Axis(VtChAxisId.VtChAxisIdX), ay = Plot.Axis(VtChAxisId.VtChAxisIdY);
            using (var grid = new System.Drawing.Pen(Color.LightGray) { DashStyle = System.Drawing.Drawing2D.DashStyle.Dot })
            {
                int nx = Math.Max((int)ax.ValueScale.MajorDivision, 1), ny = Math.Max((int)ay.ValueScale.MajorDivision, 1);
                for (int i = 1; i < nx; i++) g.DrawLine(grid, p.Left + i * p.Width / nx, p.Top, p.Left + i * p.Width / nx, p.Bottom);
                for (int i = 1; i < ny; i++) g.DrawLine(grid, p.Left, p.Top + i * p.Height / ny, p.Right, p.Top + i * p.Height / ny);
            }
            g.DrawRectangle(Pens.Black, p);
            g.DrawString(x0.ToString("G4") + " .. " + x1.ToString("G4") + "   " + ax.AxisTitle.Text, Font, Brushes.Black, p.Left, p.Bottom + 8);
            g.DrawString(ay.AxisTitle.Text + "   " + y0.ToString("G4") + " .. " + y1.ToString("G4"), Font, Brushes.Black, r.Left + 2, p.Bottom + 26);
            g.SetClip(p);
            for (int s = 0; s < Traces; s++)
            {
                if (Points < 2) break;
                var pts = new PointF[Points];
                for (int i = 0; i < Points; i++)
                    pts[i] = new PointF((float)(p.Left + (data[2 * s, i] - x0) / (x1 - x0) * p.Width), (float)(p.Bottom - (data[2 * s + 1, i] - y0) / (y1 - y0) * p.Height));
                using (var pen = new System.Drawing.Pen(SeriesColor(s))) g.DrawLines(pen, pts);
            }
            g.ResetClip();
            if (ShowLegend)
                for (int s = 0; s < Traces; s++)
                    using (var b = new SolidBrush(SeriesColor(s)))
                        g.DrawString(Plot.SeriesCollection((short)(s + 1)).LegendText ?? ("Trace " + (s + 1)), Font, b, p.Right - 140, p.Top + 4 + 14 * s);
        }

        Color SeriesColor(int s)
        {
            return Plot.SeriesCollection((short)(s + 1)).Pen.VtColor.Color;
        }

        /// <summary>
        /// A click near a drawn point selects it: PointSelected gets its 1-based column.
        /// </summary>
        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            short button = (short)(e.Button == MouseButtons.Right ? 2 : e.Button == MouseButtons.Middle ? 4 : 1);
            // shift is always 0 here, unlike MSChart, which passes the Shift, Ctrl and Alt keys
            // held at the time.
            if (MouseUpEvent != null) MouseUpEvent(this, new _DMSChartEvents_MouseUpEvent(button, 0, e.X, e.Y));
            if (button != 1 || PointSelected == null) return;
            Rectangle p = PlotArea(ClientRectangle);
            double x0, x1, y0, y1;
            Limits(VtChAxisId.VtChAxisIdX, out x0, out x1);
            Limits(VtChAxisId.VtChAxisIdY, out y0, out y1);
            for (int s = 0; s < Traces; s++)
            {
                int best = -1;
                double bestDist = 8;
                for (int i = 0; i < Points; i++)
                {
                    double dx = p.Left + (data[2 * s, i] - x0) / (x1 - x0) * p.Width - e.X;
                    double dy = p.Bottom - (data[2 * s + 1, i] - y0) / (y1 - y0) * p.Height - e.Y;
                    double d = Math.Sqrt(dx * dx + dy * dy);
                    if (d < bestDist) { bestDist = d; best = i; }
                }
                // mouseFlags stays 0 in this stub, whereas MSChart reports in it the keys held at
                // the click.
                if (best >= 0) { PointSelected(this, new _DMSChartEvents_PointSelectedEvent((short)(s + 1), (short)(best + 1))); return; }
            }
        }
    }
}
