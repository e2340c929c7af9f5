// Stand-in for the Windows Mobile device's Microsoft.WindowsMobile.Status.SystemState: the
// device owner's name is here the name of the user who runs the program, and the battery level
// the environment variable PEDOMETER_BATTERY, else 100.
namespace Microsoft.WindowsMobile.Status
{
    public static class SystemState
    {
        public static string OwnerName
        {
            get { return System.Environment.UserName; }
        }

        /// <summary>
        /// The battery level in percent.
        /// </summary>
        public static int BatteryLifePercent
        {
            get
            {
                string level = System.Environment.GetEnvironmentVariable("PEDOMETER_BATTERY");
                return string.IsNullOrEmpty(level) ? 100 : int.Parse(level);
            }
        }
    }
}
