// Stand-in for the Windows Mobile device's Microsoft.WindowsMobile.Status.SystemState: the
// device owner's name is here the name of the user who runs the program.
namespace Microsoft.WindowsMobile.Status
{
    public static class SystemState
    {
        public static string OwnerName
        {
            get { return System.Environment.UserName; }
        }
    }
}
