// Stand-in for the device's accelerometer: it replays the readings recorded in the text file
// named by the environment variable PEDOMETER_SENSOR, one reading a line as three integers
// "X Y Z". After the last line it keeps giving the last reading; without the variable every
// reading is 0 0 0.
using System;
using System.IO;
using System.Linq;

namespace Sensors
{
    public class Accelerometer
    {
        private readonly string[] readings = new string[0];
        private int next;

        public Accelerometer()
        {
            string file = Environment.GetEnvironmentVariable("PEDOMETER_SENSOR");
            if (!string.IsNullOrEmpty(file))
            {
                readings = File.ReadAllLines(file).Where(line => line.Trim() != "").ToArray();
            }
        }

        /// <summary>
        /// The next reading.
        /// </summary>
        public void Read(out int x, out int y, out int z)
        {
            x = y = z = 0;
            if (readings.Length == 0)
            {
                return;
            }
            string[] values = readings[Math.Min(next++, readings.Length - 1)].Split((char[])null, StringSplitOptions.RemoveEmptyEntries);
            x = int.Parse(values[0]);
            y = int.Parse(values[1]);
            z = int.Parse(values[2]);
        }
    }
}
