/*
 * A Windows Forms form whose Dispose override releases nothing itself.
 */
using System.Windows.Forms;

public class Form1 : System.Windows.Forms.Form
{
    protected override void Dispose( bool disposing )
    {
    }
}
