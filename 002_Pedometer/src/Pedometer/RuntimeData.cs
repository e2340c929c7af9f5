using System.Drawing;
using System.IO;
using System.Reflection;
using System.Xml.Serialization;

namespace Pedometer
{
	/// <summary>
	/// What the forms share while the program runs: the background image, and the configuration,
	/// which StoreData keeps in a file beside the program and which is read back when first used.
	/// </summary>
	public static class RuntimeData
	{
		public static readonly Rectangle FormRect = new Rectangle(0, 0, 240, 268);
		public static Config Config = new Config();
		public static Image BackgroundImage { get; set; }

		private static readonly string file = Path.Combine(Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location), "RuntimeData.xml");

		static RuntimeData()
		{
			if (File.Exists(file))
			{
				using (StreamReader reader = new StreamReader(file))
				{
					Config = (Config)new XmlSerializer(typeof(Config)).Deserialize(reader);
				}
			}
		}

		public static void StoreData()
		{
			using (StreamWriter writer = new StreamWriter(file))
			{
				new XmlSerializer(typeof(Config)).Serialize(writer, Config);
			}
		}
	}

	public class Config
	{
		public bool IsRandom;
	}
}
