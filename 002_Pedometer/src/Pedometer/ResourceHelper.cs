using System.Drawing;

namespace Pedometer
{
	public static class ResourceHelper
	{
		/// <summary>
		/// The part of the bitmap inside the rectangle.
		/// </summary>
		public static Bitmap CutImage(Bitmap bitmap, Rectangle rect)
		{
			return bitmap.Clone(rect, bitmap.PixelFormat);
		}
	}
}
