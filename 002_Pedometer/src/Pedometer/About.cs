using System.Windows.Forms;
using System.Drawing.Drawing2D;

namespace Pedometer
{
	public partial class About:FormBase
	{

		/// <summary>
		/// The About window draws over the shared background inherited from FormBase.
		/// </summary>
		public About()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
		}

				/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			base.Dispose( disposing );
		}
	}
}
