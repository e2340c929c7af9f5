/*
 * A label that paints the part of its parent's IControlBackground image lying under its own
 * bounds, then draws its text aligned by TextAlign.
 */
using System.Drawing;
using System.Windows.Forms;

namespace TransparentControl
{
    public partial class TransparentLabel : TransparentControlBase
    {
        private ContentAlignment _textAlign = ContentAlignment.TopLeft;

        public TransparentLabel()
        {
        }

        public ContentAlignment TextAlign
        {
            set
            {
                _textAlign = value;
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            // The part of the parent's background that the label covers, then the text over it.
            IControlBackground background = Parent as IControlBackground;
            if (background != null && background.BackgroundImage != null)
            {
                // Bounds is in parent coordinates, so it selects the background pixels behind the
                // label.
                e.Graphics.DrawImage(background.BackgroundImage, ClientRectangle, Bounds, GraphicsUnit.Pixel);
            }
            int align = (int)_textAlign;
            using (StringFormat format = new StringFormat())
            using (SolidBrush brush = new SolidBrush(ForeColor))
            {
                // Center values are 0x2, 0x20 and 0x200, and right values are 0x4, 0x40 and 0x400.
                // For example, MiddleRight (0x40) gives Far.
                format.Alignment = (align & 0x222) != 0 ? StringAlignment.Center : (align & 0x444) != 0 ? StringAlignment.Far : StringAlignment.Near;
                // Bottom values are 0x100 and up, and middle values are 0x10 to 0x40. For example,
                // BottomLeft (0x100) gives Far.
                format.LineAlignment = align >= 0x100 ? StringAlignment.Far : align >= 0x10 ? StringAlignment.Center : StringAlignment.Near;
                e.Graphics.DrawString(Text, Font, brush, ClientRectangle, format);
            }
        }
    }
}
