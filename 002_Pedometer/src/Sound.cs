using System;
using System.Runtime.InteropServices;

public class Sound
{
	/// <summary>
	/// Native sound entry points from coredll.
	/// </summary>
	[DllImport("coredll.dll")]
	extern public static int WCE_PlaySound(string file, IntPtr hinst, int flags);
    [DllImport("coredll.dll")]
	extern public static int WCE_PlaySoundBytes(byte[] pBytes, IntPtr mod, int flags);

	public void Play()
	{
		
	}
}
