using System.Drawing;

/// <summary>
/// Summary description for IControlBackground.
/// </summary>
public interface IControlBackground
{
    /// <summary>
    /// Lets controls read a background image from the form that owns them.
    /// </summary>
    Image BackgroundImage
    {
        get;
    }
}
