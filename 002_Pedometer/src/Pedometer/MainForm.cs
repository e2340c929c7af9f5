/*
 * Main window and program entry. Main starts EventProcess.exe and then runs this form's message
 * loop. On disposal, it stops timeBase if random mode is on and stores the runtime data before the
 * base cleanup.
 */
using System.Runtime.InteropServices;
using System.Windows.Forms;
using System.ComponentModel.Design;
using Microsoft.CompactFramework.Design;

namespace Pedometer
{
	[DesktopCompatible(true)]
	public partial class MainForm : FormBase
	{
		public MainForm()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
		}


		public static void Main()
		{
			// Process.Start does not wait, so the helper runs alongside the form.
			System.Diagnostics.Process.Start("EventProcess.exe", "");
			Application.Run(new MainForm());
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if (disposing)
			{
				if (RuntimeData.Config.IsRandom)
				{
					timeBase.Enabled = false;
				}
				RuntimeData.StoreData();
			}

			base.Dispose(disposing);
		}

		[DllImport("EventProcess2.dll")]
		public static extern void SystemTimerReset();

	}
}
