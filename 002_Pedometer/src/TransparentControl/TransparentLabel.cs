using System.Drawing;
using System.Windows.Forms;

namespace TransparentControl
{
    public partial class TransparentLabel : TransparentControlBase
    {
        public TransparentLabel()
        {
        }

        /// <summary>
        /// Write-only; the value is just stored for later use when painting.
        /// </summary>
        public ContentAlignment TextAlign
        {
            set
            {
                _textAlign = value;
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
        }
    }
}
