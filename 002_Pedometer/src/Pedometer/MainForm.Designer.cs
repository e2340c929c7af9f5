namespace Pedometer
{
	public partial class MainForm
	{
		private System.Windows.Forms.Timer timeBase;

		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.timeBase = new System.Windows.Forms.Timer();
			this.SuspendLayout();
			//
			// MainForm
			//
			this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
			this.ClientSize = new System.Drawing.Size(240, 268);
			this.Name = "MainForm";
			this.Text = "Pedometer";
			this.ResumeLayout(false);
		}
	}
}
