/*
 * Checks that a label draws the slice of its form's background it covers, here red beside a blue
 * strip, and aligns its text right; the test form hands out the background through
 * IControlBackground.
 */
using System.Drawing;
using System.Windows.Forms;
using TransparentControl;
using Xunit;

public class TransparentLabelTests
{
    /// <summary>
    /// A form that hands its controls a background, as the program's FormBase does.
    /// </summary>
    class BackgroundForm : Form, IControlBackground
    {
        /// <summary>
        /// new hides Form.BackgroundImage, so the form itself paints no image.
        /// </summary>
        public new Image BackgroundImage { get; set; }
    }

    [Fact]
    public void DrawsItsTextAlignedOverTheBackgroundItCovers()
    {
        // Blue left of x = 50, red from there on: the label at x = 50 covers red alone.
        Bitmap background = new Bitmap(240, 268);
        using (Graphics g = Graphics.FromImage(background))
        {
            g.Clear(Color.Red);
            g.FillRectangle(Brushes.Blue, 0, 0, 50, 268);
        }
        using (BackgroundForm form = new BackgroundForm { BackgroundImage = background })
        {
            TransparentLabel label = new TransparentLabel { Location = new Point(50, 20), Size = new Size(150, 30), ForeColor = Color.Black, Text = "II" };
            label.TextAlign = ContentAlignment.TopRight;
            form.Controls.Add(label);
            Bitmap drawn = new Bitmap(150, 30);
            label.DrawToBitmap(drawn, new Rectangle(0, 0, 150, 30));

            // Pixel (0, 0) lies at form x = 50, so red shows the background was offset by the
            // label's location.
            Assert.Equal(Color.Red.ToArgb(), drawn.GetPixel(0, 0).ToArgb());
            bool left = false, right = false;
            for (int x = 0; x < 150; x++)
                for (int y = 0; y < 30; y++)
                    if (drawn.GetPixel(x, y).R < 128)
                    {
                        // Dark pixels are text; TopRight alignment keeps them in the right half.
                        left |= x < 75;
                        right |= x >= 75;
                    }
            Assert.False(left);
            Assert.True(right);
        }
    }
}
