/*
 * Checks state shared across forms: a background set through one form reaches another cut to 240
 * by 268, and a configuration value stored when a main form is disposed is read back on a rerun of
 * the static initializer.
 */
using System.Drawing;
using System.IO;
using Pedometer;
using Xunit;

public class OtherVersionScreensTests
{
    [Fact]
    public void ChangeBackgroundStoresTheBitmapCutToFormRectForEveryForm()
    {
        Bitmap large = new Bitmap(300, 400);
        // (239, 267) is the last pixel inside the cut.
        large.SetPixel(239, 267, Color.Red);
        using (About about = new About())
        using (MainForm main = new MainForm())
        {
            about.ChangeBackground(large);
            Bitmap shared = (Bitmap)main.BackgroundImage;
            Assert.Equal(new Size(240, 268), shared.Size);
            Assert.Equal(Color.Red.ToArgb(), shared.GetPixel(239, 267).ToArgb());
        }
    }

    [Fact]
    public void MainFormsDisposeStoresTheConfigWhichIsReadBackWhenFirstUsed()
    {
        File.Delete(Path.Combine(Path.GetDirectoryName(typeof(RuntimeData).Assembly.Location), "RuntimeData.xml"));
        RuntimeData.Config.IsRandom = true;
        new MainForm().Dispose();

        // As when the program starts again.
        typeof(RuntimeData).TypeInitializer.Invoke(null, null);
        Assert.True(RuntimeData.Config.IsRandom);
    }
}
