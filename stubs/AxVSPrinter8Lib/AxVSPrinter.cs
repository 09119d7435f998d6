// Stand-in for the VSPrinter print-preview control (AxVSPrinter8Lib.AxVSPrinter and the
// VSPrinter8Lib enums), which this machine has no copy of. A plain Windows Forms control with only
// the members PrivoRo's report code calls: between StartDoc and EndDoc it keeps each page the code
// writes (text boxes with their font and alignment, lines, rectangles and polygons with the pen and
// brush of the moment, page breaks), in twips on an A4 page, and its preview paints the kept pages
// one under the other at the Zoom percentage. It does no printer work: PrintDoc keeps the document.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Windows.Forms;

namespace VSPrinter8Lib
{
    public enum PaperSizeSettings { pprA4 = 9 }
    public enum OrientationSettings { orPortrait, orLandscape }
    public enum PageBorderSettings { pbNone }
    public enum BrushStyleSettings { bsSolid, bsTransparent }
    public enum PenStyleSettings { psSolid, psDash, psDot }
    public enum TextAlignSettings { taLeftMiddle, taCenterMiddle, taRightMiddle }
    public enum DrawSettings { doNothing, doLine }
}

namespace AxVSPrinter8Lib
{
    using VSPrinter8Lib;

    public class AxVSPrinter : ScrollableControl, ISupportInitialize
    {
        private const float TwipsPerInch = 1440f;
        private const float PageWidth = 11906f;   // A4 in twips
        private const float PageHeight = 16838f;
        private const float PageGap = 200f;

        /// <summary>One drawing step of a page, in twips.</summary>
        private readonly List<List<Action<Graphics>>> pages = new List<List<Action<Graphics>>>();
        private List<Action<Graphics>> page;

        public AxVSPrinter()
        {
            AutoScroll = true;
            BackColor = Color.Gray;
            DoubleBuffered = true;
            FontName = "Arial";
            FontSize = 10;
            PenColor = Color.Black;
            BrushColor = Color.White;
            PenWidth = 10;
            Zoom = 100;
        }

        public AxHost.State OcxState { get; set; }
        public double Zoom { get; set; }
        public PaperSizeSettings PaperSize { get; set; }
        public OrientationSettings Orientation { get; set; }
        public PageBorderSettings PageBorder { get; set; }
        public double MarginLeft { get; set; }
        public double MarginTop { get; set; }
        public double MarginRight { get; set; }
        public double MarginBottom { get; set; }
        public double IndentLeft { get; set; }
        public double IndentRight { get; set; }
        public string Footer { get; set; }
        public bool Preview { get; set; }
        public string FontName { get; set; }
        public float FontSize { get; set; }
        public bool FontBold { get; set; }
        public bool FontUnderline { get; set; }
        public TextAlignSettings TextAlign { get; set; }
        public Color PenColor { get; set; }
        public int PenWidth { get; set; }
        public PenStyleSettings PenStyle { get; set; }
        public Color BrushColor { get; set; }
        public BrushStyleSettings BrushStyle { get; set; }
        public double X1 { get; set; }
        public double Y1 { get; set; }
        public double X2 { get; set; }
        public double Y2 { get; set; }

        /// <summary>doLine draws a line from (X1, Y1) to (X2, Y2).</summary>
        public DrawSettings Draw
        {
            set
            {
                if (value == DrawSettings.doLine)
                {
                    DrawLine(X1, Y1, X2, Y2);
                }
            }
        }

        /// <summary>Points "x y,x y,...": a closed shape filled with the brush, outlined with the pen.</summary>
        public string Polygon
        {
            set
            {
                var points = new List<PointF>();
                foreach (string pair in value.Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries))
                {
                    string[] xy = pair.Trim().Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
                    points.Add(new PointF(float.Parse(xy[0], CultureInfo.InvariantCulture), float.Parse(xy[1], CultureInfo.InvariantCulture)));
                }
                PointF[] shape = points.ToArray();
                Brush brush = NewBrush();
                Pen pen = NewPen();
                Add(g =>
                {
                    if (brush != null) g.FillPolygon(brush, shape);
                    g.DrawPolygon(pen, shape);
                });
            }
        }

        public void BeginInit()
        {
        }

        public void EndInit()
        {
        }

        public void StartDoc()
        {
            pages.Clear();
            NewPage();
        }

        public void NewPage()
        {
            page = new List<Action<Graphics>>();
            pages.Add(page);
        }

        public void EndDoc()
        {
            float scale = Scale;
            AutoScrollMinSize = new Size((int)((PageWidth + 2 * PageGap) * scale), (int)(pages.Count * (PageHeight + PageGap) * scale + PageGap * scale));
            Invalidate();
        }

        public void KillDoc()
        {
            pages.Clear();
            page = null;
            Invalidate();
        }

        public void PrintDoc()
        {
        }

        public void DrawLine(double x1, double y1, double x2, double y2)
        {
            Pen pen = NewPen();
            Add(g => g.DrawLine(pen, (float)x1, (float)y1, (float)x2, (float)y2));
        }

        public void DrawRectangle(double x1, double y1, double x2, double y2, double radius1 = 0, double radius2 = 0)
        {
            Pen pen = NewPen();
            Brush brush = NewBrush();
            RectangleF r = RectangleF.FromLTRB((float)Math.Min(x1, x2), (float)Math.Min(y1, y2), (float)Math.Max(x1, x2), (float)Math.Max(y1, y2));
            Add(g =>
            {
                if (brush != null) g.FillRectangle(brush, r);
                g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height);
            });
        }

        /// <summary>Text in the box, aligned as TextAlign says, in the current font; shade fills the box grey first.</summary>
        public void TextBox(string text, double left, double top, double width, double height, bool wordWrap = false, bool calcOnly = false, bool shade = false)
        {
            if (calcOnly) return;
            var format = new StringFormat { LineAlignment = StringAlignment.Center };
            format.Alignment = TextAlign == TextAlignSettings.taCenterMiddle ? StringAlignment.Center
                : TextAlign == TextAlignSettings.taRightMiddle ? StringAlignment.Far : StringAlignment.Near;
            format.FormatFlags |= StringFormatFlags.NoClip;
            if (!wordWrap) format.FormatFlags |= StringFormatFlags.NoWrap;
            FontStyle style = FontBold ? FontStyle.Bold : FontStyle.Regular;
            var font = new Font(FontName, FontSize * 20f, style, GraphicsUnit.Pixel);   // points in twips
            var box = new RectangleF((float)left, (float)top, (float)width, (float)height);
            bool underline = FontUnderline;
            Add(g =>
            {
                if (shade) g.FillRectangle(Brushes.LightGray, box);
                g.DrawString(text, font, Brushes.Black, box, format);
                if (!underline) return;
                // A thin line under the text: GDI+ paints a font's own underline at twips scale as a block.
                SizeF size = g.MeasureString(text, font, box.Size, format);
                float x = format.Alignment == StringAlignment.Near ? box.X
                    : format.Alignment == StringAlignment.Center ? box.X + (box.Width - size.Width) / 2 : box.Right - size.Width;
                float y = box.Y + (box.Height + size.Height) / 2;   // the foot of the text's line
                using (var pen = new Pen(Color.Black, font.Size / 16))
                    g.DrawLine(pen, x, y, x + size.Width, y);
            });
        }

        private float Scale => (float)(Zoom / 100.0 * 96.0 / TwipsPerInch);

        private void Add(Action<Graphics> step)
        {
            if (page == null) NewPage();
            page.Add(step);
        }

        private Pen NewPen()
        {
            var pen = new Pen(PenColor, PenWidth);
            if (PenStyle == PenStyleSettings.psDot) pen.DashStyle = DashStyle.Dot;
            else if (PenStyle == PenStyleSettings.psDash) pen.DashStyle = DashStyle.Dash;
            return pen;
        }

        private Brush NewBrush()
        {
            return BrushStyle == BrushStyleSettings.bsSolid ? new SolidBrush(BrushColor) : null;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (!Preview) return;
            float scale = Scale;
            for (int i = 0; i < pages.Count; i++)
            {
                GraphicsState state = e.Graphics.Save();
                e.Graphics.TranslateTransform(AutoScrollPosition.X + PageGap * scale, AutoScrollPosition.Y + (PageGap + i * (PageHeight + PageGap)) * scale);
                e.Graphics.ScaleTransform(scale, scale);
                e.Graphics.FillRectangle(Brushes.White, 0, 0, PageWidth, PageHeight);
                e.Graphics.SmoothingMode = SmoothingMode.AntiAlias;
                foreach (Action<Graphics> step in pages[i]) step(e.Graphics);
                e.Graphics.Restore(state);
            }
        }
    }
}
