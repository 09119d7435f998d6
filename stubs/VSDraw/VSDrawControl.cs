// Stand-in for the VSDraw drawing control (the ActiveX control behind AxVSDraw8Lib.AxVSDraw), which
// this machine has no copy of. A plain Windows Forms control that implements VSDraw8Lib.VSDraw and
// carries the control's CLSID as its ProgId, so that AxVSDraw finds it as CreateObject finds a
// class. It keeps what the code draws (lines from X1,Y1 to X2,Y2 when Draw is set, polygons, text
// at X1,Y1 with TextOut) with the pen, brush, font and text settings of the moment, in the user
// scale set by ScaleLeft/Top/Width/Height, and paints it on its own window; its mouse clicks and
// moves come back as the control's Click and MouseMove events in the same scale. Members the
// program does not call keep their value and do nothing more.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using IFontDisp = stdole.IFontDisp;
using IPictureDisp = stdole.IPictureDisp;
using VSDraw8Lib;

namespace VSDrawStub
{
    [ProgId("{a2b1d983-b1a8-48f9-8b4b-f8fd75df9ab7}")]
    public class VSDrawControl : Control, VSDraw8Lib.VSDraw
    {
        private readonly List<Action<Graphics>> steps = new List<Action<Graphics>>();

        public VSDrawControl()
        {
            DoubleBuffered = true;
            base.BackColor = Color.White;
            ScaleWidth = 1000;
            ScaleHeight = 1000;
            PenColor = 0;
            PenWidth = 1;
            TextColor = 0;
            FontName = "Sans Serif";
            FontSize = 9;
        }

        public event _IVSDrawEvents_ClickEventHandler Click;
        public event _IVSDrawEvents_DblClickEventHandler DblClick;
        public event _IVSDrawEvents_MouseDownEventHandler MouseDown;
        public event _IVSDrawEvents_MouseMoveEventHandler MouseMove;
        public event _IVSDrawEvents_MouseUpEventHandler MouseUp;
        public event _IVSDrawEvents_KeyDownEventHandler KeyDown;
        public event _IVSDrawEvents_KeyPressEventHandler KeyPress;
        public event _IVSDrawEvents_KeyUpEventHandler KeyUp;
        public event _IVSDrawEvents_ScrollEventHandler Scroll;

        public int hWnd => Handle.ToInt32();
        public BorderStyleSettings BorderStyle { get; set; }
        public AppearanceSettings Appearance { get; set; }
        uint IVSDraw.BackColor { get => (uint)ColorTranslator.ToOle(BackColor); set => BackColor = ColorTranslator.FromOle((int)value); }
        public MousePointerSettings MousePointer { get; set; }
        public IPictureDisp MouseIcon { get; set; }
        IFontDisp IVSDraw.Font { get; set; }
        public string FontName { get; set; }
        public float FontSize { get; set; }
        public bool FontBold { get; set; }
        public bool FontItalic { get; set; }
        public bool FontStrikethru { get; set; }
        public bool FontUnderline { get; set; }
        public short Version { get; set; }
        public double ScaleLeft { get; set; }
        public double ScaleWidth { get; set; }
        public double ScaleTop { get; set; }
        public double ScaleHeight { get; set; }
        public double X1 { get; set; }
        public double Y1 { get; set; }
        public double X2 { get; set; }
        public double Y2 { get; set; }
        public uint PenColor { get; set; }
        public double PenWidth { get; set; }
        public PenStyleSettings PenStyle { get; set; }
        public uint BrushColor { get; set; }
        public BrushStyleSettings BrushStyle { get; set; }
        public uint TextColor { get; set; }
        public double TextAngle { get; set; }
        public DrawTextAlignSettings TextAlign { get; set; }
        public DrawBackStyleSettings BackStyle { get; set; }
        public IPictureDisp Picture { get; set; }
        public uint EmptyColor { get; set; }
        public double PageWidth { get; set; }
        public double PageHeight { get; set; }
        public double LargeChangeHorz { get; set; }
        public double LargeChangeVert { get; set; }
        public double SmallChangeHorz { get; set; }
        public double SmallChangeVert { get; set; }
        public bool Track { get; set; }
        public bool MouseScroll { get; set; }
        public bool ProportionalBars { get; set; }
        public double ScrollLeft { get; set; }
        public double ScrollTop { get; set; }
        public float LineSpacing { get; set; }
        public double Zoom { get; set; }
        public ZoomModeSettings ZoomMode { get; set; }
        public bool KeepTextAspect { get; set; }
        string IVSDraw.AccessibleName { get; set; }
        string IVSDraw.AccessibleDescription { get; set; }
        public string AccessibleValue { get; set; }
        object IVSDraw.AccessibleRole { get; set; }
        public DrawActionSettings Action { set { if (value == DrawActionSettings.daClear) Clear(); } }

        /// <summary>doLine draws from (X1, Y1) to (X2, Y2).</summary>
        public DrawSettings Draw
        {
            set
            {
                if (value != DrawSettings.doLine) return;
                PointF a = new PointF((float)X1, (float)Y1), b = new PointF((float)X2, (float)Y2);
                Pen pen = NewPen();
                Add(g => g.DrawLine(pen, a, b));
            }
        }

        /// <summary>Points "x y,x y,...": filled with a solid brush, outlined with the pen.</summary>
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
                Pen pen = NewPen();
                Brush brush = BrushStyle == BrushStyleSettings.bsSolid ? new SolidBrush(ColorTranslator.FromOle((int)BrushColor)) : null;
                Add(g =>
                {
                    if (brush != null) g.FillPolygon(brush, shape);
                    g.DrawPolygon(pen, shape);
                });
            }
        }

        /// <summary>Text at (X1, Y1): left, centred on or right of X1 as TextAlign says, its top at Y1.</summary>
        public string TextOut
        {
            set
            {
                string text = value;
                float x = (float)X1, y = (float)Y1;
                // TextAngle, FontItalic and FontStrikethru are not used here, so text is always
                // upright and never italic or struck through; the real control applies them to
                // TextOut.
                Font font = new Font(FontName, FontSize, (FontBold ? FontStyle.Bold : 0) | (FontUnderline ? FontStyle.Underline : 0));
                Brush brush = new SolidBrush(ColorTranslator.FromOle((int)TextColor));
                var format = new StringFormat
                {
                    Alignment = TextAlign == DrawTextAlignSettings.tadCenter ? StringAlignment.Center
                        : TextAlign == DrawTextAlignSettings.tadRight ? StringAlignment.Far : StringAlignment.Near
                };
                Add(g =>
                {
                    // The font keeps its size in points on the screen, whatever the user scale.
                    var state = g.Save();
                    g.ResetTransform();
                    g.DrawString(text, font, brush, ToClient(x, y), format);
                    g.Restore(state);
                });
            }
        }

        /// <summary>
        /// Setting Polyline throws NotSupportedException in this stub, whereas the real control
        /// draws the given points as a connected line.
        /// </summary>
        public string Polyline { set => throw new NotSupportedException(); }

        public void Clear()
        {
            steps.Clear();
            Invalidate();
        }

        void IVSDraw.Refresh() => Invalidate();
        public void About() => throw new NotSupportedException();
        public void let_MouseIcon(IPictureDisp pVal) => MouseIcon = pVal;
        public void let_Font(IFontDisp pVal) => ((IVSDraw)this).Font = pVal;
        public void let_Picture(IPictureDisp pVal) => Picture = pVal;
        /// <summary>
        /// DrawLine, DrawRectangle, DrawEllipse, DrawCircle and DrawPicture throw
        /// NotSupportedException in this stub, whereas the real control draws the shape or picture.
        /// Only Draw, Polygon and TextOut draw anything here.
        /// </summary>
        public void DrawLine(double X1, double Y1, object X2, object Y2) => throw new NotSupportedException();
        public void DrawRectangle(double X1, double Y1, double X2, double Y2, object Radius1, object Radius2) => throw new NotSupportedException();
        public void DrawEllipse(double X1, double Y1, double X2, double Y2, object Start, object End) => throw new NotSupportedException();
        public void DrawCircle(double CenterX, double CenterY, double Radius, object Start, object End) => throw new NotSupportedException();
        public void DrawPicture(IPictureDisp Picture, double Left, double Top, double Width, double Height) => throw new NotSupportedException();
        void IVSDraw.Show() => Invalidate();
        public void Copy() => throw new NotSupportedException();
        public void Print() => throw new NotSupportedException();
        public void LoadDoc(string FileName) => throw new NotSupportedException();
        public void SaveDoc(string FileName) => throw new NotSupportedException();
        public void SetPageExtent(double PageWidth, double PageHeight) => throw new NotSupportedException();
        public void ClientToPage(ref float X, ref float Y) => throw new NotSupportedException();
        public void PageToClient(ref float X, ref float Y) => throw new NotSupportedException();
        public void PrintDoc() => throw new NotSupportedException();
        public double get_TextWidth(string Text) => throw new NotSupportedException();
        public double get_TextHeight(string Text) => throw new NotSupportedException();

        private void Add(Action<Graphics> step)
        {
            steps.Add(step);
            Invalidate();
        }

        private Pen NewPen()
        {
            // The pen is always one user unit wide, whatever PenWidth holds, whereas the real
            // control draws with PenWidth.
            var pen = new Pen(ColorTranslator.FromOle((int)PenColor), 1f);
            if (PenStyle == PenStyleSettings.psDot) pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot;
            else if (PenStyle == PenStyleSettings.psDash) pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash;
            return pen;
        }

        /// <summary>A point of the user scale in the window.</summary>
        private PointF ToClient(float x, float y) => new PointF(
            (float)((x - ScaleLeft) * ClientSize.Width / ScaleWidth),
            (float)((y - ScaleTop) * ClientSize.Height / ScaleHeight));

        /// <summary>The mouse position in the user scale.</summary>
        private PointF ToScale(Point p) => new PointF(
            (float)(ScaleLeft + p.X * ScaleWidth / Math.Max(1, ClientSize.Width)),
            (float)(ScaleTop + p.Y * ScaleHeight / Math.Max(1, ClientSize.Height)));

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            e.Graphics.ScaleTransform((float)(ClientSize.Width / ScaleWidth), (float)(ClientSize.Height / ScaleHeight));
            e.Graphics.TranslateTransform((float)-ScaleLeft, (float)-ScaleTop);
            foreach (Action<Graphics> step in steps.ToArray()) step(e.Graphics);
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            Click?.Invoke();
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            PointF p = ToScale(e.Location);
            // Of the mouse and key events, only Click and MouseMove are raised in this stub; the
            // real control also raises MouseDown, MouseUp, DblClick and the key events. shift is 1
            // only when Shift alone is held, whereas the real control reports Shift, Ctrl and Alt
            // as a bit mask.
            MouseMove?.Invoke((short)(e.Button == MouseButtons.Left ? 1 : e.Button == MouseButtons.Right ? 2 : 0), (short)(ModifierKeys == Keys.Shift ? 1 : 0), p.X, p.Y);
        }
    }
}
