/*
 * A separate form type whose Dispose override likewise performs no cleanup.
 */
using System.Windows.Forms;

public class History : System.Windows.Forms.Form
{
    protected override void Dispose( bool disposing )
    {
    }
}
