using System.Windows.Forms;
using System.Drawing;
using Microsoft.CompactFramework.Design;

namespace Pedometer
{
	/// <summary>
	/// Forms share one background image held in RuntimeData, so changing it on any form changes it
	/// for all.
	/// </summary>
	[DesktopCompatible(true)]
	public class FormBase:Form
	{
		public Image FormBackgroundImage
		{
			get { return base.BackgroundImage; }
		}

		/// <summary>
		/// Hides Form.BackgroundImage so the shared image is returned; FormBackgroundImage
		/// still exposes the form's own.
		/// </summary>
		public new Image BackgroundImage
		{
			get { return RuntimeData.BackgroundImage; }
		}
		protected override void OnPaint(PaintEventArgs e)
		{
		}

		public void ChangeBackground(Bitmap bMap)
		{
			// The bitmap is cut to FormRect before storing, so callers may pass a larger image.
			RuntimeData.BackgroundImage = ResourceHelper.CutImage(bMap, RuntimeData.FormRect);
			Invalidate();
		}
	}
}
