// Stand-in for SteepValley.Windows.Forms' ThemedControls.XPTaskBox, a panel under a coloured header band.
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace SteepValley.Windows.Forms.ThemedControls
{
    public enum ThemeStyle { Standard_Blue }

    public class ThemeFormat
    {
        public Color BodyColor { get; set; } = SystemColors.Window;
        public Font BodyFont { get; set; }
        public Color BodyTextColor { get; set; }
        public Color BorderColor { get; set; } = SystemColors.Window;
        /// <summary>
        /// In this stub the chevron bitmaps are held but never drawn, and the box has no collapse
        /// control, unlike the library's task box, which shows a chevron to collapse it.
        /// </summary>
        public Bitmap ChevronDown { get; set; }
        public Bitmap ChevronDownHighlight { get; set; }
        public Bitmap ChevronUp { get; set; }
        public Bitmap ChevronUpHighlight { get; set; }
        public Font HeaderFont { get; set; } = SystemFonts.DefaultFont;
        public Color HeaderTextColor { get; set; } = SystemColors.ActiveCaptionText;
        public Color HeaderTextHighlightColor { get; set; }
        public Color LeftHeaderColor { get; set; } = SystemColors.ActiveCaption;
        public Color RightHeaderColor { get; set; } = SystemColors.ActiveCaption;
    }

    public class XPTaskBox : Panel
    {
        const int HeaderTop = 12, HeaderHeight = 25;
        string headerText = "";

        public XPTaskBox()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
        }

        /// <summary>
        /// Theme is only stored in this stub: choosing it leaves ThemeFormat's colours unchanged,
        /// whereas the library takes them from the chosen theme.
        /// </summary>
        public ThemeStyle Theme { get; set; }

        public ThemeFormat ThemeFormat { get; } = new ThemeFormat();

        public string HeaderText
        {
            get => headerText;
            set { headerText = value ?? ""; Invalidate(); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var f = ThemeFormat;
            var g = e.Graphics;
            var header = new Rectangle(0, HeaderTop, Width, HeaderHeight);
            var body = new Rectangle(0, header.Bottom, Width - 1, Height - header.Bottom - DockPadding.Bottom - 1);
            if (header.Width <= 0 || body.Height <= 0)
                return;
            // From points: Mono draws nothing with a gradient made from a rectangle far from the origin
            using (var b = new LinearGradientBrush(new Point(-1, 0), new Point(Width + 1, 0), f.LeftHeaderColor, f.RightHeaderColor))
                g.FillRectangle(b, header);
            using (var b = new SolidBrush(f.BodyColor))
                g.FillRectangle(b, body);
            using (var p = new Pen(f.BorderColor))
                g.DrawRectangle(p, body);
            var text = new Rectangle(header.X + 10, header.Y, header.Width - 12, header.Height);
            TextRenderer.DrawText(g, headerText, f.HeaderFont, text, f.HeaderTextColor,
                TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
        }
    }
}
