// Stand-in for PureComponents.NicePanel's NicePanel, a panel with a header band, a footer band and header buttons.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace PureComponents.NicePanel
{
    public class NicePanel : Panel
    {
        enum HeaderButton { Close, Maximize, Minimize }

        const int ButtonSize = 16;
        string headerText = "", footerText = "";
        PanelStyle style = new PanelStyle();
        HeaderButton? pressed;

        public NicePanel()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
        }

        public bool CloseButton { get; set; }
        public bool MaximizeButton { get; set; }
        public bool MinimizeButton { get; set; }
        /// <summary>
        /// In this stub, CollapseButton and ContextMenuButton are only stored: no button is drawn
        /// or handled for them, unlike the library's header, which shows them.
        /// </summary>
        public bool CollapseButton { get; set; }
        public bool ContextMenuButton { get; set; }
        /// <summary>
        /// Here IsExpanded, OriginalHeight and OriginalFooterVisible are only stored, so the stub
        /// panel never collapses or restores its height as the library's panel does.
        /// </summary>
        public bool IsExpanded { get; set; }
        public bool OriginalFooterVisible { get; set; }
        public int OriginalHeight { get; set; }
        public ContainerImage ContainerImage { get; set; }
        public HeaderImage FooterImage { get; set; }
        public HeaderImage HeaderImage { get; set; }
        public MouseMoveTarget MouseMoveTarget { get; set; }

        public string HeaderText
        {
            get => headerText;
            set { headerText = value ?? ""; Invalidate(); }
        }

        public string FooterText
        {
            get => footerText;
            set { footerText = value ?? ""; Invalidate(); }
        }

        public PanelStyle Style
        {
            get => style;
            set { style = value; Invalidate(); }
        }

        int Border => style.ContainerStyle.BorderStyle == PureComponents.NicePanel.BorderStyle.None ? 0 : 1;

        Rectangle HeaderRect => new Rectangle(Border, Border, Width - 2 * Border, BandHeight(style.HeaderStyle));

        Rectangle FooterRect
        {
            get
            {
                int h = BandHeight(style.FooterStyle);
                return new Rectangle(Border, Height - Border - h, Width - 2 * Border, h);
            }
        }

        static int BandHeight(PanelHeaderStyle s)
        {
            switch (s.Size)
            {
                case PanelHeaderSize.Small: return 20;
                case PanelHeaderSize.Medium: return 28;
                case PanelHeaderSize.Normal: return 43;
                default: return 52;
            }
        }

        // The buttons turned on, from the header's right end
        IEnumerable<(HeaderButton, Rectangle)> Buttons()
        {
            var h = HeaderRect;
            var r = new Rectangle(h.Right - 6 - ButtonSize, h.Y + (h.Height - ButtonSize) / 2, ButtonSize, ButtonSize);
            foreach (var (on, kind) in new[] { (CloseButton, HeaderButton.Close), (MaximizeButton, HeaderButton.Maximize), (MinimizeButton, HeaderButton.Minimize) })
            {
                if (!on)
                    continue;
                yield return (kind, r);
                r.X -= ButtonSize + 2;
            }
        }

        HeaderButton? ButtonAt(Point p)
        {
            foreach (var (kind, r) in Buttons())
                if (r.Contains(p))
                    return kind;
            return null;
        }

        // The children docked over the bands show them through their transparent background
        protected override void OnSizeChanged(EventArgs e)
        {
            base.OnSizeChanged(e);
            Invalidate(true);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            var c = style.ContainerStyle;
            if (Width <= 2 * Border || Height <= 2 * Border)
                return;
            Fill(g, ClientRectangle, c.BackColor, c.FadeColor, c.FillStyle);
            int textRight = HeaderRect.Right;
            foreach (var (_, r) in Buttons())
                textRight = r.Left;
            PaintBand(g, HeaderRect, style.HeaderStyle, HeaderImage, headerText, textRight);
            PaintBand(g, FooterRect, style.FooterStyle, FooterImage, footerText, FooterRect.Right);
            foreach (var (kind, r) in Buttons())
                PaintButton(g, kind, r);
            if (Border > 0)
                using (var p = new Pen(c.BorderColor))
                    g.DrawRectangle(p, 0, 0, Width - 1, Height - 1);
        }

        // From points: Mono draws nothing with a gradient made from a rectangle far from the origin
        static void Fill(Graphics g, Rectangle r, Color from, Color to, FillStyle fill)
        {
            int x0 = r.Left - 1, y0 = r.Top - 1, x1 = r.Right + 1, y1 = r.Bottom + 1;
            var start = new Point(fill == FillStyle.DiagonalBackward ? x1 : x0, y0);
            var end = fill == FillStyle.HorizontalFading ? new Point(x1, y0)
                : fill == FillStyle.DiagonalForward ? new Point(x1, y1) : new Point(x0, y1);
            using (var b = new LinearGradientBrush(start, end, from, to))
                g.FillRectangle(b, r);
        }

        static void PaintBand(Graphics g, Rectangle r, PanelHeaderStyle s, HeaderImage image, string text, int textRight)
        {
            Fill(g, r, s.BackColor, s.FadeColor, s.FillStyle);
            int x = r.X + 6;
            var img = image?.Image;
            if (img != null)
            {
                int h = Math.Min(img.Height, r.Height - 4), w = img.Width * h / img.Height;
                g.DrawImage(img, x, r.Y + (r.Height - h) / 2, w, h);
                x += w + 6;
            }
            TextRenderer.DrawText(g, text, s.Font, new Rectangle(x, r.Y, textRight - x, r.Height), s.ForeColor,
                TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix);
        }

        void PaintButton(Graphics g, HeaderButton kind, Rectangle r)
        {
            var s = style.HeaderStyle;
            using (var b = new SolidBrush(s.ButtonColor))
                g.FillRectangle(b, r);
            using (var p = new Pen(s.FadeColor, 2))
            {
                var m = Rectangle.Inflate(r, -4, -4);
                if (kind == HeaderButton.Close)
                {
                    g.DrawLine(p, m.Left, m.Top, m.Right, m.Bottom);
                    g.DrawLine(p, m.Left, m.Bottom, m.Right, m.Top);
                }
                else if (kind == HeaderButton.Maximize)
                    g.DrawRectangle(p, m);
                else
                    g.DrawLine(p, m.Left, m.Bottom, m.Right, m.Bottom);
            }
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            pressed = ButtonAt(e.Location);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            var form = FindForm();
            var button = ButtonAt(e.Location);
            if (form == null || button != pressed)
                return;
            pressed = null;
            if (button == HeaderButton.Close)
                form.Close();
            else if (button == HeaderButton.Maximize)
                form.WindowState = form.WindowState == FormWindowState.Maximized ? FormWindowState.Normal : FormWindowState.Maximized;
            else if (button == HeaderButton.Minimize)
                form.WindowState = FormWindowState.Minimized;
        }
    }
}
