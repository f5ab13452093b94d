// Stand-in for PureComponents.NicePanel's style and image types, as the designers set them.
using System.Drawing;

namespace PureComponents.NicePanel
{
    public enum BorderStyle { None, Squared }
    public enum CaptionAlign { Left, Near }
    public enum ContainerImageSize { Small, Medium }
    public enum FillStyle { Gradient, VerticalFade, VerticalFading, HorizontalFading, DiagonalForward, DiagonalBackward }
    public enum ImageClipArt { None, Configure }
    public enum MouseMoveTarget { None, ControlForm, AllFormUpdate }
    public enum PanelHeaderSize { Small, Medium, Normal, Large }
    public enum Shape { Rectangular, Rounded }

    public class HeaderImage
    {
        public ImageClipArt ClipArt { get; set; }
        public Image Image { get; set; }
    }

    public class ContainerImage : HeaderImage
    {
        public ContentAlignment Alignment { get; set; }
        public ContainerImageSize Size { get; set; }
        public int Transparency { get; set; }
    }

    public class ContainerStyle
    {
        public Color BackColor { get; set; } = SystemColors.Control;
        public Color BaseColor { get; set; }
        public Color BorderColor { get; set; } = SystemColors.ControlDark;
        public BorderStyle BorderStyle { get; set; }
        public CaptionAlign CaptionAlign { get; set; }
        public Color FadeColor { get; set; } = SystemColors.Control;
        public FillStyle FillStyle { get; set; }
        public Color FlashItemBackColor { get; set; }
        public Color FocusItemBackColor { get; set; }
        public Font Font { get; set; }
        public Color ForeColor { get; set; }
        /// <summary>
        /// This stub never reads Shape, so a Rounded panel is still drawn with square corners.
        /// </summary>
        public Shape Shape { get; set; }
    }

    public class PanelHeaderStyle
    {
        public Color BackColor { get; set; } = SystemColors.ActiveCaption;
        public Color ButtonColor { get; set; } = SystemColors.Control;
        public Color FadeColor { get; set; } = SystemColors.ActiveCaption;
        public FillStyle FillStyle { get; set; }
        public Color FlashBackColor { get; set; }
        public Color FlashFadeColor { get; set; }
        public Color FlashForeColor { get; set; }
        public Font Font { get; set; } = SystemFonts.CaptionFont;
        public Color ForeColor { get; set; } = SystemColors.ActiveCaptionText;
        public PanelHeaderSize Size { get; set; } = PanelHeaderSize.Normal;
    }

    public class PanelStyle
    {
        public ContainerStyle ContainerStyle { get; set; } = new ContainerStyle();
        public PanelHeaderStyle FooterStyle { get; set; } = new PanelHeaderStyle { Size = PanelHeaderSize.Small };
        public PanelHeaderStyle HeaderStyle { get; set; } = new PanelHeaderStyle();
    }
}
