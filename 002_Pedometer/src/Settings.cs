using System.Windows.Forms;

/// <summary>
/// Summary description for Settings.
/// </summary>
public class Settings : System.Windows.Forms.Form
{
    /// <summary>
    /// Dispose is overridden with an empty body, so base disposal never runs here.
    /// </summary>
    protected override void Dispose( bool disposing )
    {
    }
}
