// Stand-in for SteepValley.Windows.Forms' XPLinkedLabelIcon, a link label with an icon before its text.
using System.Drawing;
using System.Windows.Forms;

namespace SteepValley.Windows.Forms
{
    public class XPLinkedLabelIcon : LinkLabel
    {
        const int IconSize = 16;
        Icon icon;

        public XPLinkedLabelIcon()
        {
            // LinkLabel paints its background with its text; OnPaint below draws the text only
            SetStyle(ControlStyles.Opaque, false);
        }

        public Icon Icon
        {
            get => icon;
            set { icon = value; Invalidate(); }
        }

        // The text is drawn, and hit-tested, this far right of the icon's left edge
        int Indent => icon == null ? 0 : IconSize + 2;

        // Mono's LinkLabel misplaces its text when moved right with Padding, so the text is drawn here
        protected override void OnPaint(PaintEventArgs e)
        {
            if (icon != null)
                e.Graphics.DrawIcon(icon, new Rectangle(0, (Height - IconSize) / 2, IconSize, IconSize));
            var color = !Enabled ? DisabledLinkColor : LinkVisited ? VisitedLinkColor : LinkColor;
            TextRenderer.DrawText(e.Graphics, Text, Font, new Rectangle(Indent, 0, Width - Indent, Height), color,
                TextFormatFlags.NoPrefix | TextFormatFlags.EndEllipsis);
        }

        MouseEventArgs Shift(MouseEventArgs e) => new MouseEventArgs(e.Button, e.Clicks, e.X - Indent, e.Y, e.Delta);

        protected override void OnMouseDown(MouseEventArgs e) => base.OnMouseDown(Shift(e));
        protected override void OnMouseMove(MouseEventArgs e) => base.OnMouseMove(Shift(e));
        protected override void OnMouseUp(MouseEventArgs e) => base.OnMouseUp(Shift(e));
    }
}
